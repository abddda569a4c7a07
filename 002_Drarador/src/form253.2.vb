' Re-saves bills from table bill2 in a batch, and runs a customer lookup with a pick list.
' ButtonX1 starts the batch in Process7_Exited, which selects rows either by branch or by a
' bill-number range. Each row is loaded into the form through ToolStripTextBox1_Leave, card
' payments are adjusted, and the bill is saved through ToolStripButton2_Click while msg1_103 is 5;
' msg1_103 goes back to "1" afterwards. Typing in TextBox44 searches drarador49, bill2 and billt1
' and fills ListView7; choosing a row copies its columns into the customer text boxes. Query text,
' adapters and row counters live in shared form fields that the other handlers reuse.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports ZXing
Imports ZXing.QrCode
Imports System.IO.Ports
Imports System.Management
Imports Microsoft.ReportingServices
Imports Microsoft.Reporting.WinForms
Imports DesktopSerialIO.Classes
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Private Sub Button17_Click(sender As Object, e As EventArgs)
        ' Multiplying Label92 by -1 and adding it subtracts Label92 from the box; Val turns text
        ' that is not numeric into 0, so an empty box becomes the negated label value.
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

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The button stays disabled for the whole batch and the panel is hidden only after the
        ' pass returns, whether it succeeded or failed.
        ButtonX1.Enabled = False
        Process7_Exited(sender, e)
        GroupPanel1.Visible = False
        GroupPanel1.SendToBack()
        ButtonX1.Enabled = True
    End Sub
    ''' <summary>
    ''' Called directly from ButtonX1_Click. It builds one parameterised query, then replays the
    ''' load-and-save steps for every returned bill.
    ''' </summary>
    Private Sub Process7_Exited(sender As Object, e As EventArgs)

        Try
            Dim sqlParams As New List(Of SqlParameter)

            ' If neither radio button is checked, strSQL41 keeps whatever query it last held and
            ' no parameters are added.
            If RadioButton2.Checked = True Then
                If ComboBox23.Text = "كل الفروع" Then
                    strSQL41 = "select * from bill2 where bill45 = '1' and bill31='' order by bnumber"
                Else
                    strSQL41 = "select * from bill2 where bill40 = @branch and bill45 = '1' and bill31='' order by bnumber"
                    sqlParams.Add(New SqlParameter("@branch", ComboBox23.Text))
                End If
            ElseIf RadioButton5.Checked = True Then
                ' Both range bounds must be positive, otherwise nothing is queried; Exit Sub
                ' inside Try still runs the Finally block.
                If Val(TextBox48.Text.Trim) <= 0 Or Val(TextBox47.Text.Trim) <= 0 Then
                    Exit Sub
                End If
                Dim ka As Integer
                Dim kb As Integer
                Dim kc As String
                Dim kd As String
                ' Assigning the text to Integer converts implicitly, so text such as "12abc"
                ' passes the Val check but throws here, and the Catch below reports it; "12"
                ' becomes 12 and Decod turns it into "00000012".
                ka = TextBox48.Text.Trim
                kc = Decod(ka)
                kb = TextBox47.Text.Trim
                kd = Decod(kb)
                strSQL41 = "select * from bill2 where bill40 = @branch and bnumber >= @fromNumber and bnumber <= @toNumber and bill45 = '1' and bill31='' order by bnumber"
                ' Range mode filters on ToolStripComboBox2's branch, not on ComboBox23.
                sqlParams.Add(New SqlParameter("@branch", ToolStripComboBox2.Text))
                sqlParams.Add(New SqlParameter("@fromNumber", kc))
                sqlParams.Add(New SqlParameter("@toNumber", kd))
            End If
            data_adapter41 = New SqlDataAdapter(strSQL41, CSUD)
            data_adapter41.SelectCommand.Parameters.AddRange(sqlParams.ToArray())
            data_set41 = New DataSet
            data_adapter41.Fill(data_set41)
            ' With no rows kk41 is -1, the loop body never runs, and the completion message is
            ' still shown.
            kk41 = data_set41.Tables(0).Rows.Count - 1
            For i41 As Integer = "0" To kk41
                data_row41 = data_set41.Tables(0).Rows(i41)
                ' The toolbar branch and number are overwritten per row, so after the loop they
                ' hold the last bill's values.
                ToolStripComboBox2.Text = data_row41.Item("bill40")
                ToolStripTextBox1.Text = data_row41.Item("bnumber")
                ToolStripTextBox1_Leave(sender, e)
                ' For card bills TextBox6 is zeroed and TextBox17 is set to Label91's value. The
                ' TextChanged handler is then called explicitly so the dependent totals are
                ' recomputed before saving.
                If ComboBox1.Text = "بطاقة" Then
                    TextBox6.Text = 0
                    TextBox17.Text = Val(Label91.Text)
                    TextBox17_TextChanged(sender, e)
                End If

                ' Must be set before the save call; the Finally block resets it to "1" even if a
                ' save throws.
                msg1_103 = 5
                ToolStripButton2_Click(sender, e)
                ' Sppr computes ppr from the current index and the last index; ppr is then copied
                ' into the progress bar.
                Sppr(i41, kk41)
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = "0"
            MsgBox("تمت عملية تعديل كل الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5409")
        Finally
            msg1_103 = "1"
        End Try
    End Sub
    ''' <summary>
    ''' Left-pads the number with zeros to eight characters: 345 gives "00000345", 9 gives
    ''' "00000009". Values above 9999999 are returned as plain text. The return type is implicit
    ''' Object.
    ''' </summary>
    Public Function Decod(ByVal t1 As Integer)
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
            Decod = t2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5410")
        End Try
    End Function

    Private Sub TextBox46_TextChanged(sender As Object, e As EventArgs) Handles TextBox46.TextChanged
        Try
            ' An out-of-range percentage is replaced by 0, which raises this handler again with
            ' the new text before the outer run continues.
            If Val(TextBox46.Text.Trim) < 0 Or Val(TextBox46.Text.Trim) > 100 Then
                TextBox46.Text = 0
            End If
            Dim kkf As Decimal
            Dim kkr As Decimal
            ' Discount equals Label26 times the percentage over 100; for example, 200 at 15 gives
            ' 30. It is then rounded through the countn format string and parsed back.
            kkf = Val(Label26.Text) * Val(TextBox46.Text.Trim) / 100
            kkr = CDbl(kkf.ToString(countn))
            Label61.Text = kkr
            ' Label34 is TextBox41 minus the discount shown in Label61.
            Label34.Text = Val(TextBox41.Text.Trim) - Val(Label61.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5382")
        End Try
    End Sub

    Private Sub TextBox44_Leave(sender As Object, e As EventArgs) Handles TextBox44.Leave
        ' Leaving the search box moves keyboard focus into the result list when that list is
        ' showing.
        If ListView7.Visible = True Then
            ListView7.Select()
            ListView7.Focus()
        End If
    End Sub

    Private Sub TextBox44_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox44.KeyPress
        Try


            ' Enter does nothing here; Escape clears the search and hides the list.
            If e.KeyChar = ChrW(Keys.Enter) Then
            ElseIf e.KeyChar = ChrW(Keys.Escape) Then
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


            ' The search runs only while ado is "0", and ado is reset to "0" after every change,
            ' so setting it to another value suppresses exactly one search.
            If ado = "0" Then
                Dim ka3 As Integer = 0
                Dim kaa As String
                ListView7.Items.Clear()
                kaa = TextBox44.Text.Trim
                ' Looks for an exact match on bill127, newest first. One row gives kk3 = 0, which
                ' hides the list instead of searching; no row gives -1, and the broader search
                ' below runs.
                strSQL3 = "select top 1 * from bill2 where bill127 = @kaa and bill45 = '1' order by bdate DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kaa", kaa)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    ListView7.Visible = False
                Else
                    If Not TextBox44.Text.Trim = "" Then
                        kaa = TextBox44.Text.Trim

                        ' The parameter is wrapped in % on both sides, so a match anywhere in
                        ' either column counts.
                        strSQL3 = "select * from drarador49 where taa10 like '%' + @kaa + '%' or taa11 like '%' + @kaa + '%' "
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@kaa", kaa)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            For i3 As Integer = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(i3)
                                ka3 = ka3 + 1
                                ' ka3 keeps counting across all three result sets, so rows are
                                ' numbered consecutively in the order drarador49, then bill2, then
                                ' billt1.
                                Item = ListView7.Items.Add(ka3)
                                Item.SubItems.Add(data_row3.Item("taa11"))
                                Item.SubItems.Add(data_row3.Item("taa10"))
                                Item.SubItems.Add(data_row3.Item("taa12"))
                                ' close_lan "1" or "3" labels the row in Arabic and "2" in
                                ' English; any other value adds no type column, so the following
                                ' values sit one position earlier.
                                If close_lan = "1" Or close_lan = "3" Then
                                    Item.SubItems.Add("بطاقة " & Val(data_row3.Item("taa01")))
                                ElseIf close_lan = "2" Then
                                    Item.SubItems.Add("Card " & Val(data_row3.Item("taa01")))
                                End If
                                Item.SubItems.Add(data_row3.Item("taa26"))
                                ' The three taa19 to taa21 parts are joined with " - " into one
                                ' column.
                                Item.SubItems.Add(data_row3.Item("taa19") & " - " & data_row3.Item("taa20") & " - " & data_row3.Item("taa21"))
                                Item.SubItems.Add(data_row3.Item("taa05"))
                            Next
                        End If
                        ' AND binds tighter than OR, so both halves of the condition require
                        ' bill45 = '1'.
                        strSQL3 = "select * from bill2 where bill126 like '%' + @kaa + '%' and bill45 = '1' or bill127 like '%' + @kaa + '%' and bill45 = '1' order by bdate DESC"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@kaa", kaa)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1

                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            For i3 As Integer = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(i3)
                                ka3 = ka3 + 1
                                Item = ListView7.Items.Add(ka3)
                                ' Sales rows get seven subitems (the counter plus six columns),
                                ' while card rows get eight; the double-click handler relies on
                                ' this difference.
                                Item.SubItems.Add(data_row3.Item("bill127"))
                                Item.SubItems.Add(data_row3.Item("bill126"))
                                Item.SubItems.Add(data_row3.Item("bill101"))
                                If close_lan = "1" Or close_lan = "3" Then
                                    Item.SubItems.Add("مبيعات " & Val(data_row3.Item("bnumber")))
                                ElseIf close_lan = "2" Then
                                    Item.SubItems.Add("sales " & Val(data_row3.Item("bnumber")))
                                End If
                                Item.SubItems.Add(data_row3.Item("bdate"))
                                Item.SubItems.Add(data_row3.Item("bill46"))
                            Next
                        End If
                        strSQL3 = "select * from billt1 where bill65 like '%' + @kaa + '%' and bill45 = '1' or bill64 like '%' + @kaa + '%' and bill45 = '1' order by bdate DESC"

                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@kaa", kaa)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            For i3 As Integer = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(i3)
                                ka3 = ka3 + 1
                                Item = ListView7.Items.Add(ka3)
                                Item.SubItems.Add(data_row3.Item("bill65"))
                                Item.SubItems.Add(data_row3.Item("bill64"))
                                Item.SubItems.Add(data_row3.Item("bill66"))
                                If close_lan = "1" Or close_lan = "3" Then
                                    Item.SubItems.Add("عرض سعر " & Val(data_row3.Item("bnumber")))
                                ElseIf close_lan = "2" Then
                                    Item.SubItems.Add("Price offer " & Val(data_row3.Item("bnumber")))
                                End If
                                Item.SubItems.Add(data_row3.Item("bdate"))
                                Item.SubItems.Add(data_row3.Item("bill46"))
                            Next
                        End If

                        ' Rows alternate between LemonChiffon and White by position across the
                        ' whole list.
                        If ka3 > 0 Then
                            Dim kaaa As Integer = 1
                            For disco As Integer = 0 To ((ListView7.Items.Count) - 1)
                                If kaaa = 1 Then
                                    ListView7.Items(disco).BackColor = Color.LemonChiffon
                                    kaaa = 2
                                ElseIf kaaa = 2 Then
                                    ListView7.Items(disco).BackColor = Color.White
                                    kaaa = 1
                                End If
                            Next
                            kaaa = 1
                            ListView7.Visible = True
                            ListView7.BringToFront()
                        Else
                            ListView7.Visible = False
                        End If


                    Else
                        ListView7.Visible = False
                    End If
                End If
            End If
            ado = "0"
            ' One of the two QR routines runs after every text change, even when the search was
            ' skipped or found nothing.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Exclamation, "DorroRio - A5454")
        End Try
    End Sub


    Private Sub ListView7_DoubleClick(sender As Object, e As EventArgs) Handles ListView7.DoubleClick
        Try
            Dim ba7 As String
            Dim ca7 As String
            Dim da7 As String
            Dim ea7 As String
            Dim fa7 As String
            Dim ga7 As String
            Dim ha7 As String
            ' Values are overwritten for each selected item, so with several selected the last one
            ' wins; with none selected every variable stays Nothing and the boxes below are
            ' cleared.
            For Each Item As ListViewItem In ListView7.SelectedItems
                Item.SubItems(0).Text.Trim()
                ba7 = Item.SubItems(1).Text.Trim()
                ca7 = Item.SubItems(2).Text.Trim()
                da7 = Item.SubItems(3).Text.Trim()
                ea7 = Item.SubItems(4).Text.Trim()
                fa7 = Item.SubItems(5).Text.Trim()
                ga7 = Item.SubItems(6).Text.Trim()
                ' Only card rows have an eighth subitem, so ha7 stays Nothing for sales and
                ' price-offer rows and TextBox2 ends up empty.
                If Item.SubItems.Count > 7 Then ha7 = Item.SubItems(7).Text.Trim()
            Next
            TextBox43.Text = ca7
            ' Setting TextBox44 raises its TextChanged search again when ado is "0"; the hide
            ' below runs after that search.
            TextBox44.Text = ba7
            TextBox28.Text = da7
            TextBox15.Text = ga7
            TextBox2.Text = ha7

            ListView7.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    Private Sub ListView7_Enter(sender As Object, e As EventArgs) Handles ListView7.Enter
        ' Selecting the first row on entry lets Enter pick a result straight away from the
        ' keyboard.
        If ListView7.Items.Count >= 1 Then
            ListView7.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView7.KeyPress
        ' Enter behaves like a double-click, copying the selected row into the form.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListView7_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' Escape hides the list and returns to the search box with its text selected, ready to
            ' type over.
            ListView7.Visible = False
            TextBox44.Focus()
            TextBox44.SelectAll()
        End If
    End Sub
End Class
