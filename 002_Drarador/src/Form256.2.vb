' Saves, edits, deletes and prints a payment request that is stored as one drarador50 row per grid
' line. The save button first copies the date and the radio choice into shared fields. It then
' either inserts new rows under a fresh number through saave or calls updatee for the loaded
' request bba, depending on boi. Delete removes all rows that share bba through delet_record1,
' which joins sqlTrans when one is set. Print clears the caltevik rows keyed by tarkhname, copies
' one row per stored line into caltevik with header and amount-in-words fields, then opens Form76
' with a report chosen by purchase type.
Imports System.Data.SqlClient
Partial Public Class Form256
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' EndEdit commits any cell still being edited so its value is in the grid before it is read.
    ''' When boi is "n" the handler inserts, when it is "o" it updates, and for any other value it
    ''' does nothing after setting dtt1 and chh12.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            DataGridView1.EndEdit()
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' chh12 gets 0, 1 or 2 for RadioButton3, RadioButton1 and RadioButton2. If none is
            ' checked, it keeps whatever value it held before.
            If RadioButton3.Checked = True Then
                chh12 = 0
            ElseIf RadioButton1.Checked = True Then
                chh12 = 1
            ElseIf RadioButton2.Checked = True Then
                chh12 = 2
            End If
            If boi = "n" Then
                If MessageBox.Show("هل تريد حفظ اذن الصرف بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                saave()
                ' saave returns early when rec_insert_failed is set after an insert. Checking the
                ' flag again here keeps ToolStripButton1_Click from running in that case.
                If rec_insert_failed Then Exit Sub
                Call ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                If MessageBox.Show("هل تريد تعديل اذن الصرف بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
                ' Only a positive bba reaches updatee. Zero or below is skipped silently, after
                ' the confirmation.
                If bba <= 0 Then
                    Exit Sub
                End If
                updatee(bba)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5552")
        End Try
    End Sub
    Sub saave()
        Try
            Call Get_number("drarador50")
            ' The number is copied once into blll so that every line item of this save carries the
            ' same value.
            Dim blll As String = new_number

            ' Lap_datagridveiw1 runs before the loop reads cr11. The bound is inclusive, so cr11 =
            ' 2 writes grid rows 0, 1 and 2.
            Call Lap_datagridveiw1()
            Dim cvvv0 As Integer
            For cvvv0 = 0 To cr11
                ' Each line item becomes its own drarador50 row carrying the same number and
                ' header fields; hdh = 1 marks only the first of them.
                If cvvv0 = 0 Then
                    hdh = 1
                Else
                    hdh = 0
                End If
                ' Header values are trimmed text from the form, and the seven cells come from the
                ' current grid row. dtt1 and chh12 come from the click handler. Val turns Label18
                ' into a number, giving 0 for empty or non-numeric text.
                insert_record1("drarador50", blll, ComboBox21.Text, TextBox1.Text.Trim, ComboBox1.Text, ComboBox3.Text.Trim, TextBox4.Text.Trim, TextBox2.Text.Trim, TextBox8.Text.Trim, ComboBox19.Text, DataGridView1.Rows(cvvv0).Cells("Column1").Value, DataGridView1.Rows(cvvv0).Cells("Column2").Value, DataGridView1.Rows(cvvv0).Cells("Column3").Value, DataGridView1.Rows(cvvv0).Cells("Column4").Value, DataGridView1.Rows(cvvv0).Cells("Column5").Value, DataGridView1.Rows(cvvv0).Cells("Column6").Value, DataGridView1.Rows(cvvv0).Cells("Column7").Value, Label26.Text, Label25.Text, Label7.Text, TextBox10.Text.Trim, TextBox5.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, TextBox14.Text.Trim, ToolStripComboBox2.Text, ToolStripComboBox4.Text, dtt1, ComboBox2.Text, ToolStripLabel4.Text, "", ComboBox4.Text.Trim, chh12, "", ComboBox5.Text, TextBox3.Text.Trim, Val(Label18.Text), hdh, ComboBox6.Text, TextBox6.Text.Trim, "", "", "", "", "", "", "", "", "", "")
                If rec_insert_failed Then Exit Sub
            Next
            ' Rows are inserted one by one with no transaction; if a later insert fails, the rows
            ' already written stay, and the save stops there with no success message.
            MsgBox("تم اضافة اذن الصرف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5554")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            If MessageBox.Show("هل تريد حذف اذن الصرف بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                       MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' Deletes every drarador50 row whose taa01 equals bba, meaning all line items of the
            ' request.
            delet_record1("drarador50", "taa01", bba)
            MsgBox("تم حذف اذن الصرف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5560")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2, opening and closing its own
    ''' connection, or on sqlTrans while that is set.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, t2 As String)
        ' Each call builds a fresh connection on oCmd. It is opened only when no transaction is
        ' set.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sqlr As String
        Dim ocm3 As SqlCommand
        ' Only the compared value goes in as a parameter; the table and column names are joined
        ' into the SQL text as given.
        sqlr = "delete from " & table_name & " where " & t1 & " = @t2 "
        ocm3 = New SqlCommand(sqlr, oCmd.Connection)
        ocm3.Parameters.AddWithValue("@t2", t2)
        Try
            If sqlTrans IsNot Nothing Then
                ' Inside a transaction the command moves to the transaction's connection, which
                ' leaves the new connection unopened.
                ocm3.Connection = sqlTrans.Connection
                ocm3.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            ocm3.ExecuteNonQuery()
        Catch ex As Exception
            ' With a transaction, the error propagates so the caller sees the failure. Without
            ' one, it is shown here and the method returns normally.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5561")
        Finally
            ' Only the connection made here is closed, and closing it when it was never opened has
            ' no effect. A transaction's connection stays open.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the request bba: fills caltevik with one row per line item, then opens the preview
    ''' with the report chosen by purchase type.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            Dim yyr As Integer
            Dim ty As Integer
            ' CurrentCell and CurrentRow are read first. A grid with no current cell throws here
            ' and ends in the A5562 message before caltevik is touched.
            Dim her As String = DataGridView1.CurrentCell.ColumnIndex
            Dim mnnm As Integer = DataGridView1.CurrentRow.Index
            ' bbv is reassigned to kk4 before it serves as the loop bound.
            Dim bbv As Integer = mnnm.ToString
            Call Lap_datagridveiw1()
            ' Runs before this print's rows are inserted into caltevik.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim k2 As String
            k2 = "اذن صرف مالي"
            ' Loads the print header settings for this report name and user_name. kk3 is the row
            ' count minus one, so it is -1 when nothing matches.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", k2)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim bs10, bs11, bs12, dats As String
            ' close_lan "1" and "3" give Arabic text and "2" gives English. Any other value leaves
            ' bs11 unset, and bs12 too when the program name applies.
            If close_lan = "1" Or close_lan = "3" Then
                bs11 = "اذن صرف مالي"
            ElseIf close_lan = "2" Then
                bs11 = "Payment Request"
            End If
            ' The program name is printed only when bas63 is empty or "0"; otherwise bs12 is
            ' blank.
            If bas63 = "" Or bas63 = "0" Then
                If close_lan = "1" Or close_lan = "3" Then
                    bs12 = "برنامج أكمي للمحاسبة"
                ElseIf close_lan = "2" Then
                    bs12 = "Drarador Accounting"
                End If
            Else
                bs12 = ""
            End If

            dats = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The dates are compared as strings, and yyyy/MM/dd text sorts in date order when the
            ' limits use the same format. The first of bas719, bas722 and bas725 that the request
            ' date does not pass picks the value. The last test holds for any value, so later
            ' dates take Val(bas726).
            If dats <= bas719 Then
                bs10 = Val(bas654)
            ElseIf dats <= bas722 Then
                bs10 = Val(bas720)
            ElseIf dats <= bas725 Then
                bs10 = Val(bas723)
            ElseIf dats <> bas728 Or dats = bas728 Then
                bs10 = Val(bas726)
            End If
            ' Reads every stored line of request bba back from the table rather than from the
            ' grid.
            strSQL4 = "select * from drarador50 where taa01 = '" & bba & "'"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim bk6, bk7, bk8 As String
            Dim ug4 As String
            Dim hk As String
            ' With no rows for bba nothing is written to caltevik and no preview opens.
            If kk4 >= 0 Then
                Dim cxc As Integer
                bbv = kk4
                For cxc = 0 To bbv
                    data_row4 = data_set4.Tables(0).Rows(cxc)
                    ' The amount to spell out is taa19 for tax purchases and taa17 otherwise. Val
                    ' turns a non-numeric value into 0, which has no dot.
                    If ComboBox4.Text = "مشتريات ضريبية" Then
                        hk = Val(data_row4.Item("taa19"))
                    Else
                        hk = Val(data_row4.Item("taa17"))
                    End If
                    ' A number with a fraction is split at its first dot into the whole part bk6
                    ' and the fraction bk7. Two digits are kept as their value, so "05" becomes 5.
                    ' One digit is read as tenths and padded, so 12.5 gives "12" and "50", spelled
                    ' as 12 with bas42, then "و", then 50 with bas511. Longer fractions pass
                    ' unchanged.
                    If hk.Contains(".") Then
                        ty = hk.Length
                        ' The loop always stops at the dot, which Contains has just confirmed is
                        ' there, so the large bound is never reached.
                        For tv = 0 To 10000000
                            If hk.Substring(tv, 1) = "." Then
                                bk6 = hk.Substring(0, tv)
                                bk7 = hk.Substring(tv + 1, ty - (tv + 1))
                                If bk7.Length = 2 Then
                                    bk7 = Val(bk7)
                                ElseIf bk7 <= 9 Then
                                    bk7 = bk7 & "0"
                                End If
                                bk6 = Get_String_A(Val(bk6))
                                bk8 = Get_String_A(Val(bk7))
                                ug4 = bk6 & " " & bas42 & " و " & bk8 & " " & bas511
                                Exit For
                            End If
                        Next tv
                    Else
                        ' Whole numbers get only the main currency word bas42.
                        ug4 = Get_String_A(hk)
                        ug4 = ug4 & " " & bas42
                    End If
                    Dim numb As String = ug4
                    ' yyr numbers the printed lines from 1.
                    yyr = cxc + 1
                    ' Header fields come from hamzatt only when exactly one row matched. With none
                    ' or several, the row is written with blank header fields.
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' The fortieth value is tarkhname, the hamza40 key that delet_caltevik_n
                        ' clears at the start of the next print; the forty-first is bas677.
                        Insert_record_caltevik("caltevik", (data_row.Item("hamza1")), (data_row.Item("hamza2")), (data_row.Item("hamza3")), (data_row.Item("hamza4")), (data_row.Item("hamza5")), (data_row.Item("hamza6")), (data_row.Item("hamza7")), (data_row.Item("hamza8")), (data_row.Item("hamza9")), (data_row.Item("hamza10")),
                            (data_row.Item("hamza11")), (data_row.Item("hamza12")), (data_row.Item("hamza13")), (data_row.Item("hamza14")), (data_row.Item("hamza15")), (data_row.Item("hamza16")), (data_row.Item("hamza17")), (data_row.Item("hamza18")), (data_row.Item("hamza19")), (data_row.Item("hamza20")),
                            (data_row.Item("hamza21")), (data_row.Item("hamza22")), (data_row.Item("hamza23")), (data_row.Item("hamza24")), (data_row.Item("hamza25")), (data_row.Item("hamza26")), (data_row.Item("hamza27")), (data_row.Item("hamza28")), (data_row.Item("hamza29")), (data_row.Item("hamza30")),
                            (data_row.Item("hamza31")), (data_row.Item("hamza32")), (data_row.Item("hamza33")), (data_row.Item("hamza34")), (data_row.Item("hamza35")), (data_row.Item("hamza36")), (data_row.Item("hamza37")), (data_row.Item("hamza38")), (data_row.Item("hamza39")), tarkhname,
                            bas677, (data_row.Item("hamza42")), (data_row.Item("hamza43")), (data_row.Item("hamza44")), (data_row.Item("hamza45")), (data_row.Item("hamza46")), (data_row.Item("hamza47")), (data_row.Item("hamza48")), (data_row.Item("hamza49")), (data_row.Item("hamza50")),
                            (data_row4.Item("taa01")), (data_row4.Item("taa02")), (data_row4.Item("taa03")), (data_row4.Item("taa04")), (data_row4.Item("taa05")), (data_row4.Item("taa06")), (data_row4.Item("taa07")), (data_row4.Item("taa08")), (data_row4.Item("taa09")), (data_row4.Item("taa10")),
                            (data_row4.Item("taa11")), (data_row4.Item("taa12")), (data_row4.Item("taa13")), (data_row4.Item("taa14")), (data_row4.Item("taa15")), (data_row4.Item("taa16")), (data_row4.Item("taa17")), (data_row4.Item("taa18")), (data_row4.Item("taa19")), (data_row4.Item("taa20")),
                            (data_row4.Item("taa21")), (data_row4.Item("taa22")), (data_row4.Item("taa23")), (data_row4.Item("taa24")), (data_row4.Item("taa25")), (data_row4.Item("taa26")), (data_row4.Item("taa27")), (data_row4.Item("taa28")), (data_row4.Item("taa29")), (data_row4.Item("taa30")),
                            yyr, bs11, bs12, bs10, numb, (data_row4.Item("taa32")),
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "")

                    Else
                        ' Same layout, with blanks in place of the hamzatt fields. tarkhname and
                        ' bas677 keep their positions, so the next print's delete still finds
                        ' these rows.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", tarkhname,
                            bas677, "", "", "", "", "", "", "", "", "",
                            (data_row4.Item("taa01")), (data_row4.Item("taa02")), (data_row4.Item("taa03")), (data_row4.Item("taa04")), (data_row4.Item("taa05")), (data_row4.Item("taa06")), (data_row4.Item("taa07")), (data_row4.Item("taa08")), (data_row4.Item("taa09")), (data_row4.Item("taa10")),
                            (data_row4.Item("taa11")), (data_row4.Item("taa12")), (data_row4.Item("taa13")), (data_row4.Item("taa14")), (data_row4.Item("taa15")), (data_row4.Item("taa16")), (data_row4.Item("taa17")), (data_row4.Item("taa18")), (data_row4.Item("taa19")), (data_row4.Item("taa20")),
                            (data_row4.Item("taa21")), (data_row4.Item("taa22")), (data_row4.Item("taa23")), (data_row4.Item("taa24")), (data_row4.Item("taa25")), (data_row4.Item("taa26")), (data_row4.Item("taa27")), (data_row4.Item("taa28")), (data_row4.Item("taa29")), (data_row4.Item("taa30")),
                            yyr, bs11, bs12, bs10, numb, (data_row4.Item("taa32")),
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "")

                    End If
                Next
                r_print_photo(k2)
                ' data_row4 still holds the last stored line, so its taa32 picks Report345 or
                ' Report346 for the whole print. Both languages use the same file.
                If data_row4.Item("taa32") = "مشتريات ضريبية" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        lode_rep = "Report345.rdlc"
                    ElseIf close_lan = "2" Then
                        lode_rep = "Report345.rdlc"
                    End If
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        lode_rep = "Report346.rdlc"
                    ElseIf close_lan = "2" Then
                        lode_rep = "Report346.rdlc"
                    End If
                End If
                Dim gk As New Form76
                If close_lan = "1" Or close_lan = "3" Then
                    gk.Text = "معاينة اذن صرف مالي"
                ElseIf close_lan = "2" Then
                    gk.Text = "Payment Request"
                End If
                gk.Show()
                ' lode_rep is cleared right after the non-modal Show, so anything reading it later
                ' sees an empty name.
                lode_rep = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5562")
        End Try
    End Sub
End Class
