' Handles the print button of the sales invoice form. It logs the print action, rebuilds the
' current user's staging rows in the caltevik table from DataGridView1, then picks a report
' definition and opens a preview form. Control runs in a fixed order: log and clear, load images
' and the hamzatt header template, compute totals, discount and the amount in words, write staging
' rows, then choose lode_rep. Shared settings such as bas26, bas32, bas653 and bas136 decide both
' which name column is used and which report file is shown. The report name reaches the preview
' only through the shared lode_rep field.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports ZXing
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        Try
            Dim b, r, t, p8, Name1, ocs As String
            Dim Discou As Decimal
            Dim ro, n, nnmm As Integer
            Dim f, g, h, TotAl, POSInvoice As Decimal
            ' Print_b and PRLOG are shared fields set to 2 on this path and not read again in this
            ' method, so their effect lies with whatever code reads them later.
            Print_b = 2
            nnmm = 0
            Dim col = DataGridView1.CurrentCell.ColumnIndex
            Dim ro20 = DataGridView1.CurrentRow.Index
            Dim ro15 As String = ro20.ToString
            ' n receives the current row index through a string round trip, but the total loop
            ' below reuses n as its counter, so this value does not survive.
            n = CInt(ro15)
            Call Lap_datagridveiw1()
            PRLOG = 2
            Dim DateB As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The invoice-number box's Leave handler is invoked directly, as if focus had left it,
            ' before the number in it is logged.
            ToolStripTextBox1_Leave(sender, e)
            ' The print action is logged before any staging work, so the entry exists even if a
            ' later step throws. The time goes in both as 12-hour "hh:mm tt" and 24-hour "HH:mm"
            ' text, and Val turns a non-numeric invoice box into 0.
            Call Module1.Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' Clears caltevik rows keyed by tarkhname before they are rebuilt. The merge lookup
            ' further down adds onto any matching row it finds, so leftover rows would inflate
            ' quantities.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)


            ' c008 is the invoice-type key used to load the images and to select the header
            ' template in hamzatt. It also fills the first column of staging rows when no single
            ' template row exists.
            Dim c008 As String = "فاتورة نقطة بيع"
            Call R_print_photo(c008)
            Call R_print_photo1(c008)
            Call R_print_photoQR(c008)
            ' Loads header template rows for this invoice type and the current user. kk3 is the
            ' last row index, so it is -1 when none exist and 0 when exactly one exists.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", c008)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New System.Data.DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Staging rows are built only when use_kind is 0. For other values the method goes
            ' straight to report selection, with caltevik left as the delete above made it.
            If use_kind = 0 Then
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                f = 0
                h = 0
                TotAl = 0
                ' TotAl sums Column3 over rows 0 through cr11, and that same grand total is
                ' written into every staging row.
                For n = 0 To cr11
                    TotAl = TotAl + Val(DataGridView1.Rows(n).Cells("Column3").Value)
                Next

                Dim dnow3h As String = DateTimePicker2.Value.ToString("hh:mm tt")

                Dim Discount_Name_Show As String
                Dim bas63name As String
                ' An empty bas63 or "0" puts the program-name text into bas63name; any other value
                ' leaves it blank.
                If bas63 = "" Then
                    bas63name = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    bas63name = "برنامج ليبرا للمحاسبة"
                Else
                    bas63name = ""
                End If
                ' Only when bas18 is 1 do the TextBox40 discount and its caption reach the report;
                ' otherwise they become 0 and an empty caption.
                If bas18 = 1 Then
                    Discount_Name_Show = "خصم الاقلام"
                    Discou = Val(TextBox40.Text)
                Else
                    Discount_Name_Show = ""
                    Discou = 0
                End If

                ' POSInvoice adds Label29 and TextBox17 as numbers, e.g. 100 and 15.5 give 115.5;
                ' it is passed only to Inse_d.
                POSInvoice = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                ' Builds ocs, the TextBox17 amount in words, by splitting at the decimal point
                ' into a whole part followed by ComboBox3.Text and a fractional part followed by
                ' bas511.
                Dim Fracs As String = TextBox17.Text.Trim
                If Fracs.Contains(".") = True Then
                    Dim storn, fk1, fk11, fk12 As String
                    Dim l As Integer = Fracs.Length
                    Dim bk As Integer
                    ' The large upper bound only keeps the loop open. Contains(".") above
                    ' guarantees a dot, so Exit For is reached at the first dot before Substring
                    ' can run past the end.
                    For bk = 0 To 10000000
                        If Fracs.Substring(bk, 1) = "." Then
                            fk12 = Fracs.Substring(0, bk)
                            storn = Fracs.Substring(bk + 1, l - (bk + 1))
                            ' Normalises the fraction to hundredths: "5" becomes "50", and "05"
                            ' becomes "5" through Val. So 12.5 reads as 12 and 50, and 12.05 as 12
                            ' and 5. Fractions longer than two digits pass through unchanged.
                            If storn.Length = 2 Then
                                storn = Val(storn)
                            ElseIf storn.Length = 1 Then
                                storn = storn & "0"
                            End If
                            fk1 = Get_String_A(Val(fk12))
                            fk11 = Get_String_A(Val(storn))
                            ocs = fk1 & " " & ComboBox3.Text & " و " & fk11 & " " & bas511
                            Exit For
                        End If
                    Next
                Else
                    ' Without a dot, the whole text is converted and only ComboBox3.Text is
                    ' appended, with no fractional part.
                    ocs = Get_String_A(Val(TextBox17.Text.Trim))
                    ocs = ocs & " " & ComboBox3.Text
                End If

                ' Inse_d receives the same DateTimePicker2 time text, in 12-hour form, in two
                ' positions.
                Call Inse_d(ToolStripLabel3.Text.Trim(), ToolStripComboBox3.Text, dateh, dnow3h, POSInvoice, dnow3h)


                ' rq11 wraps the invoice number in parentheses, e.g. 45 gives "( 45 )". Only the
                ' template branches use it; the blank branches pass the raw number.
                Dim rq11 As String = "( " & ToolStripTextBox1.Text & " )"
                ' ro has not been assigned yet and is 0, so the VAT rate in t comes from the first
                ' grid row and is used for every row.
                Dim vta As Decimal = Val(DataGridView1.Rows(ro).Cells("Column29").Value)
                t = "%ضريبة القيمة المضافة " & vta & " "
                ' With Column12 hidden, grid rows sharing item name (Column2), Column4 value, unit
                ' price and user are merged into one staging row. With it shown, every row is
                ' inserted separately.
                If Column12.Visible = False Then
                    nnmm = 0
                    For ro = 0 To cr11
                        ' In this branch g is Column7 minus Column9, whereas the other branch uses
                        ' Column8. It is rounded through the countn format before being stored.
                        g = DataGridView1.Rows(ro).Cells("Column7").Value - DataGridView1.Rows(ro).Cells("Column9").Value
                        b = DataGridView1.Rows(ro).Cells("Column3").Value
                        Dim y As Decimal = DataGridView1.Rows(ro).Cells("Column7").Value
                        Dim r4 As String = DataGridView1.Rows(ro).Cells("Column4").Value
                        Dim r7 As String = DataGridView1.Rows(ro).Cells("Column2").Value
                        ' Looks for a staging row already written by this user for the same item,
                        ' Column4 value and price, such as one inserted for an earlier grid row in
                        ' this loop.
                        strSQL2 = "select * from caltevik where tba49 = @tba49 and tba44= @tba44 and tba39 = @tba39 and tba40=@tba40 "
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba49", r7)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba44", r4)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba39", CStr(y))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba40", user_name)
                        data_set2 = New System.Data.DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        ' On a match, the last matching row's tba46 quantity is increased by this
                        ' row's Column3 (e.g. 2 + 3 = 5). The line total becomes price × 5,
                        ' rounded through countn, and Update_20 rewrites that row instead of
                        ' inserting a new one.
                        If kk2 >= 0 Then
                            Dim granT As Decimal
                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            granT = CDbl(data_row2("tba46")) + CDbl(DataGridView1.Rows(ro).Cells("Column3").Value)
                            b = granT
                            Dim totalml As Decimal = y * granT
                            totalml = CDbl(totalml.ToString(countn))
                            Update_20("caltevik", r7, granT, b, totalml)
                        ElseIf kk2 < 0 Then
                            ' bas136 "2" selects Column15 as the printed name, and any other value
                            ' selects Column2. The Column12-visible branch tests "0" instead, so
                            ' the two branches fall back to different columns.
                            If bas136 = "2" Then
                                Name1 = DataGridView1.Rows(ro).Cells("Column15").Value
                            Else
                                Name1 = DataGridView1.Rows(ro).Cells("Column2").Value
                            End If

                            r = System.Environment.NewLine
                            ' p8 is set only when bas26 is 2, as a multi-line block built from
                            ' Column1, Name1, Column7, Column8 and Column9. Otherwise it keeps its
                            ' value from an earlier row or stays Nothing.
                            If bas26 = 2 Then
                                p8 = "الرمز" & " : " & DataGridView1.Rows(ro).Cells("Column1").Value & r & " " & "الاسم" & " : " & Name1 & r & " " & "السعر" & " : " & DataGridView1.Rows(ro).Cells("Column7").Value & r & " " & "الخصم" & " : " & DataGridView1.Rows(ro).Cells("Column8").Value & r & " " & "الافرادي" & " : " & DataGridView1.Rows(ro).Cells("Column9").Value
                            End If
                            ' Exactly one template row (kk3 = 0) copies hamza1 through hamza32
                            ' into the leading fields. With none or several rows, the c008 text
                            ' and blanks are used instead.
                            If kk3 = 0 Then
                                data_row = data_set3.Tables(0).Rows(kk3)
                                Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), TextBox39.Text.Trim, Label96.Text, Label26.Text, p8, DataGridView1.Rows(ro).Cells("Column49").Value, DataGridView1.Rows(ro).Cells("Column44").Value, bas730, tarkhname, TextBox31.Text.Trim, TextBox19.Text.Trim, t, TextBox30.Text.Trim, TextBox37.Text.Trim, TextBox38.Text.Trim, TextBox39.Text.Trim, TextBox35.Text.Trim, TextBox36.Text.Trim, TextBox34.Text.Trim, TextBox33.Text.Trim, Label86.Text, Label87.Text, Label89.Text, Label88.Text, ToolStripComboBox2.Text, 0, TextBox3.Text.Trim, b, CStr(CDbl(g.ToString(countn))), bas60, bas59, Discount_Name_Show, bas63name, Discou, TotAl, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, DateB, ComboBox1.Text, TextBox3.Text.Trim, rq11, sbname, TextBox2.Text.Trim, ocs, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column20").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column5").Value, DataGridView1.Rows(ro).Cells("Column19").Value, DataGridView1.Rows(ro).Cells("Column4").Value, DataGridView1.Rows(ro).Cells("Column14").Value, DataGridView1.Rows(ro).Cells("Column3").Value, DataGridView1.Rows(ro).Cells("Column13").Value, DataGridView1.Rows(ro).Cells("Column12").Value, Name1, DataGridView1.Rows(ro).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                                ' nnmm counts inserted rows only; merged rows do not add to it.
                                nnmm += 1
                            Else
                                Call Insert_record_caltevik("caltevik", "فاتورة نقطة بيع", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox39.Text.Trim, Label96.Text, Label26.Text, p8, DataGridView1.Rows(ro).Cells("Column49").Value, DataGridView1.Rows(ro).Cells("Column44").Value, bas730, tarkhname, TextBox31.Text.Trim, TextBox19.Text.Trim, t, TextBox30.Text.Trim, TextBox37.Text.Trim, TextBox38.Text.Trim, TextBox39.Text.Trim, TextBox35.Text.Trim, TextBox36.Text.Trim, TextBox34.Text.Trim, TextBox33.Text.Trim, Label86.Text, Label87.Text, Label89.Text, Label88.Text, ToolStripComboBox2.Text, 0, TextBox3.Text.Trim, b, CStr(CDbl(g.ToString(countn))), bas60, bas59, Discount_Name_Show, bas63name, Discou, TotAl, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, DateB, ComboBox1.Text, TextBox3.Text.Trim, ToolStripTextBox1.Text, sbname, TextBox2.Text.Trim, ocs, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column20").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column5").Value, DataGridView1.Rows(ro).Cells("Column19").Value, DataGridView1.Rows(ro).Cells("Column4").Value, DataGridView1.Rows(ro).Cells("Column14").Value, DataGridView1.Rows(ro).Cells("Column3").Value, DataGridView1.Rows(ro).Cells("Column13").Value, DataGridView1.Rows(ro).Cells("Column12").Value, Name1, DataGridView1.Rows(ro).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                                nnmm += 1
                            End If

                        End If

                    Next
                    ' After the loop, tba18 receives the number of staging rows actually inserted.
                    Call Update_record8("caltevik", "tba18", nnmm)
                Else
                    For ro = 0 To cr11
                        ' Here b joins Column4 and Column3 as text, e.g. "X" and 3 give "X 3". No
                        ' lookup is done, so repeated items stay as separate rows.
                        g = DataGridView1.Rows(ro).Cells("Column7").Value - DataGridView1.Rows(ro).Cells("Column8").Value
                        b = DataGridView1.Rows(ro).Cells("Column4").Value & " " & DataGridView1.Rows(ro).Cells("Column3").Value
                        If bas136 = "0" Then
                            Name1 = DataGridView1.Rows(ro).Cells("Column2").Value
                        Else
                            Name1 = DataGridView1.Rows(ro).Cells("Column15").Value
                        End If
                        If kk3 = 0 Then
                            data_row = data_set3.Tables(0).Rows(kk3)
                            ' Copies hamza1 through hamza50 from the template but puts tarkhname
                            ' in place of hamza40, matching the hamza40 key that delet_caltevik_n
                            ' was given.
                            Call Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), "", "", "", "", "", "", "", TextBox3.Text.Trim, b, CStr(CDbl(g.ToString(countn))), bas60, bas59, Discount_Name_Show, bas63name, Discou, TotAl, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, DateB, ComboBox1.Text, TextBox3.Text.Trim, rq11, sbname, TextBox2.Text.Trim, ocs, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column20").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column5").Value, DataGridView1.Rows(ro).Cells("Column19").Value, DataGridView1.Rows(ro).Cells("Column4").Value, DataGridView1.Rows(ro).Cells("Column14").Value, DataGridView1.Rows(ro).Cells("Column3").Value, DataGridView1.Rows(ro).Cells("Column13").Value, DataGridView1.Rows(ro).Cells("Column12").Value, Name1, DataGridView1.Rows(ro).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Else
                            ' Without a single template row, only tarkhname (in the same position)
                            ' and the per-line fields are filled; the leading fields are blank.
                            Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox3.Text.Trim, b, CStr(CDbl(g.ToString(countn))), bas60, bas59, Discount_Name_Show, bas63name, Discou, TotAl, Label22.Text, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, DateB, ComboBox1.Text, TextBox3.Text.Trim, ToolStripTextBox1.Text, sbname, TextBox2.Text.Trim, ocs, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column10").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column20").Value, DataGridView1.Rows(ro).Cells("Column7").Value, DataGridView1.Rows(ro).Cells("Column5").Value, DataGridView1.Rows(ro).Cells("Column19").Value, DataGridView1.Rows(ro).Cells("Column4").Value, DataGridView1.Rows(ro).Cells("Column14").Value, DataGridView1.Rows(ro).Cells("Column3").Value, DataGridView1.Rows(ro).Cells("Column13").Value, DataGridView1.Rows(ro).Cells("Column12").Value, Name1, DataGridView1.Rows(ro).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    Next
                End If
            End If

            ' bas764 "0" calls qr02 and any other value calls qr01. This runs even when use_kind
            ' skipped the staging rows.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If
            ' Chooses the report file from bas26, bas653, bas32 and the Label86 caption. For
            ' example, bas26 = 1, bas653 = "0", bas32 = 0 and a Label86 caption other than the one
            ' compared here give Report249.rdlc.
            If bas26 = 2 Then

                If bas653 = "1" Then
                    lode_rep = "Report305.rdlc"
                Else
                    lode_rep = "Report73.rdlc"
                End If
            ElseIf bas26 = 1 Or bas26 = 6 Then
                If bas653 = "1" Then
                    If Label86.Text = "اضافي 1" Then
                        lode_rep = "Report238.rdlc"
                    Else
                        lode_rep = "Report296.rdlc"
                    End If
                ElseIf bas32 = 0 Then

                    If Label86.Text = "اضافي 1" Then
                        lode_rep = "Report74.rdlc"
                    Else
                        lode_rep = "Report249.rdlc"
                    End If
                ElseIf bas32 = 1 Then
                    lode_rep = "Report76.rdlc"
                End If
            ElseIf bas26 = 4 Then
                lode_rep = "Report75.rdlc"
            Else

                ' Any other bas26 falls back to Report238, or Report74/Report249 by caption. It
                ' also resets the shared bas26 and bas32 to 0, so later code reading them sees 0.
                If bas653 = "1" Then
                    bas26 = 0
                    bas32 = 0
                    lode_rep = "Report238.rdlc"
                Else
                    bas26 = 0
                    bas32 = 0
                    If Label86.Text = "اضافي 1" Then
                        lode_rep = "Report74.rdlc"
                    Else
                        lode_rep = "Report249.rdlc"
                    End If
                End If

            End If

            ' Form76 is shown non-modally with the preview title. lode_rep is cleared only after
            ' Show returns, so the chosen file name is in place while the form loads, and the next
            ' print starts from empty.
            Dim osd As New Form76 : osd.Text = "معاينة فاتورة نقطة بيع" : osd.Width = 350 : osd.Show()
            lode_rep = ""
        Catch ex As Exception
            ' Any failure ends here with a message box, including a null CurrentCell when nothing
            ' is selected or a non-numeric cell in the arithmetic. Database writes already made
            ' stay in place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5338")
        End Try
    End Sub
End Class
