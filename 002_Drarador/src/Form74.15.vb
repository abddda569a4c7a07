' Stages a manufacturing bill for printing. The toolbar handler checks the print permission,
' clears earlier staging rows for the current tarkhname, writes one caltevik row per printed line,
' then opens a preview form. Values come from the form's text boxes, combo boxes, labels and four
' grids, plus at most one template row read from hamzatt for this bill type and user. Shared
' fields carry state between the steps: kk3 and data_row pick the template path, cr11 to cr14
' bound the grid loops, and lode_rep holds the report name before the preview form is created. The
' delete must run before any insert, or rows from an earlier print of the same tarkhname would
' stay beside the new ones.
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one header row, one row per raw material, direct cost, indirect cost and finished
    ''' product, and one totals row into caltevik, then opens the preview. Each row is written twice
    ''' in code, once with the template columns and once with them blank, and the two versions must
    ''' be kept in step.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Any exception from the query, the grid reads or an insert jumps to the single handler at
        ' the end, so the remaining rows are skipped and the preview is never opened.
        Try
            Dim bill_type As String
            Dim bill_name As String

            ' The date is turned into text once, and the same string goes into every row. In a
            ' custom format the "/" is replaced by the current culture's date separator, so the
            ' stored text follows the machine's regional settings.
            Dim date_now = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' EndEdit commits any cell still being edited in each grid. Without it, the loops
            ' below would read a cell's value from before the user's last edit.
            DataGridView1.EndEdit()
            DataGridView2.EndEdit()
            DataGridView3.EndEdit()
            DataGridView4.EndEdit()
            ' refdata runs after the grids are committed and before the permission check, so it is
            ' called even when the user is then refused.
            refdata()

            ' A user whose uc15 flag is the text "0" is stopped here, before the delete, so a
            ' refused print leaves the existing staging rows untouched.
            If uc15 = "0" Then
                ' Style 0 + 64 + 524288 gives an OK button, the information icon and right-aligned
                ' text, which suits the Arabic message.
                MsgBox("أنت لا تملك صلاحية طباعة فاتورة تصنيع", 0 + 64 + 524288, "تنبيه")
                Exit Sub
            End If

            ' Every insert below puts tarkhname in the value slot that follows the 39 leading
            ' template columns, matching the hamza40 column named here, so the key used for this
            ' delete is the one each new row carries.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' bill_name fills the same slot on every row. When bas63 is empty or zero it holds the
            ' fixed Arabic program title, and any other value leaves it blank.
            If bas63 = "" Then
                bill_name = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                bill_name = "برنامج ليبرا للمحاسبة"
            Else
                bill_name = ""
            End If

            ' The same bill type text is both the lookup key for the template in hamzatt and the
            ' argument passed to r_print_photo at the end.
            bill_type = "فاتورة تصنيع"

            ' The lookup is per user as well as per bill type, so one user's template row does not
            ' affect another user's print.
            query3 = "select * from hamzatt where hamza1 = @bill_type and hamza15 = @user_name"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@bill_type", bill_type)
            ' A Nothing user name is sent as an empty string, because an SqlParameter whose value
            ' is Nothing counts as not supplied and the command would fail.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            ' A fresh DataSet is filled on every click, so the template is read again each time
            ' and changes in hamzatt take effect from the next print.
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index: -1 for no match, 0 for exactly one match, and 1 or more
            ' for duplicates. Only the single-match case uses the template; no match and several
            ' matches both fall back to blank template columns.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                ' data_row is assigned only here, and every later read of it sits inside a kk3 = 0
                ' branch, so it is never read on the blank path.
                data_row = data_set3.Tables(0).Rows(kk3)
            End If

            ' The header row fills the ten per-row slots between TextBox12 and Label22 as blank,
            ' Label15, TextBox1, then seven blanks. Each kind of row below differs from the others
            ' mainly in how it fills these ten slots.
            If kk3 = 0 Then


                ' hamza1 to hamza39 and hamza41 to hamza50 are copied from the template. The
                ' template's own hamza40 is skipped and tarkhname is written there instead, which
                ' keeps the delete key on every row even when a template exists.
                Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", Label15.Text, TextBox1.Text.Trim, "", "", "", "", "", "", "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Else
                ' Here every template slot is blank and only the tarkhname slot among the first
                ' fifty values is filled, so the delete key is kept on this path too.
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", Label15.Text, TextBox1.Text.Trim, "", "", "", "", "", "", "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            End If

            ' The bound is inclusive, so cr11 must be the last row index of DataGridView1. A value
            ' of -1 writes no rows, and a value past the last row makes Item throw, which skips
            ' the preview.
            For i10 = 0 To cr11
                ' kk3 is fixed before any loop starts, so every row in one print takes the same
                ' branch.
                If kk3 = 0 Then
                    ' Raw material rows leave the first three slots blank and copy grid columns 0
                    ' to 6 in order. The cell Value objects are passed as they are, without
                    ' trimming or conversion.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", "", "", DataGridView1.Item(0, i10).Value, DataGridView1.Item(1, i10).Value, DataGridView1.Item(2, i10).Value, DataGridView1.Item(3, i10).Value, DataGridView1.Item(4, i10).Value, DataGridView1.Item(5, i10).Value, DataGridView1.Item(6, i10).Value, Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", "", "", DataGridView1.Item(0, i10).Value, DataGridView1.Item(1, i10).Value, DataGridView1.Item(2, i10).Value, DataGridView1.Item(3, i10).Value, DataGridView1.Item(4, i10).Value, DataGridView1.Item(5, i10).Value, DataGridView1.Item(6, i10).Value, Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next

            ' Direct cost rows come from DataGridView2, with cr12 as the inclusive last index,
            ' under the same bound rules as the loop above.
            For i11 = 0 To cr12
                If kk3 = 0 Then
                    ' The cost layout fills the ten slots as blank, column 2, column 3, column 4,
                    ' category text, column 1, blank, column 0, column 2, blank. Column 2
                    ' therefore appears twice, and the fixed Arabic text marks the row as a direct
                    ' cost.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", DataGridView2.Item(2, i11).Value, DataGridView2.Item(3, i11).Value, DataGridView2.Item(4, i11).Value, "كلف صناعية مباشرة", DataGridView2.Item(1, i11).Value, "", DataGridView2.Item(0, i11).Value, DataGridView2.Item(2, i11).Value, "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", DataGridView2.Item(2, i11).Value, DataGridView2.Item(3, i11).Value, DataGridView2.Item(4, i11).Value, "كلف صناعية مباشرة", DataGridView2.Item(1, i11).Value, "", DataGridView2.Item(0, i11).Value, DataGridView2.Item(2, i11).Value, "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' Indirect cost rows use the same ten-slot layout, reading DataGridView3 up to cr13.
            ' Only the category text differs, so that text is the one value that separates the two
            ' kinds of cost row.
            For i12 = 0 To cr13
                If kk3 = 0 Then
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", DataGridView3.Item(2, i12).Value, DataGridView3.Item(3, i12).Value, DataGridView3.Item(4, i12).Value, "كلف صناعية غير مباشرة", DataGridView3.Item(1, i12).Value, "", DataGridView3.Item(0, i12).Value, DataGridView3.Item(2, i12).Value, "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", DataGridView3.Item(2, i12).Value, DataGridView3.Item(3, i12).Value, DataGridView3.Item(4, i12).Value, "كلف صناعية غير مباشرة", DataGridView3.Item(1, i12).Value, "", DataGridView3.Item(0, i12).Value, DataGridView3.Item(2, i12).Value, "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next
            ' Rows go in as header, raw materials, direct costs, indirect costs, totals and
            ' finished products, so the totals row is inserted before the finished product rows
            ' rather than after them.
            If kk3 = 0 Then
                ' Its ten slots hold Label10, blank, TextBox2 and seven blanks. Label10 also
                ' appears among the trailing label values that every row carries.
                Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, Label10.Text, "", TextBox2.Text.Trim, "", "", "", "", "", "", "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Else
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, Label10.Text, "", TextBox2.Text.Trim, "", "", "", "", "", "", "", Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            End If


            ' Finished product rows read DataGridView4 up to cr14 and use the same seven-column
            ' layout as the raw material rows.
            For i13 = 0 To cr14
                If kk3 = 0 Then
                    ' Unlike every other row, these rows pass ComboBox19.Text trimmed, so leading
                    ' or trailing spaces in that combo box are stored differently here than in the
                    ' rest of the bill.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text.Trim, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", "", "", DataGridView4.Item(0, i13).Value, DataGridView4.Item(1, i13).Value, DataGridView4.Item(2, i13).Value, DataGridView4.Item(3, i13).Value, DataGridView4.Item(4, i13).Value, DataGridView4.Item(5, i13).Value, DataGridView4.Item(6, i13).Value, Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", bill_name, now_number_bill, TextBox1.Text.Trim, TextBox2.Text.Trim, date_now, ComboBox1.Text, ComboBox2.Text, TextBox3.Text.Trim, ComboBox19.Text.Trim, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, "", "", "", DataGridView4.Item(0, i13).Value, DataGridView4.Item(1, i13).Value, DataGridView4.Item(2, i13).Value, DataGridView4.Item(3, i13).Value, DataGridView4.Item(4, i13).Value, DataGridView4.Item(5, i13).Value, DataGridView4.Item(6, i13).Value, Label22.Text, Label15.Text, Label7.Text, Label14.Text, Label46.Text, Label13.Text, Label10.Text, Label12.Text, Label17.Text, Label16.Text, Label18.Text, Label20.Text, ToolStripLabel3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next


            ' r_print_photo runs only after all rows are written, and it receives the same bill
            ' type that was used for the template lookup.
            r_print_photo(bill_type)
            ' lode_rep is a shared value, and it is given the report file name before Form76 is
            ' created and shown.
            lode_rep = "Report141.rdlc"
            ' A new Form76 is created on each click, so repeated prints open separate preview
            ' windows.
            Dim frm1 = New Form76
            frm1.Text = "معاينة فاتورة تصنيع"
            ' Show opens the preview without blocking, so this handler returns at once and does
            ' not itself remove the staged rows from caltevik.
            frm1.Show()


        Catch ex As Exception
            ' The staging rows are written one call at a time, so rows inserted before a failure
            ' stay in caltevik. The delete at the start of the next print for the same tarkhname
            ' clears them.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2760")
        End Try
    End Sub
End Class
