' Handles part of a bill form: a batch pass over rows of bill2, a text lookup across three tables,
' a percentage calculation, and refreshes of the QR output. The batch pass builds its query from
' the radio-button choice. For each returned row it then runs the form's own Leave and
' ToolStripButton2 handlers in sequence, with msg1_103 set to 5 during the pass. The lookup fills
' ListView7. Picking a row writes its columns back into TextBox43, TextBox44, TextBox28 and
' TextBox15, and their change handlers then call qr01 or qr02 depending on bas764.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports ZXing
Imports ZXing.Common
Imports ZXing.Rendering
Imports ZXing.QrCode
Imports QRCoder
Imports AForge.Video
Imports AForge.Video.DirectShow

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Private Sub TextBox50_TextChanged(sender As Object, e As EventArgs) Handles TextBox50.TextChanged
        Tut()
    End Sub

    Private Sub TextBox51_TextChanged(sender As Object, e As EventArgs) Handles TextBox51.TextChanged
        Tut()
    End Sub

    ''' <summary>
    ''' Subtracts the number shown in Label92 from TextBox29; for example, TextBox29 "10" and
    ''' Label92 "3" give 7. The next three handlers do the same for TextBox25, TextBox27 and
    ''' TextBox22.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs)
        TextBox29.Text = Val(TextBox29.Text) + Val(Label92.Text) * -1
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs)
        TextBox25.Text = Val(TextBox25.Text) + Val(Label92.Text) * -1
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs)
        TextBox27.Text = Val(TextBox27.Text) + Val(Label92.Text) * -1
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs)
        TextBox22.Text = Val(TextBox22.Text) + Val(Label92.Text) * -1
    End Sub

    ''' <summary>
    ''' The button stays disabled while the batch pass runs, so a second click cannot start an
    ''' overlapping pass. GroupPanel1 is hidden only after the whole pass returns.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ButtonX1.Enabled = False
        Process7_Exited(sender, e)
        GroupPanel1.Visible = False
        GroupPanel1.SendToBack()
        ButtonX1.Enabled = True
    End Sub

    ''' <summary>
    ''' When RadioButton2 is checked, rows come from one branch or, for the "all branches" entry,
    ''' from every branch. When RadioButton5 is checked, rows come from a bill-number range within
    ''' the branch in ToolStripComboBox2. In both cases only rows with bill45 '1' and an empty
    ''' bill31 are taken, in bnumber order.
    ''' </summary>
    Private Sub Process7_Exited(sender As Object, e As EventArgs)
        Try
            Dim branch As String = ""
            If RadioButton2.Checked = True Then
                If ComboBox23.Text = "كل الفروع" Then
                    strSQL41 = "select * from bill2 where bill45 = '1' and bill31='' order by bnumber"
                Else
                    branch = ComboBox23.Text
                    strSQL41 = "select * from bill2 where bill40 = @branch and bill45 = '1' and bill31='' order by bnumber"
                End If
            ElseIf RadioButton5.Checked = True Then
                Dim t1 As String
                Dim t2 As String
                ' A blank, zero or negative bound stops the range mode before any query runs.
                If Val(TextBox48.Text.Trim) <= 0 Or Val(TextBox47.Text.Trim) <= 0 Then
                    Exit Sub
                End If
                ' bnumber is compared as text, so both bounds are padded by Decod to the same
                ' eight-digit width; without padding, "9" would sort after "10".
                t1 = Decod(Val(TextBox48.Text.Trim))
                t2 = Decod(Val(TextBox47.Text.Trim))
                branch = ToolStripComboBox2.Text
                strSQL41 = "select * from bill2 where bill40 = @branch and bnumber >= '" & t1 & "' and bnumber <= '" & t2 & "' and bill45 = '1' and bill31=''" & " order by bnumber"
            End If
            data_adapter41 = New SqlClient.SqlDataAdapter(strSQL41, CSUD)
            ' The @branch parameter is always added, even for the all-branches query that does not
            ' use it, where it holds an empty string.
            data_adapter41.SelectCommand.Parameters.AddWithValue("@branch", branch)
            data_set41 = New DataSet
            data_adapter41.Fill(data_set41)
            kk41 = data_set41.Tables(0).Rows.Count - 1
            For i As Integer = Val("0") To kk41
                data_row41 = data_set41.Tables(0).Rows(i)
                ' Each row's branch and number are put into the toolbar fields and
                ' ToolStripTextBox1_Leave is run on them, before that row's save handler is
                ' called.
                ToolStripComboBox2.Text = data_row41("bill40")
                ToolStripTextBox1.Text = data_row41("bnumber")
                ToolStripTextBox1_Leave(sender, e)
                ' For the card option of ComboBox1, TextBox6 is zeroed and TextBox17 takes
                ' Label91's value before saving, and its change handler is run directly.
                If ComboBox1.Text = "بطاقة" Then
                    TextBox6.Text = 0
                    TextBox17.Text = Val(Label91.Text)
                    TextBox17_TextChanged(sender, e)
                End If
                ' msg1_103 is 5 only around ToolStripButton2_Click here; the Finally block resets
                ' it to 1 even when a row throws.
                msg1_103 = 5
                ToolStripButton2_Click(sender, e)
                ' Sppr receives the current index and the last index, and the bar is then set from
                ' ppr.
                Sppr(i, kk41)
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = Val("0")
            MsgBox("تمت عملية تعديل كل الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5409")
        Finally
            msg1_103 = Val("1")
        End Try
    End Sub

    ''' <summary>
    ''' Left-pads a number with zeros to eight characters, e.g. 42 becomes "00000042" and 1234567
    ''' becomes "01234567". Numbers above 9999999 are returned unpadded.
    ''' </summary>
    Public Function Decod(t1 As Integer)
        Dim t2 As String
        Try
            If t1 <= 9 Then
                t2 = "0000000" & t1
            ElseIf t1 <= 99 Then
                t2 = "000000" & t1
            ElseIf t1 <= 999 Then
                t2 = "00000" & t1
            ElseIf t1 <= 9999 Then
                t2 = "0000" & t1
            ElseIf t1 <= 99999 Then
                t2 = "000" & t1
            ElseIf t1 <= 999999 Then
                t2 = "00" & t1
            ElseIf t1 <= 9999999 Then
                t2 = "0" & t1
            Else
                t2 = t1
            End If
            Return t2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5410")
        End Try
    End Function

    ''' <summary>
    ''' Treats TextBox46 as a percentage. A value outside 0 to 100 is reset to 0, which raises this
    ''' handler again with the new text.
    ''' </summary>
    Private Sub TextBox46_TextChanged(sender As Object, e As EventArgs) Handles TextBox46.TextChanged
        Try
            If Val(TextBox46.Text.Trim) < 0 Or Val(TextBox46.Text.Trim) > 100 Then
                TextBox46.Text = 0
            End If
            Dim t1 As Decimal
            ' Example: Label26 = 200 and 15 percent give 30, rounded through the countn format.
            ' Label34 then becomes TextBox41 minus 30.
            t1 = Val(Label26.Text) * Val(TextBox46.Text.Trim) / 100
            t1 = CDbl(t1.ToString(countn))
            Label61.Text = t1
            Label34.Text = Val(TextBox41.Text.Trim) - Val(Label61.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5382")
        End Try
    End Sub

    ''' <summary>
    ''' When the lookup list is showing, leaving the text box hands focus to it so that arrow keys
    ''' and Enter act on the results.
    ''' </summary>
    Private Sub TextBox44_Leave(sender As Object, e As EventArgs) Handles TextBox44.Leave
        If ListView7.Visible = True Then
            ListView7.Select()
            ListView7.Focus()
        End If
    End Sub

    Private Sub TextBox44_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox44.KeyPress
        Try
            ' Enter is left with no action; Escape clears the text, which raises TextChanged, and
            ' then empties and hides the list.
            If e.KeyChar = Chr(Keys.Enter) Then
            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                TextBox44.Text = ""
                ListView7.Items.Clear()
                ListView7.Visible = False
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5455")
        End Try
    End Sub

    Private Sub TextBox44_TextChanged(sender As Object, e As EventArgs) Handles TextBox44.TextChanged
        Try
            ' The search runs only while ado is "0"; ado is reset to 0 below, so code that sets it
            ' to something else skips exactly one search.
            If ado = "0" Then
                Dim t0 As Integer = 0
                Dim ba As String
                ListView7.Items.Clear()
                ba = TextBox44.Text.Trim
                strSQL3 = "select top 1 * from bill2 where bill127 = @ba and bill45 = '1' order by bdate DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@ba", ba)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' When this first lookup finds exactly one bill2 row, the list is hidden and the
                ' handler returns before the wider searches and the QR refresh below.
                If kk3 = 0 Then
                    ListView7.Visible = False
                    Exit Sub
                End If
                If TextBox44.Text.Trim <> "" Then
                    ba = TextBox44.Text.Trim
                    strSQL3 = "select * from drarador49 where taa10 like '%' + @ba + '%' or taa11 like '%' + @ba + '%' "
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@ba", ba)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' t0 keeps counting across all three searches, so the first column numbers
                        ' rows continuously through card, sales and price-offer results.
                        For i As Integer = Val("0") To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            t0 = t0 + 1
                            item = ListView7.Items.Add(t0)
                            item.SubItems.Add(data_row3("taa11"))
                            item.SubItems.Add(data_row3("taa10"))
                            item.SubItems.Add(data_row3("taa12"))
                            ' Column 4 gets a label chosen by close_lan (1 or 3 for Arabic, 2 for
                            ' English) followed by the record number. For any other close_lan
                            ' value this column is not added and the later columns shift left.
                            If close_lan = Val("1") Or close_lan = Val("3") Then
                                item.SubItems.Add("بطاقة " & Val(data_row3("taa01")))
                            ElseIf close_lan = Val("2") Then
                                item.SubItems.Add("Card " & Val(data_row3("taa01")))
                            End If
                            item.SubItems.Add(data_row3("taa26"))
                            item.SubItems.Add(data_row3("taa19") & " - " & data_row3("taa20") & " - " & data_row3("taa21"))
                        Next
                    End If
                    ' AND binds tighter than OR, so this reads as (bill126 matches and bill45 =
                    ' '1') or (bill127 matches and bill45 = '1').
                    strSQL3 = "select * from bill2 where bill126 like '%' + @ba + '%' and bill45 = '1' or bill127 like '%' + @ba + '%' and bill45 = '1' order by bdate DESC"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@ba", ba)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i As Integer = Val("0") To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            t0 = t0 + 1
                            item = ListView7.Items.Add(t0)
                            item.SubItems.Add(data_row3("bill127"))
                            item.SubItems.Add(data_row3("bill126"))
                            item.SubItems.Add(data_row3("bill101"))
                            If close_lan = Val("1") Or close_lan = Val("3") Then
                                item.SubItems.Add("مبيعات " & Val(data_row3("bnumber")))
                            ElseIf close_lan = Val("2") Then
                                item.SubItems.Add("sales " & Val(data_row3("bnumber")))
                            End If
                            item.SubItems.Add(data_row3("bdate"))
                            item.SubItems.Add(data_row3("bill46"))
                        Next
                    End If
                    strSQL3 = "select * from billt1 where bill65 like '%' + @ba + '%' and bill45 = '1' or bill64 like '%' + @ba + '%' and bill45 = '1' order by bdate DESC"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@ba", ba)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        For i As Integer = Val("0") To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            t0 = t0 + 1
                            item = ListView7.Items.Add(t0)
                            item.SubItems.Add(data_row3("bill65"))
                            item.SubItems.Add(data_row3("bill64"))
                            item.SubItems.Add(data_row3("bill66"))
                            If close_lan = Val("1") Or close_lan = Val("3") Then
                                item.SubItems.Add("عرض سعر " & Val(data_row3("bnumber")))
                            ElseIf close_lan = Val("2") Then
                                item.SubItems.Add("Price offer " & Val(data_row3("bnumber")))
                            End If
                            item.SubItems.Add(data_row3("bdate"))
                            item.SubItems.Add(data_row3("bill46"))
                        Next
                    End If
                    ' Rows are striped LemonChiffon and white alternately, and the list is shown
                    ' only if at least one row was added.
                    If t0 > 0 Then
                        Dim t1 As Integer = 1
                        For i As Integer = 0 To ListView7.Items.Count - 1
                            If t1 = 1 Then
                                ListView7.Items(i).BackColor = Color.LemonChiffon
                                t1 = 2
                            ElseIf t1 = 2 Then
                                ListView7.Items(i).BackColor = Color.White
                                t1 = 1
                            End If
                        Next
                        t1 = 1
                        ListView7.Visible = True
                        ListView7.BringToFront()
                    Else
                        ListView7.Visible = False
                    End If
                Else
                    ListView7.Visible = False
                End If
            End If
            ado = Val("0")
            ' The QR refresh runs after every search attempt, using qr02 when bas764 is "0" and
            ' qr01 otherwise.
            If bas764 = "0" Then
                qr02()
                Exit Sub
            End If
            qr01()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5454")
        End Try
    End Sub

    ''' <summary>
    ''' Reads every selected row but keeps the last one's columns. Column 2 goes to TextBox43,
    ''' column 1 to TextBox44, column 3 to TextBox28 and column 6 to TextBox15. Setting TextBox44
    ''' raises its TextChanged handler and searches again with the picked value.
    ''' </summary>
    Private Sub ListView7_DoubleClick(sender As Object, e As EventArgs) Handles ListView7.DoubleClick
        Try
            Dim t0, t1, t2, t3, t4, t5, t6 As String
            Dim i As ListViewItem
            For Each i In ListView7.SelectedItems
                t0 = i.SubItems(0).Text.Trim
                t1 = i.SubItems(1).Text.Trim
                t2 = i.SubItems(2).Text.Trim
                t3 = i.SubItems(3).Text.Trim
                t4 = i.SubItems(4).Text.Trim
                t5 = i.SubItems(5).Text.Trim
                t6 = i.SubItems(6).Text.Trim
            Next
            TextBox43.Text = t2
            TextBox44.Text = t1
            TextBox28.Text = t3
            TextBox15.Text = t6
            ListView7.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    ''' <summary>
    ''' Pre-selecting the first row lets Enter choose a result at once after focus moves in from
    ''' TextBox44.
    ''' </summary>
    Private Sub ListView7_Enter(sender As Object, e As EventArgs) Handles ListView7.Enter
        If ListView7.Items.Count >= 1 Then
            ListView7.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub ListView7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView7.KeyPress
        ' Enter picks the selected row as a double-click does; Escape hides the list and returns
        ' focus to TextBox44 with its text selected.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListView7_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView7.Visible = False
            TextBox44.Focus()
            TextBox44.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Any change to TextBox28 or TextBox15 refreshes the QR output by the same bas764 rule as the
    ''' lookup handler.
    ''' </summary>
    Private Sub TextBox28_TextChanged(sender As Object, e As EventArgs) Handles TextBox28.TextChanged
        If bas764 = "0" Then
            qr02()
            Exit Sub
        End If
        qr01()
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        If bas764 = "0" Then
            qr02()
            Exit Sub
        End If
        qr01()
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal Form247 instance.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Dim Form247 As New Form247
        Form247.Show()
    End Sub

End Class
