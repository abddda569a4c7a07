' Handles one invoice form's adjustment buttons, a batch pass over stored invoices, and a live
' search box. Button17 to Button20 each subtract Label92's value from one text box. ButtonX1 runs
' Process7_Exited, which reloads each matching bill2 invoice through the form's own toolbar
' handlers and advances ProgressBar1, with msg1_103 set to 5 until the Finally resets it. Typing
' in TextBox44 queries drarador49, bill2 and billt1 into ListView7, and a pick there copies its
' columns into several text boxes. Changes to TextBox44 or TextBox28 then call qr02 or qr01,
' chosen by bas764.
Imports zxing
Imports zxing.common
Imports zxing.qrcode
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Security.Cryptography
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Multiplying by -1 turns the add into a subtraction, so "10" minus a Label92 of "3" gives
        ' "7". Val reads only leading digits, so a blank or non-numeric box counts as 0.
        TextBox29.Text = Val(TextBox29.Text) + (Val(Label92.Text) * -1)

    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        TextBox25.Text = Val(TextBox25.Text) + (Val(Label92.Text) * -1)

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        TextBox27.Text = Val(TextBox27.Text) + (Val(Label92.Text) * -1)

    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        TextBox22.Text = Val(TextBox22.Text) + (Val(Label92.Text) * -1)

    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The button stays disabled while the batch runs, which blocks a second click from
        ' starting another pass.
        ButtonX1.Enabled = False
        ' The button's own sender and event args are passed on, so the batch runs the same way as
        ' when Process7 raises Exited.
        Process7_Exited(sender, e)
        GroupPanel1.Visible = False
        GroupPanel1.SendToBack()
        ButtonX1.Enabled = True
    End Sub

    Private Sub Process7_Exited(sender As Object, e As EventArgs) Handles Process7.Exited
        Try
            Dim prm41 As New List(Of SqlParameter)

            If RadioButton2.Checked = True Then
                ' "كل الفروع" means every branch, so no branch filter or parameter is added.
                If ComboBox23.Text = "كل الفروع" Then
                    strSQL41 = "select * from bill2 where bill45 = '1' and bill31='' order by bnumber"
                Else
                    strSQL41 = "select * from bill2 where bill40 = @bill40 and bill45 = '1' and bill31='' order by bnumber"
                    prm41.Add(New SqlParameter("@bill40", ComboBox23.Text))
                End If

            ElseIf RadioButton5.Checked Then
                ' Both range bounds must be positive. Exit Sub inside the Try still runs Finally,
                ' so msg1_103 is reset even when nothing is processed.
                If Val(TextBox48.Text.Trim) <= 0 Or Val(TextBox47.Text.Trim) <= 0 Then Exit Sub
                ' Decod pads each bound to eight digits (42 becomes "00000042"). Both bounds
                ' therefore have the same width when bnumber is compared to these string
                ' parameters.
                Dim X1 As String = Decod(Val(TextBox48.Text.Trim))
                Dim X2 As String = Decod(Val(TextBox47.Text.Trim))
                strSQL41 = "select * from bill2 where bill40 = @bill40 and bnumber >= @x1 and bnumber <= @x2 and bill45 = '1' and bill31='' order by bnumber"
                ' Range mode takes its branch from ToolStripComboBox2, not ComboBox23. The loop
                ' overwrites that box, so after a run it holds the last invoice's branch.
                prm41.Add(New SqlParameter("@bill40", ToolStripComboBox2.Text))
                prm41.Add(New SqlParameter("@x1", X1))
                prm41.Add(New SqlParameter("@x2", X2))
            End If

            data_adapter41 = New SqlDataAdapter(strSQL41, CSUD)
            data_adapter41.SelectCommand.Parameters.AddRange(prm41.ToArray())
            data_set41 = New DataSet
            data_adapter41.Fill(data_set41)
            ' An empty result gives kk41 = -1, so the loop body never runs, yet the completion
            ' message still appears.
            kk41 = data_set41.Tables(0).Rows.Count - 1
            For i = "0" To kk41
                data_row41 = data_set41.Tables(0).Rows(i)
                ' Each invoice is opened by setting the branch and number boxes, then calling
                ' ToolStripTextBox1_Leave as if the user had left the number box.
                ToolStripComboBox2.Text = data_row41("bill40")
                ToolStripTextBox1.Text = data_row41("bnumber")
                ToolStripTextBox1_Leave(sender, e)
                ' For "بطاقة" (card) invoices, TextBox6 is zeroed and TextBox17 takes Label91's
                ' value. TextBox17_TextChanged is called explicitly because assigning an unchanged
                ' Text value raises no TextChanged.
                If ComboBox1.Text = "بطاقة" Then

                    TextBox6.Text = (0)
                    TextBox17.Text = Val(Label91.Text)
                    TextBox17_TextChanged(sender, e)
                End If
                ' msg1_103 is set to 5 before every ToolStripButton2_Click call and goes back to
                ' "1" in Finally, whether the loop ends or throws.
                msg1_103 = 5
                ToolStripButton2_Click(sender, e)
                ' Sppr gets the current and last row indexes, and ProgressBar1 takes the ppr value
                ' read right after it.
                Call Sppr(i, kk41)
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = ("0")
            MsgBox("تمت عملية تعديل كل الفواتير", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        Catch ex As Exception
            ' An exception stops the pass at the failing invoice, and invoices earlier in the loop
            ' have already been handled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5409")
        Finally
            msg1_103 = ("1")
        End Try
    End Sub


    ''' <summary>
    ''' Left-pads a positive number to eight characters, for example 7 to "00000007" and 123456 to
    ''' "00123456". Values of eight or more digits come back unchanged. No return type is declared,
    ''' so the result is an Object, and after a caught error it is Nothing.
    ''' </summary>
    Function Decod(ByVal t1 As Integer)
        Try
            Dim atr1 As String
            If t1 <= 9 Then
                atr1 = "0000000" & t1
            ElseIf t1 <= 99 Then
                atr1 = "000000" & t1
            ElseIf t1 <= 999 Then
                atr1 = "00000" & t1
            ElseIf t1 <= 9999 Then
                atr1 = "0000" & t1
            ElseIf t1 <= 99999 Then
                atr1 = "000" & t1
            ElseIf t1 <= 999999 Then
                atr1 = "00" & t1
            ElseIf t1 <= 9999999 Then
                atr1 = "0" & t1
            Else
                atr1 = t1
            End If
            Return atr1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5410")
        End Try
    End Function

    Private Sub TextBox44_Leave(sender As Object, e As EventArgs) Handles TextBox44.Leave
        ' When suggestions are showing, focus moves into ListView7 so arrow keys and Enter act on
        ' the list.
        If ListView7.Visible = True Then
            ListView7.Select()
            ListView7.Focus()
        End If
    End Sub

    Private Sub TextBox44_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox44.KeyPress
        Try
            If e.KeyChar = Chr(Keys.Enter) Then

            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                ' Clearing the text raises TextBox44_TextChanged, and the list is then emptied and
                ' hidden regardless of what that search found.
                TextBox44.Text = ""
                ListView7.Items.Clear()
                ListView7.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5455")
        End Try
    End Sub

    Private Sub TextBox44_TextChanged(sender As Object, e As EventArgs) Handles TextBox44.TextChanged
        Try
            If ado = "0" Then

                Dim ict As Integer = 0
                Dim sx0 As String
                ListView7.Items.Clear()
                sx0 = TextBox44.Text.Trim
                ' If the text exactly equals the bill127 of a stored invoice, no list is shown.
                ' The early Exit Sub also skips resetting ado and the qr01/qr02 call. This path is
                ' hit when a picked row writes its column 1 back into TextBox44.
                strSQL3 = "select top 1 * from bill2 where bill127 = @sx0 order by bdate DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@sx0", sx0)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ListView7.Visible = False
                    Exit Sub
                End If


                If TextBox44.Text.Trim <> "" Then

                    sx0 = TextBox44.Text.Trim
                    ' The value is wrapped in % on both sides, so "ab" matches any taa10 or taa11
                    ' containing "ab". Both placeholders share one parameter.
                    strSQL3 = "select * from drarador49 where taa10 like @sx0 or taa11 like @sx0 "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sx0", "%" & sx0 & "%")
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            ict = ict + 1
                            ' Column 0 is a running counter shared by all three sources.
                            ' DoubleClick reads columns 1 to 7 by position, so each source must
                            ' add them in this order. For a close_lan other than "1", "2" or "3",
                            ' no label column is added, and later values sit one column further
                            ' left.
                            item = ListView7.Items.Add(ict)
                            item.SubItems.Add(data_row3("taa11"))
                            item.SubItems.Add(data_row3("taa10"))
                            item.SubItems.Add(data_row3("taa12"))
                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add("بطاقة " & Val(data_row3("taa01")))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add("Card " & Val(data_row3("taa01")))
                            End If
                            item.SubItems.Add(data_row3("taa26"))
                            item.SubItems.Add(data_row3("taa19") & " - " & data_row3("taa20") & " - " & data_row3("taa21"))
                            item.SubItems.Add(data_row3("taa05"))
                        Next i
                    End If

                    ' AND binds tighter than OR, so this reads as (bill126 match and bill45 = '1')
                    ' or (bill127 match and bill45 = '1').
                    strSQL3 = "select * from bill2 where bill126 like @sx0 and bill45 = '1' or bill127 like @sx0 and bill45 = '1' order by bdate DESC"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sx0", "%" & sx0 & "%")
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            ict = ict + 1
                            item = ListView7.Items.Add(ict)
                            item.SubItems.Add(data_row3("bill127"))
                            item.SubItems.Add(data_row3("bill126"))
                            item.SubItems.Add(data_row3("bill101"))
                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add("مبيعات " & Val(data_row3("bnumber")))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add("sales " & Val(data_row3("bnumber")))
                            End If
                            item.SubItems.Add(data_row3("bdate"))
                            item.SubItems.Add(data_row3("bill46"))
                            item.SubItems.Add(data_row3("acount"))
                        Next i
                    End If

                    ' Price offers come from billt1 under the same bill45 = '1' rule, with bill65
                    ' and bill64 in the bill127 and bill126 positions.
                    strSQL3 = "select * from billt1 where bill65 like @sx0 and bill45 = '1' or bill64 like @sx0 and bill45 = '1' order by bdate DESC"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@sx0", "%" & sx0 & "%")
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            ict = ict + 1
                            item = ListView7.Items.Add(ict)
                            item.SubItems.Add(data_row3("bill65"))
                            item.SubItems.Add(data_row3("bill64"))
                            item.SubItems.Add(data_row3("bill66"))
                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add("عرض سعر " & Val(data_row3("bnumber")))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add("Price offer " & Val(data_row3("bnumber")))
                            End If
                            item.SubItems.Add(data_row3("bdate"))
                            item.SubItems.Add(data_row3("bill46"))
                            item.SubItems.Add(data_row3("acount"))
                        Next i
                    End If

                    If ict > 0 Then
                        Dim ltz As Integer = 1
                        ' Rows alternate LemonChiffon and White, starting with LemonChiffon on the
                        ' first row.
                        For hty = 0 To ListView7.Items.Count - 1
                            If ltz = 1 Then
                                ListView7.Items(hty).BackColor = Color.LemonChiffon
                                ltz = 2
                            ElseIf ltz = 2 Then
                                ListView7.Items(hty).BackColor = Color.White
                                ltz = 1
                            End If
                        Next
                        ltz = 1
                    End If

                End If

                ' The list appears only for two or more matches. A single match stays hidden and
                ' is not copied into the boxes.
                If ict <= 1 Then
                    ListView7.Visible = False
                Else
                    ListView7.Visible = True
                    ListView7.BringToFront()
                End If

            End If
            ado = "0"
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5454")
        End Try
    End Sub

    Private Sub ListView7_DoubleClick(sender As Object, e As EventArgs) Handles ListView7.DoubleClick
        Try
            Dim t0, t1, t2, t3, t4, t5, t6, t7 As String
            ' With several rows selected, the last one's values win. With none selected, every t
            ' variable stays Nothing and the target boxes are set to empty text.
            For Each item As ListViewItem In ListView7.SelectedItems
                t0 = item.SubItems(0).Text.Trim
                t1 = item.SubItems(1).Text.Trim
                t2 = item.SubItems(2).Text.Trim
                t3 = item.SubItems(3).Text.Trim
                t4 = item.SubItems(4).Text.Trim
                t5 = item.SubItems(5).Text.Trim
                t6 = item.SubItems(6).Text.Trim
                t7 = item.SubItems(7).Text.Trim
            Next
            TextBox43.Text = t2
            ' Writing TextBox44 raises its TextChanged search again, and an exact bill127 match
            ' then ends that search early.
            TextBox44.Text = t1
            ' Setting TextBox28 also raises TextBox28_TextChanged, which reruns qr01 or qr02.
            TextBox28.Text = t3
            TextBox15.Text = t6
            TextBox2.Text = t7
            ListView7.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    Private Sub ListView7_Enter(sender As Object, e As EventArgs) Handles ListView7.Enter
        If ListView7.Items.Count >= 1 Then

            ' Preselecting the first row lets Enter pick a suggestion without first clicking one.
            ListView7.Items(0).Selected = True
        End If

    End Sub

    Private Sub ListView7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView7.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter reuses the double-click handler, so keyboard and mouse picks fill the same
            ' boxes.
            ListView7_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListView7.Visible = False
            TextBox44.Focus()
            ' Selecting all the text lets the next keystroke replace the search text.
            TextBox44.SelectAll()
        End If
    End Sub

    Private Sub TextBox28_TextChanged(sender As Object, e As EventArgs) Handles TextBox28.TextChanged
        ' TextBox28 edits refresh through the same bas764 choice that closes
        ' TextBox44_TextChanged.
        If bas764 = "0" Then
            Call qr02()
        Else
            Call qr01()
        End If
    End Sub


End Class
