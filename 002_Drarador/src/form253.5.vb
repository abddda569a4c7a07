' Builds the data for a point-of-sale invoice and opens a preview window for it. The toolbar
' handler first logs the print action. It then calls routines keyed by tarkhname on the caltevik
' table and loads the current user's saved layout row from hamzatt. Next it writes one caltevik
' row per grid line, or merges a line into a matching row, picks an RDLC file name into the shared
' lode_rep, and shows Form76. Module-level state such as Print_b, PRLOG, dateh, lode_rep, cr11 and
' the bas flags is shared with code outside this handler, so the order of these steps matters.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports ZXing
Imports System.Math

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every grid line from index 0 to cr11 inclusive is read, not only the selected one, so cr11
    ''' must hold the last valid row index or the indexer throws.
    ''' </summary>
    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click

        ' Any exception ends the handler at that point and is only shown in a message box. Log
        ' rows and caltevik rows written before the failure stay in place.
        Try


            Dim vdate8 As String
            Dim vdate18 As String
            Dim n28, n27, n26 As Integer
            Dim vdate9, vdate10, vdate11, vdate12, vdate13, vdate15, vdate80 As Decimal
            Dim vdate100 As String
            Dim vdate127 As String
            Dim vdate128 As String
            Dim n11 As String
            Dim vdate4, vdate14, vdate28, vdate81 As String

            Print_b = 2

            n26 = "0"

            ' If the grid has no current cell or row, these lines throw and the Catch reports it,
            ' so nothing is logged or printed.
            n27 = DataGridView1.CurrentCell.ColumnIndex
            n26 = DataGridView1.CurrentRow.Index()
            n11 = n26.ToString

            ' Runs before any grid value is read, so the loops below see the grid as this call
            ' leaves it.
            Lap_datagridveiw1()

            PRLOG = 2
            ' Invoice date as year/month/day text with a four-digit year. It is passed unchanged
            ' into every caltevik row.
            vdate8 = Format(DateTimePicker1.Value, "yyyy/MM/dd")


            ' Runs the box's Leave handler directly, so its effects apply before the box's value
            ' is logged below.
            Call ToolStripTextBox1_Leave(sender, e)

            ' Writes the audit entry with the current date, both a 12-hour and a 24-hour time, the
            ' user, Arabic and English action labels, machine name and IP. Val turns an empty or
            ' non-numeric invoice box into 0. Because it comes before the print data is built, the
            ' print is logged even if a later step fails.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' Called with caltevik and tarkhname before any caltevik insert. Every row inserted
            ' below also carries tarkhname.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' The readable Arabic label for a point-of-sale invoice. It keys the three image
            ' loaders and the hamzatt lookup.
            vdate18 = "فاتورة نقطة بيع"

            Call R_print_photo(vdate18)
            Call R_print_photo1(vdate18)
            Call R_print_photoQR(vdate18)

            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", vdate18)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index: one match gives 0, none gives -1, two give 1. Later tests
            ' compare kk3 with "0", which VB converts to a number. So only exactly one saved
            ' layout row supplies the template fields; otherwise fixed text and blanks are used.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Only use_kind "0" writes caltevik rows. Any other value goes straight to report
            ' selection with no rows inserted here.
            If use_kind = "0" Then

                Dim vdate129, vdate60, vdate36, vdate38 As String
                Dim vdate33, vdate41, vdate42 As Decimal

                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                vdate10 = "0"
                vdate11 = "0"
                vdate13 = "0"

                ' Total of Column3 over all lines. Val gives 0 for blank or non-numeric cells, so
                ' values 2, 1.5 and blank add up to 3.5.
                For n26 = 0 To cr11

                    vdate13 = vdate13 + Val(DataGridView1.Rows(n26).Cells("Column3").Value)

                Next

                ' 12-hour time from DateTimePicker2, e.g. "03:45 PM". It is passed twice to
                ' Inse_d.
                vdate128 = DateTimePicker2.Value.ToString("hh:mm tt")

                ' An empty or "0" bas63 puts the fixed Arabic caption into vdate127. Any other
                ' value leaves it empty.
                If bas63 = "" Then

                    vdate127 = "برنامج النجم للمحاسبة"

                ElseIf bas63 = "0" Then

                    vdate127 = "برنامج النجم للمحاسبة"
                Else

                    vdate127 = ""

                End If


                ' When bas18 is "1", a discount caption and the numeric TextBox40 value go to the
                ' report. Otherwise the caption is empty and the amount is 0.
                If bas18 = "1" Then

                    vdate100 = "خصم الاقلام"
                    vdate12 = Val(TextBox40.Text)

                Else

                    vdate100 = ""
                    vdate12 = "0"

                End If

                ' Numeric sum of Label29 and TextBox17, e.g. 10 and 5.5 give 15.5. It is only
                ' passed to Inse_d.
                vdate9 = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)

                Dim vdate20 As String = TextBox17.Text.Trim

                ' Splits the amount at its first dot to write it in words. A one-digit fraction
                ' gets a zero appended so it reads as hundredths: "12.5" gives whole "12" and
                ' fraction "50". A two-digit fraction goes through Val, so "05" becomes "5".
                ' Longer fractions pass through unchanged. The result is words(12), the ComboBox3
                ' text, the Arabic "and", words(50) and bas511.
                If vdate20.Contains(".") Then
                    Dim vdate21 As Integer = vdate20.Length

                    For a As Integer = 0 To 10000000

                        ' Contains has already confirmed a dot exists, so the scan reaches it and
                        ' exits before the index can pass the end of the string.
                        If vdate20.Substring(a, 1) = "." Then
                            Dim C11 As String = vdate20.Substring(0, a)
                            Dim vdate23 As String = vdate20.Substring(a + 1, vdate21 - (a + 1))
                            If vdate23.Length = 2 Then
                                vdate23 = Val(vdate23)
                            ElseIf vdate23.Length = 1 Then
                                vdate23 = vdate23 & "0"
                            End If

                            Dim vdate24 As String = Get_String_A(Val(C11))
                            Dim vdate25 As String = Get_String_A(Val(vdate23))
                            vdate14 = vdate24 & " " & ComboBox3.Text & " و " & vdate25 & " " & bas511

                            Exit For
                        End If

                    Next

                Else

                    ' With no dot, only the whole amount in words and the ComboBox3 text are used.
                    ' The fractional part and bas511 are left out.
                    vdate14 = Get_String_A(Val(TextBox17.Text.Trim))
                    vdate14 = vdate14 & " " & ComboBox3.Text

                End If

                Call Inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, vdate128, vdate9, vdate128)

                ' Wraps the invoice box text in parentheses, e.g. "( 125 )". Only the branches
                ' that use the saved layout pass this form; the others pass the raw text.
                vdate129 = "( " & ToolStripTextBox1.Text & " )"

                ' n28 is not assigned in this method, so it keeps its default 0 and the tax rate
                ' is read from the first grid line. A rate of 15 produces the Arabic VAT caption
                ' followed by "15 ".
                vdate80 = Val(DataGridView1.Rows(n28).Cells("Column29").Value)
                vdate81 = "%ضريبة القيمة المضافة " & vdate80 & " "

                ' A hidden Column12 selects the merging path, which counts inserted rows. A
                ' visible one inserts every line with no lookup.
                If Column12.Visible = False Then

                    ' n27 now counts inserted caltevik rows. The column index stored in it earlier
                    ' is discarded.
                    n27 = "0"

                    For n26 = 0 To cr11

                        ' Line amount here is Column7 minus Column9. The other path subtracts
                        ' Column8 instead.
                        vdate15 = DataGridView1.Rows(n26).Cells("Column7").Value - DataGridView1.Rows(n26).Cells("Column9").Value
                        vdate60 = DataGridView1.Rows(n26).Cells("Column3").Value
                        vdate41 = DataGridView1.Rows(n26).Cells("Column7").Value
                        vdate38 = DataGridView1.Rows(n26).Cells("Column4").Value
                        vdate36 = DataGridView1.Rows(n26).Cells("Column2").Value
                        ' Looks for a row already written for the same Column2 value, Column4
                        ' value, Column7 price and user. A match makes this line merge into that
                        ' row instead of adding a new one.
                        strSQL2 = "select * from caltevik where tba49 = @tba49 and tba44= @tba44 and tba39 = @tba39 and tba40=@tba40 "
                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba49", vdate36 & "")
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba44", vdate38 & "")
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba39", CStr(vdate41))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba40", user_name & "")
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1

                        If kk2 >= 0 Then
                            data_row2 = data_set2.Tables(0).Rows(kk2)

                            ' Merges quantities. With an existing tba46 of 3, this line's Column3
                            ' of 2 and a price of 4, vdate33 is 5 and vdate42 is 20. The
                            ' ToString(countn) round-trip then rounds 20 to the precision of the
                            ' countn format.
                            vdate33 = CDbl(data_row2.Item("tba46")) + CDbl(DataGridView1.Rows(n26).Cells("Column3").Value)
                            vdate60 = vdate33
                            vdate42 = vdate41 * vdate33
                            vdate42 = CDbl(vdate42.ToString(countn))


                            ' The merged values are passed on, and n27 is not increased, so merged
                            ' lines do not count toward the total written to tba18.
                            Call Update_20("caltevik", vdate36, vdate33, vdate60, vdate42)

                        ElseIf kk2 < 0 Then
                            'حفظ القيم في متغيرات 

                            If bas136 = "2" Then
                                ' Here the name comes from Column15 only when bas136 is "2". The
                                ' other path uses Column2 only when bas136 is "0", so other values
                                ' pick different columns in the two paths.
                                vdate4 = DataGridView1.Rows(n26).Cells("Column15").Value
                            Else
                                vdate4 = DataGridView1.Rows(n26).Cells("Column2").Value
                            End If

                            Dim vdate26 As String = System.Environment.NewLine

                            ' The multi-line code/name/price/discount text is built only when
                            ' bas26 is 2. Otherwise vdate28 keeps its value from an earlier line,
                            ' or Nothing on the first.
                            If bas26 = 2 Then
                                vdate28 = "الرمز : " & DataGridView1.Rows(n26).Cells("Column1").Value & vdate26 & " " & "الاسم : " & vdate4 & vdate26 & " " & "السعر : " & DataGridView1.Rows(n26).Cells("Column7").Value & vdate26 & " " & "الخصم : " & DataGridView1.Rows(n26).Cells("Column8").Value & vdate26 & " " & "الافرادي : " & DataGridView1.Rows(n26).Cells("Column9").Value
                            End If

                            If kk3 = "0" Then

                                data_row = data_set3.Tables(0).Rows(kk3)

                                ' The first 32 fields come from the saved layout row. Form fields,
                                ' grid cells and padding blanks follow in the fixed order
                                ' Insert_record_caltevik expects.
                                Call Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), TextBox39.Text.Trim, Label96.Text, Label26.Text, vdate28, DataGridView1.Rows(n26).Cells("Column49").Value, DataGridView1.Rows(n26).Cells("Column44").Value, bas730, tarkhname, TextBox31.Text.Trim, TextBox19.Text.Trim, vdate81, TextBox30.Text.Trim, TextBox37.Text.Trim, TextBox38.Text.Trim, TextBox39.Text.Trim, TextBox35.Text.Trim, TextBox36.Text.Trim, TextBox34.Text.Trim, TextBox33.Text.Trim, Label86.Text, Label87.Text, Label89.Text, Label88.Text, ToolStripComboBox2.Text, Label25.Text, TextBox3.Text.Trim, vdate60, CDbl(vdate15.ToString(countn)), bas60, bas59, vdate100, vdate127, vdate12, vdate13, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, vdate8, ComboBox1.Text, TextBox3.Text.Trim, vdate129, sbname, TextBox2.Text.Trim, vdate14, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column20").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column5").Value, DataGridView1.Rows(n26).Cells("Column19").Value, DataGridView1.Rows(n26).Cells("Column4").Value, DataGridView1.Rows(n26).Cells("Column14").Value, DataGridView1.Rows(n26).Cells("Column3").Value, DataGridView1.Rows(n26).Cells("Column13").Value, DataGridView1.Rows(n26).Cells("Column12").Value, vdate4, DataGridView1.Rows(n26).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                                n27 = n27 + 1

                            Else

                                ' With no single saved layout row, the first field is the fixed
                                ' invoice label and the next 31 template fields are blank.
                                Call Insert_record_caltevik("caltevik", "فاتورة نقطة بيع", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox39.Text.Trim, Label96.Text, Label26.Text, vdate28, DataGridView1.Rows(n26).Cells("Column49").Value, DataGridView1.Rows(n26).Cells("Column44").Value, bas730, tarkhname, TextBox31.Text.Trim, TextBox19.Text.Trim, vdate81, TextBox30.Text.Trim, TextBox37.Text.Trim, TextBox38.Text.Trim, TextBox39.Text.Trim, TextBox35.Text.Trim, TextBox36.Text.Trim, TextBox34.Text.Trim, TextBox33.Text.Trim, Label86.Text, Label87.Text, Label89.Text, Label88.Text, ToolStripComboBox2.Text, Label25.Text, TextBox3.Text.Trim, vdate60, CDbl(vdate15.ToString(countn)), bas60, bas59, vdate100, vdate127, vdate12, vdate13, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, vdate8, ComboBox1.Text, TextBox3.Text.Trim, ToolStripTextBox1.Text, sbname, TextBox2.Text.Trim, vdate14, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column20").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column5").Value, DataGridView1.Rows(n26).Cells("Column19").Value, DataGridView1.Rows(n26).Cells("Column4").Value, DataGridView1.Rows(n26).Cells("Column14").Value, DataGridView1.Rows(n26).Cells("Column3").Value, DataGridView1.Rows(n26).Cells("Column13").Value, DataGridView1.Rows(n26).Cells("Column12").Value, vdate4, DataGridView1.Rows(n26).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                                n27 = n27 + 1

                            End If

                        End If

                    Next
                    ' Writes the count of newly inserted rows, e.g. 5 lines with 2 merged give 3.
                    Call Update_record8("caltevik", "tba18", n27)
                Else

                    For n26 = "0" To cr11

                        vdate15 = DataGridView1.Rows(n26).Cells("Column7").Value - DataGridView1.Rows(n26).Cells("Column8").Value
                        ' Joins the Column4 text and the Column3 value with a space, e.g. "A" and
                        ' "2" give "A 2".
                        vdate60 = DataGridView1.Rows(n26).Cells("Column4").Value & " " & DataGridView1.Rows(n26).Cells("Column3").Value

                        If bas136 = "0" Then
                            vdate4 = DataGridView1.Rows(n26).Cells("Column2").Value
                        Else
                            vdate4 = DataGridView1.Rows(n26).Cells("Column15").Value
                        End If

                        If kk3 = "0" Then

                            data_row = data_set3.Tables(0).Rows(kk3)

                            ' Layout columns hamza1 to hamza50 are copied, except that tarkhname
                            ' takes the place of hamza40.
                            Call Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), "", "", "", "", "", "", "", TextBox3.Text.Trim, vdate60, CDbl(vdate15.ToString(countn)), bas60, bas59, vdate100, vdate127, vdate12, vdate13, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, vdate8, ComboBox1.Text, TextBox3.Text.Trim, vdate129, sbname, TextBox2.Text.Trim, vdate14, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column20").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column5").Value, DataGridView1.Rows(n26).Cells("Column19").Value, DataGridView1.Rows(n26).Cells("Column4").Value, DataGridView1.Rows(n26).Cells("Column14").Value, DataGridView1.Rows(n26).Cells("Column3").Value, DataGridView1.Rows(n26).Cells("Column13").Value, DataGridView1.Rows(n26).Cells("Column12").Value, vdate4, DataGridView1.Rows(n26).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        Else

                            Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox3.Text.Trim, vdate60, CDbl(vdate15.ToString(countn)), bas60, bas59, vdate100, vdate127, vdate12, vdate13, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, vdate8, ComboBox1.Text, TextBox3.Text.Trim, ToolStripTextBox1.Text, sbname, TextBox2.Text.Trim, vdate14, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column10").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column20").Value, DataGridView1.Rows(n26).Cells("Column7").Value, DataGridView1.Rows(n26).Cells("Column5").Value, DataGridView1.Rows(n26).Cells("Column19").Value, DataGridView1.Rows(n26).Cells("Column4").Value, DataGridView1.Rows(n26).Cells("Column14").Value, DataGridView1.Rows(n26).Cells("Column3").Value, DataGridView1.Rows(n26).Cells("Column13").Value, DataGridView1.Rows(n26).Cells("Column12").Value, vdate4, DataGridView1.Rows(n26).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        End If


                    Next

                End If

            End If

            ' bas26 is compared with both numbers and strings, and VB converts either way. 2
            ' chooses by bas653 alone. 1 or 6 chooses by bas653, then by Label86's Arabic "extra
            ' 1" caption, or by bas32. 4 always gives Report75.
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

                    If bas32 = "0" Then

                        If Label86.Text = "اضافي 1" Then
                            lode_rep = "Report74.rdlc"
                        Else
                            lode_rep = "Report249.rdlc"

                        End If

                    ElseIf bas32 = "1" Then

                        ' A bas32 other than "0" or "1" sets no file name here, so lode_rep keeps
                        ' whatever value it already held.
                        lode_rep = "Report76.rdlc"

                    End If

                End If

            ElseIf bas26 = 4 Then


                lode_rep = "Report75.rdlc"

            ElseIf bas653 = "1" Then

                ' Resetting bas26 and bas32 changes shared flags, so later prints also start from
                ' "0".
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


            ' Width 350 sets a narrow preview window.
            Dim vdate34 As New Form76
            vdate34.Text = "معاينة فاتورة نقطة بيع"
            vdate34.Width = 350
            vdate34.Show()
            ' lode_rep holds the chosen file name only until Show returns. It is then cleared for
            ' the next caller.
            lode_rep = ""


        Catch ex As Exception
            ' The message box shows the exception's own message with a fixed title.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5338")

        End Try

    End Sub


End Class
