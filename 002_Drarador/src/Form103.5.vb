' Prepares and shows a print preview of the current point-of-sale invoice from Form103's grid and
' text fields. It logs the print action, clears the caltevik rows tagged with tarkhname, and loads
' the user's layout row from hamzatt. When use_kind is "0", it then writes one caltevik row per
' grid row, either merging with matching rows or always inserting, depending on whether Column12
' is visible. Finally it builds the QR data, picks an .rdlc report name from the bas* flags into
' lode_rep, and opens Form76. Steps pass data through shared variables (query3, data_set3, kk3,
' tarkhname, lode_rep, bas26, bas32), so the delete must run before the inserts and lode_rep must
' be set before Form76 is shown.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole body sits in one Try, so the first exception stops every later step and only its
    ''' message is shown. Nothing done before that point, such as the log entry, the delete or
    ''' earlier inserts, is undone here.
    ''' </summary>
    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        Try
            Print_b = 2
            ' Counts caltevik rows actually inserted in the merge mode below, and is reset to zero
            ' again just before that loop.
            Dim d9 As Integer = CInt("0")
            ' If the grid has no current cell or row, these property reads throw on Nothing and
            ' control jumps straight to the Catch, so nothing is printed.
            Dim c1 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim r1 As Integer = DataGridView1.CurrentRow.Index
            Dim s1 As Integer = CInt(r1.ToString)
            ' Runs before any grid values are read, so every later read of DataGridView1 sees the
            ' grid after this call.
            Call Lap_datagridveiw1()


            PRLOG = 2
            ' The custom format "yyyy/MM/dd" gives year, month and day; the "/" is replaced by the
            ' current culture's date separator, and the result is passed as the invoice date in
            ' every caltevik insert.
            Dim dates As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Runs the text box's Leave handler directly, so whatever that handler does to
            ' ToolStripTextBox1 is in place before its text is logged and printed.
            Call ToolStripTextBox1_Leave(sender, e)

            ' Logs the print action in Arabic and English. At 14:05 the two time arguments would
            ' be "02:05 PM" (the AM/PM text depends on culture) and "14:05". Val on
            ' ToolStripTextBox1 returns 0 when the text doesn't start with a number.
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' This is kept ahead of every insert into caltevik below. Those inserts all pass the
            ' same tarkhname.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The Arabic text means "point-of-sale invoice". It is the key for the hamzatt lookup
            ' and the photo calls, and is written as the first field in one of the inserts below.
            Dim ffg As String = "فاتورة نقطة بيع"
            Call R_print_photo(ffg)
            Call R_print_photo1(ffg)
            Call R_print_photoQR(ffg)
            ' Looks up the layout row for this invoice type and the current user; hamza15 holds
            ' the user name here.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", ffg)
            ' If(user_name, "") passes an empty string instead of Nothing, so the parameter always
            ' has a value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the index of the last matching row: -1 when none matched, 0 when exactly one
            ' matched, higher when there are several.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The caltevik rows are only built for this use_kind. For any other value the method
            ' goes straight to the QR step and opens the preview with whatever caltevik holds
            ' after the delete above.
            If use_kind = "0" Then

                ' Stored in the shared dateh, which is then passed to Inse_d below.
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                Dim d6 As Decimal = CDec("0")
                Dim d7 As Decimal = CDec("0")
                Dim d8 As Decimal = CDec("0")
                Dim r2 As Integer = CInt("0")
                ' Sums Column3 over rows 0 to cr11, so cr11 must be a valid last row index. For
                ' example, values 2 and 3.5 give d8 = 5.5, and that same total is written into
                ' every inserted row.
                For ri As Integer = r2 To cr11
                    d8 = d8 + Val(DataGridView1.Rows(ri).Cells("Column3").Value)
                Next
                ' A 12-hour time with AM/PM, used twice in the Inse_d call.
                Dim tim1 As String = DateTimePicker2.Value.ToString("hh:mm tt")
                Dim xxx As String
                ' A fixed caption is used when bas63 is empty or "0"; any other bas63 value leaves
                ' the caption blank.
                If bas63 = "" Then
                    xxx = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    xxx = "برنامج ليبرا للمحاسبة"
                Else
                    xxx = ""
                End If
                Dim kjor As String
                Dim d13 As Decimal
                ' The line discount comes from TextBox40 only when bas18 is "1".
                If bas18 = "1" Then
                    kjor = "خصم الاقلام"
                    d13 = Val(TextBox40.Text)
                Else
                    kjor = ""
                    ' With the flag off, both the caption and the amount are blank or zero, so
                    ' every inserted row carries no discount.
                    d13 = CDec("0")
                End If
                ' Combines Label29 and TextBox17 as numbers for Inse_d. The amount in words below
                ' uses TextBox17 alone.
                Dim d3 As Decimal = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                Dim txtAmount As String = TextBox17.Text.Trim
                Dim intWords, fracPart, fracWords As String
                Dim lenAmount As Integer
                Dim amountWords As String = Nothing
                ' Splits TextBox17 at its first dot so each part can be spelled out separately.
                ' For example, "125.5" gives "125" and "5"; the "5" becomes "50", and the result
                ' is words(125) + ComboBox3 text + " و " (Arabic "and") + words(50) + bas511.
                If txtAmount.Contains(".") Then
                    lenAmount = txtAmount.Length
                    ' The large upper bound is only a cap. Contains(".") guarantees a dot exists,
                    ' so Exit For always ends the loop at that dot.
                    For pos As Integer = 0 To 10000000
                        If txtAmount.Substring(pos, 1) = "." Then
                            Dim intPart As String = txtAmount.Substring(0, pos)
                            fracPart = txtAmount.Substring(pos + 1, lenAmount - (pos + 1))
                            ' A two-digit part goes through Val, so "05" becomes "5" and is
                            ' spelled as 5. A one-digit part compares as a number against 9 and
                            ' gets a trailing zero, so "5" becomes "50". Longer parts such as
                            ' "123" stay unchanged, and an empty part after a trailing dot stays
                            ' empty and spells Val("") = 0.
                            If fracPart.Length = 2 Then
                                fracPart = Val(fracPart)
                            ElseIf fracPart.Length > 0 AndAlso fracPart <= 9 Then
                                fracPart = fracPart & "0"
                            End If
                            intWords = Get_String_A(Val(intPart))
                            fracWords = Get_String_A(Val(fracPart))
                            amountWords = intWords & " " & ComboBox3.Text & " و " & fracWords & " " & bas511
                            Exit For
                        End If
                    Next
                Else
                    ' Without a dot, only the whole amount is spelled out, followed by the
                    ' ComboBox3 text and no fractional part.
                    amountWords = Get_String_A(Val(TextBox17.Text.Trim))
                    amountWords = amountWords & " " & ComboBox3.Text
                End If
                Call Inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, tim1, d3, tim1)

                ' Wraps the text box value in parentheses, for example "( 145 )". Only the
                ' branches that copy the hamzatt layout pass this wrapped form.
                Dim des1 As String = "( " + ToolStripTextBox1.Text + " )"
                ' The rate comes from row 0 only, so every inserted line gets the same tax label;
                ' for example, 15 gives "%ضريبة القيمة المضافة 15 ". This read throws if the grid
                ' has no rows.
                Dim d1 As Decimal = CDec(Val(DataGridView1.Rows(0).Cells("Column29").Value))
                Dim tarkch As String = "%ضريبة القيمة المضافة " & d1 & " "
                Dim d4 As Decimal
                Dim t1, t2 As String
                ' A hidden Column12 selects the merge mode, where grid rows matching an existing
                ' caltevik row update it instead of adding a new one. A visible Column12 inserts
                ' one row per grid row with no lookup.
                If Column12.Visible = False Then
                    Dim s3 As String
                    Dim s4 As Decimal
                    Dim s7 As String
                    Dim s8 As String
                    Dim s10 As Decimal
                    Dim s11 As Decimal
                    Dim S00 As String
                    ' d9 is reset here, so it counts only rows inserted by this loop; merged rows
                    ' are not counted.
                    d9 = CInt("0")
                    For r9 As Integer = CInt("0") To cr11
                        ' For example, Column7 = 10 and Column9 = 8.5 give d4 = 1.5, which is
                        ' rounded through countn before it is stored.
                        d4 = CDec(DataGridView1.Rows(r9).Cells("Column7").Value - DataGridView1.Rows(r9).Cells("Column9").Value)
                        s3 = DataGridView1.Rows(r9).Cells("Column3").Value
                        s4 = CDec(DataGridView1.Rows(r9).Cells("Column7").Value)
                        s8 = DataGridView1.Rows(r9).Cells("Column4").Value
                        s7 = DataGridView1.Rows(r9).Cells("Column2").Value
                        ' Finds a caltevik row for the same Column2, Column4 and Column7 values
                        ' and user. The price goes in as CStr text, so it must match the stored
                        ' text exactly.
                        strSQL2 = "select * from caltevik where tba49 = @tba49 and tba44= @tba44 and tba39 = @tba39 and tba40=@tba40 "
                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba49", If(s7, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba44", If(s8, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba39", CStr(s4))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba40", If(user_name, ""))
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        ' On a match, the last matching row is used. Its tba46 plus this row's
                        ' Column3 becomes the new value; for example, 2 + 3 = 5, and with price 10
                        ' the line amount is 50.
                        If kk2 >= 0 Then
                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            s10 = CDbl(data_row2.Item("tba46")) + CDbl(DataGridView1.Rows(r9).Cells("Column3").Value)
                            s3 = s10
                            s11 = CDec(s4 * s10)
                            ' Formatting with countn before converting back rounds the amount to
                            ' that format's decimals; for example, "0.00" turns 50.456 into 50.46.
                            s11 = CDbl(s11.ToString(countn))
                            Call Update_20("caltevik", s7, s10, s3, s11)

                        ElseIf kk2 < 0 Then
                            ' In this mode only bas136 = "2" takes the name from Column15. The
                            ' other mode takes Column2 only for bas136 = "0", so bas136 = "1"
                            ' gives Column2 here but Column15 there.
                            If bas136 = "2" Then
                                S00 = DataGridView1.Rows(r9).Cells("Column15").Value
                            Else
                                S00 = DataGridView1.Rows(r9).Cells("Column2").Value
                            End If
                            t1 = System.Environment.NewLine
                            ' The multi-line text lists code, name, price, discount and unit price
                            ' (Arabic labels) from this grid row, and is built only for layout
                            ' type 2.
                            If bas26 = 2 Then
                                t2 = "الرمز : " & DataGridView1.Rows(r9).Cells("Column1").Value & t1 & " " & "الاسم : " & S00 & t1 & " " & "السعر : " & DataGridView1.Rows(r9).Cells("Column7").Value & t1 & " " & "الخصم : " & DataGridView1.Rows(r9).Cells("Column8").Value & t1 & " " & "الافرادي : " & DataGridView1.Rows(r9).Cells("Column9").Value
                            End If


                            ' The integer kk3 is compared to "0", which holds only when exactly
                            ' one hamzatt row was found. With no rows or with several rows, the
                            ' blank-layout insert below runs instead.
                            If kk3 = "0" Then

                                ' Fields hamza1 to hamza32 of the single layout row come first,
                                ' followed by the form values and this grid row's cells.
                                data_row = data_set3.Tables(0).Rows(kk3)
                                Call Insert_record_caltevik("caltevik",
                            data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"),
                            data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"),
                            data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"),
                            data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"),
                            data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"),
                            data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"),
                            data_row.Item("hamza31"), data_row.Item("hamza32"), TextBox39.Text.Trim, Label96.Text, Label26.Text,
                             t2, DataGridView1.Rows(r9).Cells("Column49").Value, DataGridView1.Rows(r9).Cells("Column44").Value,
                             bas730, tarkhname, TextBox31.Text.Trim, TextBox19.Text.Trim,
                            tarkch, TextBox30.Text.Trim, TextBox37.Text.Trim, TextBox38.Text.Trim,
                            TextBox39.Text.Trim, TextBox35.Text.Trim, TextBox36.Text.Trim,
                            TextBox34.Text.Trim, TextBox33.Text.Trim, Label86.Text, Label87.Text, Label89.Text, Label88.Text,
                            ToolStripComboBox2.Text, Label25.Text, TextBox3.Text.Trim, s3,
                            CDbl(d4.ToString(countn)), bas60, bas59, kjor, xxx, d13, d8, Label22.Text, Label48.Text,
                            TextBox6.Text.Trim, TextBox17.Text.Trim, dates, ComboBox1.Text,
                            TextBox3.Text.Trim, des1, sbname,
                            TextBox2.Text.Trim, amountWords, mtt9, mtt8, mtt10,
                            mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column20").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column5").Value,
                            DataGridView1.Rows(r9).Cells("Column19").Value,
                            DataGridView1.Rows(r9).Cells("Column4").Value,
                            DataGridView1.Rows(r9).Cells("Column14").Value,
                            DataGridView1.Rows(r9).Cells("Column3").Value,
                            DataGridView1.Rows(r9).Cells("Column13").Value,
                            DataGridView1.Rows(r9).Cells("Column12").Value,
                            S00,
                            DataGridView1.Rows(r9).Cells("Column1").Value,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "")
                                ' Only newly inserted rows are counted; the update branch above
                                ' leaves d9 unchanged.
                                d9 = d9 + 1
                            Else
                                ' With no single layout row, the invoice-type text fills the first
                                ' field and the other layout positions stay empty. Here
                                ' ToolStripTextBox1 goes in without the parentheses that des1
                                ' adds.
                                Call Insert_record_caltevik("caltevik",
                            "فاتورة نقطة بيع",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", TextBox39.Text.Trim, Label96.Text, Label26.Text,
                             t2, DataGridView1.Rows(r9).Cells("Column49").Value, DataGridView1.Rows(r9).Cells("Column44").Value,
                             bas730, tarkhname, TextBox31.Text.Trim, TextBox19.Text.Trim,
                            tarkch, TextBox30.Text.Trim, TextBox37.Text.Trim, TextBox38.Text.Trim,
                            TextBox39.Text.Trim, TextBox35.Text.Trim, TextBox36.Text.Trim,
                            TextBox34.Text.Trim, TextBox33.Text.Trim, Label86.Text, Label87.Text, Label89.Text, Label88.Text,
                            ToolStripComboBox2.Text, Label25.Text, TextBox3.Text.Trim, s3,
                            CDbl(d4.ToString(countn)), bas60, bas59, kjor, xxx, d13, d8, Label22.Text, Label48.Text,
                            TextBox6.Text.Trim, TextBox17.Text.Trim, dates, ComboBox1.Text,
                            TextBox3.Text.Trim, ToolStripTextBox1.Text, sbname,
                            TextBox2.Text.Trim, amountWords, mtt9, mtt8, mtt10,
                            mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column20").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column5").Value,
                            DataGridView1.Rows(r9).Cells("Column19").Value,
                            DataGridView1.Rows(r9).Cells("Column4").Value,
                            DataGridView1.Rows(r9).Cells("Column14").Value,
                            DataGridView1.Rows(r9).Cells("Column3").Value,
                            DataGridView1.Rows(r9).Cells("Column13").Value,
                            DataGridView1.Rows(r9).Cells("Column12").Value,
                            S00,
                            DataGridView1.Rows(r9).Cells("Column1").Value,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "")
                                d9 = d9 + 1
                            End If
                        End If
                    Next
                    ' Records the number of inserted rows in tba18. For example, three grid rows
                    ' with one merged give 2.
                    Call Update_record8("caltevik", "tba18", d9)
                Else
                    ' This mode inserts a caltevik row for every grid row from 0 to cr11 without
                    ' checking for existing rows.
                    For r9 As Integer = CInt("0") To cr11
                        Dim s3 As String
                        Dim s4 As Decimal
                        Dim S00 As String

                        ' Here the value is Column7 minus Column8, while the merge mode uses
                        ' Column9. For example, 10 - 1 gives 9.
                        s4 = CDec(DataGridView1.Rows(r9).Cells("Column7").Value - DataGridView1.Rows(r9).Cells("Column8").Value)
                        ' Joins Column4 and Column3 with a space into one text field.
                        s3 = DataGridView1.Rows(r9).Cells("Column4").Value & " " & DataGridView1.Rows(r9).Cells("Column3").Value
                        If bas136 = "0" Then
                            S00 = DataGridView1.Rows(r9).Cells("Column2").Value
                        Else
                            S00 = DataGridView1.Rows(r9).Cells("Column15").Value
                        End If
                        ' The same single-row rule as in the merge mode applies.
                        If kk3 = "0" Then
                            data_row = data_set3.Tables(0).Rows(kk3)
                            ' All fifty layout fields are copied except hamza40, whose position
                            ' takes tarkhname. That is the tag the earlier delete uses, so a later
                            ' run removes these rows too.
                            Call Insert_record_caltevik("caltevik",
                            data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"),
                            data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"),
                            data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"),
                            data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"),
                            data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"),
                            data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"),
                            data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"),
                            data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname,
                            data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"),
                            data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"),
                            "", "", "", "", "", "", "", TextBox3.Text.Trim, s3,
                            CDbl(s4.ToString(countn)), bas60, bas59, kjor, xxx, d13, d8, Label22.Text, Label48.Text,
                            TextBox6.Text.Trim, TextBox17.Text.Trim, dates, ComboBox1.Text,
                            TextBox3.Text.Trim, des1, sbname,
                            TextBox2.Text.Trim, amountWords, mtt9, mtt8, mtt10,
                            mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column20").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column5").Value,
                            DataGridView1.Rows(r9).Cells("Column19").Value,
                            DataGridView1.Rows(r9).Cells("Column4").Value,
                            DataGridView1.Rows(r9).Cells("Column14").Value,
                            DataGridView1.Rows(r9).Cells("Column3").Value,
                            DataGridView1.Rows(r9).Cells("Column13").Value,
                            DataGridView1.Rows(r9).Cells("Column12").Value,
                            S00,
                            DataGridView1.Rows(r9).Cells("Column1").Value,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "")
                        Else
                            ' The blank variant still puts tarkhname in the 40th position. Unlike
                            ' the merge mode's blank insert, the first field stays empty here.
                            Call Insert_record_caltevik("caltevik",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", tarkhname,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "",
                            TextBox3.Text.Trim, s3,
                            CDbl(s4.ToString(countn)), bas60, bas59, kjor, xxx, d13, d8, Label22.Text, Label48.Text,
                            TextBox6.Text.Trim, TextBox17.Text.Trim, dates, ComboBox1.Text,
                            TextBox3.Text.Trim, ToolStripTextBox1.Text, sbname,
                            TextBox2.Text.Trim, amountWords, mtt9, mtt8, mtt10,
                            mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column10").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column20").Value,
                            DataGridView1.Rows(r9).Cells("Column7").Value,
                            DataGridView1.Rows(r9).Cells("Column5").Value,
                            DataGridView1.Rows(r9).Cells("Column19").Value,
                            DataGridView1.Rows(r9).Cells("Column4").Value,
                            DataGridView1.Rows(r9).Cells("Column14").Value,
                            DataGridView1.Rows(r9).Cells("Column3").Value,
                            DataGridView1.Rows(r9).Cells("Column13").Value,
                            DataGridView1.Rows(r9).Cells("Column12").Value,
                            S00,
                            DataGridView1.Rows(r9).Cells("Column1").Value,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "")
                        End If
                    Next
                End If
            End If
            ' Runs after the caltevik rows are written, whatever use_kind is.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If

            ' Picks the report by layout type bas26 and the bas653 and bas32 flags. Label86
            ' showing "اضافي 1" (Arabic "extra 1") picks between report pairs.
            If bas26 = 2 Then
                If bas653 = "1" Then
                    lode_rep = "Report305.rdlc"
                Else
                    lode_rep = "Report73.rdlc"
                End If

            ElseIf bas26 = "1" Or bas26 = "6" Then
                If bas653 = "1" Then
                    If Label86.Text = "اضافي 1" Then
                        lode_rep = "Report238.rdlc"
                    Else
                        lode_rep = "Report296.rdlc"
                    End If

                Else

                    ' A bas32 value other than "0" or "1" assigns nothing here, so lode_rep keeps
                    ' whatever value it held before.
                    If bas32 = "0" Then
                        If Label86.Text = "اضافي 1" Then
                            lode_rep = "Report74.rdlc"
                        Else
                            lode_rep = "Report249.rdlc"
                        End If
                    ElseIf bas32 = "1" Then
                        lode_rep = "Report76.rdlc"

                    End If
                End If
            ElseIf bas26 = "4" Then
                lode_rep = "Report75.rdlc"
            Else
                ' Any other bas26 value falls back to the type-0 reports. It also sets the shared
                ' bas26 and bas32 to "0", and that change stays for later calls.
                If bas653 = "1" Then
                    bas26 = "0"
                    bas32 = "0"
                    lode_rep = "Report238.rdlc"
                Else
                    bas26 = "0"
                    bas32 = "0"
                    If Label86.Text = "اضافي 1" Then
                        lode_rep = "Report74.rdlc"
                    Else
                        lode_rep = "Report249.rdlc"
                    End If
                End If
            End If
            ' The title is Arabic for "point-of-sale invoice preview". Show is non-modal, so this
            ' method continues while the preview stays open.
            Dim fg10 As New Form76
            fg10.Text = "معاينة فاتورة نقطة بيع"
            fg10.Width = 350
            fg10.Show()
            ' lode_rep is cleared only after Show returns. Show raises the new form's Load before
            ' returning, so a value read there or in its constructor still sees the chosen report
            ' name.
            lode_rep = ""
        Catch ex As Exception
            ' Every failure in the sequence, from a missing current cell to a database error, ends
            ' here with a message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5338")

        End Try
    End Sub

End Class
