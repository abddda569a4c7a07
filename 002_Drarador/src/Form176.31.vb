' Handles a point-of-sale sales-return invoice form: printing it, saving it, the account balance
' shown with it and its tax QR code. The print handler copies the grid lines into the caltevik
' print table, builds a QR image through qr02 (tag-length-value, encoded by convertTohex, StrToHex
' and HexToBase64) or qr01 (readable text), picks an .rdlc report name into lode_rep and opens the
' Form76 preview. Sa writes a new return under a fresh bill3 number and one history orderz shared
' by its lines, stock movements, postings and daily journal rows. The methods share module fields
' such as cr11, orderz, kk3, data_set3 and decValue, so each refills them before reading.
Imports System.Data.SqlClient
Imports ZXing
Imports ZXing.QrCode.Internal

Partial Public Class Form176
    Inherits Form

    ''' <summary>
    ''' Prints the current return. It calls delet_caltevik_n for earlier caltevik rows, rebuilds the
    ''' rows from the grid when use_kind is "0", renders the QR image and resolves a report into
    ''' lode_rep, or prints PrintDocument1 directly for bas431 6. It then shows the Form76 preview
    ''' modally. Any exception in these steps is caught and shown in a message box, so rows written
    ''' to caltevik before the failure stay there.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            ' Print_b is a shared field; this handler sets it to 2 before any other step runs.
            Print_b = 2
            Dim h As String
            Dim g As Integer
            Dim r As Integer
            Dim ih As Integer = 0

            ' Reading CurrentCell and CurrentRow throws when the grid has no current cell, which
            ' sends the handler straight to the catch before anything is printed or written.
            g = DataGridView1.CurrentCell.ColumnIndex
            Dim ic As Integer = DataGridView1.CurrentRow.Index
            r = ic.ToString

            ' Lap_datagridveiw1 runs before the loops over rows 0 to cr11 below, as Sa does before
            ' its own line loop.
            Lap_datagridveiw1()


            ' h is the invoice date from DateTimePicker1 in yyyy/MM/dd form and is passed into
            ' every caltevik row; the printed time comes from DateTimePicker2 (gg3).
            h = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' delet_caltevik_n is called with the caltevik table, the hamza40 column and tarkhname
            ' before any row is inserted; the inserts below put tarkhname in that same 40th header
            ' position.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim h2 As String
            h2 = "فاتورة نقطة بيع"


            ' h2 is the fixed header title; R_print_photo and R_print_photoQR receive it before
            ' the hamzatt lookup below, which filters on the same title.
            R_print_photo(h2)
            R_print_photoQR(h2)
            ' Fetches the hamzatt header row for this title and the logged-in user_name; the & ""
            ' turns Nothing into an empty string. kk3 is the last row index, -1 when none match.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", h2)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Lines are rebuilt only when use_kind is "0"; for other values the flow goes straight
            ' to the QR and report steps after the delet_caltevik_n call.
            If use_kind = "0" Then


                ' dateh takes its date from DateTimePicker2, while h above took it from
                ' DateTimePicker1; Inse_d receives dateh.
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                Dim f1, f2, f3, f4, f5, f6, f7, f8 As Decimal
                f3 = "0"
                f1 = "0"
                f2 = "0"
                f4 = "0"
                Dim f As Integer
                ' First pass over the whole grid: f1 sums Column10 and f4 sums Column3, each
                ' through Val, so an empty or non-numeric cell adds 0. Both totals go into every
                ' inserted line. Example: Column3 values 2 and 3 give f4 = 5.
                For f = "0" To cr11
                    f1 = f1 + Val(DataGridView1.Rows(f).Cells("Column10").Value())
                    f4 = f4 + Val(DataGridView1.Rows(f).Cells("Column3").Value())
                Next
                Dim gg, gg1 As Decimal
                Dim gg3 As String
                Dim mtt33 As String
                Dim D_1 As String

                ' gg3 is the 12-hour time with its AM/PM designator, e.g. 02:05 PM, passed to
                ' Inse_d and into each line.
                gg3 = DateTimePicker2.Value.ToString("hh:mm tt")


                ' D_1 carries the footer text only when bas63 is empty or "0"; any other bas63
                ' value prints an empty footer.
                If bas63 = "" Then
                    D_1 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    D_1 = "برنامج ليبرا للمحاسبة"
                Else
                    D_1 = ""
                End If
                ' With bas18 = "1" the line-discount caption and the TextBox40 amount (through
                ' Val) are printed; otherwise the caption is blank and the amount 0.
                If bas18 = "1" Then
                    mtt33 = "خصم الاسطر"
                    gg1 = +(Val(TextBox40.Text.Trim()))
                Else
                    mtt33 = ""
                    gg1 = 0
                End If
                ' gg is Label29, the balance Prev writes, plus TextBox17, each through Val.
                ' Example: a balance of 120 and TextBox17 30 give 150, which Inse_d receives.
                gg = Val(Label29.Text.Trim()) + Val(TextBox17.Text.Trim())
                Dim mtt As String
                ' mtt is Get_String_A of the TextBox17 amount followed by a space and the
                ' ComboBox3 currency text.
                mtt = Get_String_A(TextBox17.Text)
                mtt = mtt & " " & ComboBox3.Text
                Inse_d(ToolStripLabel3.Text.Trim(), ToolStripComboBox3.Text, dateh, gg3, gg)
                Dim hh6, hh7, hh8 As String
                Dim s77 As String
                Dim qq6, qq7, qq8, qq9 As Decimal
                ' fgu wraps the invoice number in parentheses, e.g. 15 becomes "( 15 )"; only the
                ' inserts that copy a hamzatt header use it, while the blank-header inserts pass
                ' the bare number.
                Dim fgu = "( " & ToolStripTextBox1.Text & " )"
                ' When Column12 is hidden, grid lines with the same Column2, unit and price are
                ' merged into one caltevik row; when it is shown, every grid row gets its own row
                ' in the Else branch.
                If Column12.Visible = False Then
                    ih = "0"
                    For f = "0" To cr11
                        ' qq7 here is Column7 minus Column9; it is rounded with countn and passed
                        ' as a line amount. The non-merging branch subtracts Column8 instead.
                        qq7 = DataGridView1.Rows(f).Cells("Column7").Value() - DataGridView1.Rows(f).Cells("Column9").Value()
                        hh6 = DataGridView1.Rows(f).Cells("Column4").Value() & " " & DataGridView1.Rows(f).Cells("Column3").Value
                        qq8 = DataGridView1.Rows(f).Cells("Column7").Value()
                        hh8 = DataGridView1.Rows(f).Cells("Column4").Value
                        hh7 = DataGridView1.Rows(f).Cells("Column2").Value
                        ' Looks for a caltevik row already holding this item (tba49 = Column2),
                        ' unit (tba44 = Column4) and price (tba39 = Column7 as text). A match
                        ' means an earlier grid row of this print was already inserted. If(...)
                        ' turns a Nothing cell into "" so AddWithValue gets a value.
                        strSQL2 = "select * from caltevik where tba49 = @tba49 and tba44= @tba44 and tba39 = @tba39"
                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba49", If(hh7, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba44", If(hh8, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba39", CStr(qq8))
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1

                        If kk2 >= 0 Then

                            ' With several matches only the last one, at index kk2, is updated.
                            data_row2 = data_set2.Tables(0).Rows(kk2)

                            ' The grid quantity is added to the stored tba46, the
                            ' unit-and-quantity text is rebuilt, and qq9 is the price times the
                            ' merged quantity, rounded with countn. Example: tba46 2, Column3 3
                            ' and price 5 give qq6 5, hh6 "<unit> 5" and qq9 25.
                            qq6 = CDbl(data_row2("tba46")) + CDbl(DataGridView1.Rows(f).Cells("Column3").Value)
                            hh6 = DataGridView1.Rows(f).Cells("Column4").Value & " " & qq6
                            qq9 = qq8 * qq6
                            qq9 = CDbl(qq9.ToString(countn))


                            ' Update_20 writes the merged quantity, text and amount for item hh7;
                            ' no row is inserted and ih is not counted for a merge.
                            Update_20("caltevik", hh7, qq6, hh6, qq9)

                        ElseIf kk2 < 0 Then

                            ' s77 is the line name: Column2 when bas136 is "0", Column15 for any
                            ' other value.
                            If bas136 = "0" Then
                                s77 = DataGridView1.Rows(f).Cells("Column2").Value
                            Else
                                s77 = DataGridView1.Rows(f).Cells("Column15").Value
                            End If

                            ' The hamzatt header is copied only when exactly one row matched (kk3
                            ' = 0). With none or several, the header positions are passed as empty
                            ' strings and tarkhname stays in its place.
                            If kk3 = "0" Then
                                data_row = data_set3.Tables(0).Rows(kk3)

                                ' This insert puts Label25 where hamza49 would go and adds the
                                ' sales-invoice reference caption with TextBox4. The non-merging
                                ' branch below keeps hamza49 and leaves both empty.
                                Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), Label25.Text, data_row("hamza50"), "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), fgu, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value(), "رقم فاتورة المبيعات", TextBox4.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                                ' ih counts inserted rows; merged lines are not included.
                                ih = ih + 1
                            Else
                                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", Label25.Text, "", "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), ToolStripTextBox1.Text, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value(), "رقم فاتورة المبيعات", TextBox4.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                                ih = ih + 1
                            End If

                        End If
                    Next
                    ' After the loop, tba18 receives ih, the number of distinct lines written in
                    ' this pass. Example: four grid rows where one repeats an earlier item, unit
                    ' and price give ih = 3.
                    Update_record8("caltevik", "tba18", ih)
                Else
                    ' Every grid row becomes its own caltevik row here, and tba18 is not updated
                    ' in this branch.
                    For f = "0" To cr11
                        ' In this branch qq7 uses Column8 instead of Column9.
                        qq7 = DataGridView1.Rows(f).Cells("Column7").Value() - DataGridView1.Rows(f).Cells("Column8").Value()
                        hh6 = DataGridView1.Rows(f).Cells("Column4").Value() & " " & DataGridView1.Rows(f).Cells("Column3").Value
                        If bas136 = "0" Then
                            s77 = DataGridView1.Rows(f).Cells("Column2").Value
                        Else
                            s77 = DataGridView1.Rows(f).Cells("Column15").Value
                        End If
                        If kk3 = "0" Then
                            data_row = data_set3.Tables(0).Rows(kk3)

                            Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), fgu, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        Else
                            Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), ToolStripTextBox1.Text, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If

                    Next
                End If

            End If


            ' bas764 "0" builds the tag-length-value QR (qr02, shown in PictureBox7 and
            ' PictureBox8); any other value builds the readable-text QR (qr01, PictureBox7 only).
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
            ' Report choice. When bas653 is "1", bas764 "0" gives Report350, "1" sets no report
            ' name so lode_rep keeps its current value, and "2" falls back to the bas431/bas432
            ' table that is also used when bas653 is not "1". Other bas764 values set nothing
            ' either.
            If bas653 = "1" Then
                If bas764 = "0" Then
                    lode_rep = "Report350.rdlc"
                ElseIf bas764 = "1" Then

                ElseIf bas764 = "2" Then

                    ' bas431 "2" gives Report73, 4 gives Report75, "1" picks by bas432 and 6
                    ' prints directly. Any other value resets bas431 and bas432 to "1" and uses
                    ' Report76.
                    If bas431 = "2" Then
                        lode_rep = "Report73.rdlc"
                    ElseIf bas431 = "1" Then
                        If bas432 = "0" Then
                            ' Inside this branch bas653 is already "1", so bas432 "0" gives
                            ' Report310 here.
                            If bas653 = "1" Then
                                lode_rep = "Report310.rdlc"
                            Else
                                lode_rep = "Report224.rdlc"
                            End If
                        ElseIf bas432 = "1" Then
                            lode_rep = "Report76.rdlc"
                        End If
                    ElseIf bas431 = 4 Then
                        lode_rep = "Report75.rdlc"
                    ElseIf bas431 = 6 Then
                        ' bas431 6 bypasses the report: PrintDocument1 prints in portrait with
                        ' from_row 0 and to_row -1. The Form76 preview still opens afterwards,
                        ' with lode_rep unchanged.
                        PrintDocument1.DefaultPageSettings.Landscape = False
                        from_row = "0"
                        to_row = -1
                        PrintDocument1.Print()
                    Else
                        ' An unrecognised bas431 changes the shared bas431 and bas432 to "1", so
                        ' later prints in the session take the Report76 path directly.
                        bas431 = "1"
                        bas432 = "1"
                        lode_rep = "Report76.rdlc"
                    End If

                End If
            Else

                If bas431 = "2" Then
                    lode_rep = "Report73.rdlc"
                ElseIf bas431 = "1" Then
                    If bas432 = "0" Then
                        ' bas653 is not "1" in this branch, so bas432 "0" gives Report224.
                        If bas653 = "1" Then
                            lode_rep = "Report310.rdlc"
                        Else
                            lode_rep = "Report224.rdlc"
                        End If
                    ElseIf bas432 = "1" Then
                        lode_rep = "Report76.rdlc"
                    End If
                ElseIf bas431 = 4 Then
                    lode_rep = "Report75.rdlc"
                ElseIf bas431 = 6 Then
                    PrintDocument1.DefaultPageSettings.Landscape = False
                    from_row = "0"
                    to_row = -1
                    PrintDocument1.Print()
                Else
                    bas431 = "1"
                    bas432 = "1"
                    lode_rep = "Report76.rdlc"
                End If
            End If

            ' Form76 is shown modally, 350 wide, with the return-preview title; the handler waits
            ' here until it closes.
            Dim frm As Form76
            frm = New Form76
            frm.Text = "معاينة فاتورة مرتجع نقطة بيع"
            frm.Width = 350
            frm.ShowDialog()


            ' lode_rep is cleared after the dialog closes so no report name is left set for the
            ' next caller. The step is skipped when an exception jumps to the catch.
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub

    ' ---- Handlers and routines as in the sibling invoice named in each summary. ----

    ''' <summary>
    ''' A change of the invoice discount recomputes the net amounts, as the TextBox18 and Label22
    ''' changes do here and as Form167 does for the same box.
    ''' </summary>
    Private Sub TextBox40_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox40.TextChanged
        Tut()
    End Sub

    ''' <summary>
    ''' Runs strSQL1 into data_set1 on CSUD; kk1 is the index of the last row, -1 when there is
    ''' none. The navigation buttons then read the last bill3 number from it.
    ''' </summary>
    Sub data_binding1()
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        kk1 = data_set1.Tables(0).Rows.Count - 1
    End Sub

    ''' <summary>
    ''' Puts the balance (debits minus credits) of account aco up to strtdate into Label29; t3 is
    ''' the currency to report in, t4 an orderz cutoff. As in Form103.
    ''' </summary>
    Public Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)

        Try
            ' With Lode_inv = "L" the method exits at once and Label29 keeps its previous value.
            If Lode_inv = "L" Then Exit Sub
            ' An empty account shows a 0 balance and moves the focus to TextBox7 without querying.
            If aco = "" Then
                Label29.Text = "0" : TextBox7.Focus() : Exit Sub
            End If

            ' An empty currency means bas42, which the loop also uses for rows that have no
            ' acunt4.
            If t3 = "" Then

                t3 = bas42

            End If


            Dim name22 As String

            ' close_lan decides the ledger table. For "1" and "3" it is the account text itself.
            ' For "2" it is the acom value of the last treetable row whose trea13 equals the
            ' account, falling back to the account text when none does.
            If close_lan = "1" Or close_lan = "3" Then

                name22 = aco

            ElseIf close_lan = "2" Then

                query35 = "select * from treetable where trea13 = @aco "
                data_adapter35 = New SqlDataAdapter(query35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@aco", aco)
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                kk35 = data_set35.Tables(0).Rows.Count - 1

                If kk35 >= 0 Then
                    data_row35 = data_set35.Tables(0).Rows(kk35)
                    name22 = data_row35("acom")
                Else
                    name22 = aco
                End If
            End If

            ' Modify_table runs three times on the name, as on every table name in this file. The
            ' result is concatenated into the SQL text because a parameter cannot stand for a
            ' table name.
            name22 = Modify_table(name22)
            name22 = Modify_table(name22)
            name22 = Modify_table(name22)


            Dim daf As New DataSet
            Dim s3 As Integer

            ' t4 "1000000" means no orderz cutoff. Any other t4 keeps only rows before that
            ' orderz, so only that query gets the @orderz parameter. Rows come back ordered by
            ' dedate, then orderz.
            If t4 = "1000000" Then
                query35 = "select * from " & name22 & " where dedate <= @dedate order by dedate,orderz "
            Else
                query35 = "select * from " & name22 & " where dedate <= @dedate and orderz < @orderz order by dedate,orderz "
            End If


            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@dedate", If(strtdate, ""))
            If t4 <> "1000000" Then
                data_adapter35.SelectCommand.Parameters.AddWithValue("@orderz", If(t4, ""))
            End If
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1

            Dim debts As Decimal = 0
            Dim crdts As Decimal = 0
            Dim U2 As Decimal = 0

            Dim Z5 As Decimal = 0
            Dim Z6 As Decimal = 0
            Dim part2 As String
            Dim rat4 As Decimal

            ' No ledger rows also gives 0, with the same focus move.
            If kk35 < 0 Then
                Label29.Text = "0" : TextBox7.Focus() : Exit Sub
            End If

            For s3 = "0" To kk35

                data_row35 = data_set35.Tables(0).Rows(s3)

                ' Each row's currency is acunt4 (empty means bas42) and its rate is acunt5 (empty
                ' or "0" means 1).
                part2 = data_row35("acunt4")

                If part2 = "" Then
                    part2 = bas42
                End If

                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    rat4 = "1"

                ElseIf data_row35("acunt5") <> "" Then
                    rat4 = data_row35("acunt5")

                End If

                ' Amount source: rows in bas42 use debt and credit; rows in any other currency use
                ' acunt2 and acunt3, with an empty one counting as 0.
                If part2 = t3 And part2 = bas42 Then


                    Z5 = data_row35("debt").ToString
                    Z6 = data_row35("credit").ToString


                ElseIf part2 = t3 And part2 <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        Z5 = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        Z5 = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        Z6 = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        Z6 = data_row35("acunt3").ToString
                    End If


                ElseIf part2 <> t3 And part2 <> bas42 Then

                    If data_row35("acunt2") = "" Then
                        Z5 = "0"
                    ElseIf data_row35("acunt2") <> "" Then
                        Z5 = data_row35("acunt2").ToString
                    End If

                    If data_row35("acunt3") = "" Then
                        Z6 = "0"
                    ElseIf data_row35("acunt3") <> "" Then
                        Z6 = data_row35("acunt3").ToString
                    End If


                ElseIf part2 <> t3 And part2 = bas42 Then

                    Z5 = data_row35("debt").ToString
                    Z6 = data_row35("credit").ToString

                End If


                ' Conversion into t3 uses TextBox1 as the rate. A bas42 row reported in another
                ' currency is divided by it; a row in a third currency is first multiplied by its
                ' own rate acunt5. Rows already in t3 are not converted. Example: a bas42 debt of
                ' 150 with TextBox1 1.5 gives 100, and an acunt2 of 10 at rate 3 gives 10 × 3 /
                ' 1.5 = 20.
                If part2 <> t3 And part2 = bas42 Then

                    ' Only positive amounts are divided. A zero or empty TextBox1 rate makes the
                    ' division fail, and the catch shows the message with Label29 left unchanged.
                    If Z5 > 0 Then
                        Z5 = Z5 / Val(TextBox1.Text)
                    End If

                    If Z6 > 0 Then
                        Z6 = Z6 / Val(TextBox1.Text)
                    End If


                ElseIf part2 <> t3 And part2 <> bas42 Then

                    If Z5 > 0 Then
                        Z5 = (Z5 * rat4) / Val(TextBox1.Text)
                    End If


                    If Z6 > 0 Then
                        Z6 = (Z6 * rat4) / Val(TextBox1.Text)
                    End If

                End If


                debts = debts + Z5
                crdts = crdts + Z6


            Next

            ' The balance is total debits minus total credits over all rows, rounded through the
            ' countn format. It is shown in Label29, which Sa and the print handler read back.
            U2 = debts - crdts

            Label29.Text = CDbl(U2.ToString(countn))

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2586")

        End Try

    End Sub

    ''' <summary>
    ''' Saves a new return, the counterpart of Upd: the number is taken afresh from bill3, the history
    ''' row gets the next bar (kept in old_orderz too, which the kind 1 and 6 lines carry), and the
    ''' lines and postings are written as Upd writes them after its deletes.
    ''' </summary>
    Sub Sa()
        Dim m0, n23 As Integer
        Dim net_1, net2, net_orginl_kk, procent12, price_unit, custom_cost, sub1, sub2, prof1, prof_unit, total_befor_unit_care, total_after_unit_care, price_unit2 As Decimal
        Dim unite1, unite2, unite3, m_discount, akk1, kinde1, m6, m1, m2, m3, m4, m5, m088, akk, cas, case90, export_mat As String
        Dim total_dis, total_desc, total_tran, total_made, total_cost As Decimal
        Dim total_usd, total_lyd, total_after_unitcare_usd, total_afteunitcare_lyd As Decimal
        Dim c_sub1, c_sub2, mpm, total_after_unit_care2, export_last, custom_cost2, kinde00, net_original, total_before_export As Decimal
        Dim c_unite1, c_unite2, c_unite3, kinde2 As String
        Try
            ' Get_number fills new_number for bill3. That number tags every bill3 line, item
            ' movement and posting below, and is shown in ToolStripTextBox1.
            Get_number("bill3")
            now_number_bill = new_number
            ToolStripTextBox1.Text = now_number_bill
            ' The history key is the highest bar plus one, or 1 on an empty table, as the sales
            ' invoices take it.
            Dim data_set11 As New DataSet
            Dim adapter1 As New SqlClient.SqlDataAdapter("select top 1 * from history order by bar DESC", CSUD)
            adapter1.Fill(data_set11)
            Dim k As Integer = data_set11.Tables(0).Rows.Count - 1
            If k >= 0 Then
                orderz = data_set11.Tables(0).Rows(k)("bar")
                orderz = orderz + 1
            Else
                orderz = "1"
            End If
            old_orderz = orderz
            ' One history row records the return under orderz before any line is written; every
            ' later insert carries the same orderz.
            Insert_record69("history", orderz, KIND_A, now_number_bill, ToolStripLabel3.Text.Trim, datese, new_date, KIND_E, KIND_R, "", "")
            ' Account table names: box1 comes from ComboBox4, name1 from TextBox2, m_count1 to
            ' m_count3 from ComboBox7 to ComboBox9, box3 from ComboBox10 and m_count11 from
            ' bas409. Each goes through Modify_table three times, as in Prev.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)

            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)

            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)

            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)

            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)

            ' ACC_VAT is the VAT account chosen in ComboBox14.
            ACC_VAT = Modify_table(ComboBox14.Text)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)

            m_count11 = Modify_table(bas409)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)

            ' The line loop below runs from 0 to cr11 after Lap_datagridveiw1.
            Lap_datagridveiw1()
            dis = "0"
            ' Empty inputs become "0": TextBox6 on screen, desc from Label2 and tran from
            ' TextBox8, so the totals after the loop can multiply them.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"
            End If
            If Label2.Text = "" Then
                desc = "0"
            Else
                desc = Label2.Text
            End If

            If TextBox8.Text = "" Then
                tran = "0"
            Else
                tran = TextBox8.Text.Trim
            End If


            ' drawer runs only for a cash payment, recognised by either the Arabic or the English
            ' caption in ComboBox1.
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                Call drawer()
            End If
            prof1 = "0"
            ' raes is "1" for the first grid row and "0" for the rows after it, and is stored with
            ' each bill3 line.
            For i = 0 To cr11
                If i = 0 Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                ' A row is skipped (pio "1") when its Column2 is empty or reading it throws, e.g.
                ' on a Nothing value. Up_date_mat still runs for that row after the If.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value
                    n_1 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If n_1 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try
                If pio <> "1" Then
                    Sppr(i, cr11)

                    ProgressBar1.Value = ppr

                    ' Item master lookup by code, matching mnumber or either alternate code trem10
                    ' or trem11. Its fields load only when exactly one row matches. Otherwise m0,
                    ' the units, the factors and kinde1 keep the values from the previous grid
                    ' row.
                    query3 = "select * from treetable1 where mnumber = @mnumber or  trem10 = @mnumber or trem11 = @mnumber"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", If(n_0, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = "0" Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        m0 = data_row3("mchek")
                        m_discount = data_row3("mcom")
                        sub1 = data_row3("sub1")
                        sub2 = data_row3("sub2")
                        unite1 = data_row3("unite1")
                        unite2 = data_row3("unite2")
                        unite3 = data_row3("unite3")
                        kinde1 = data_row3("trem9")
                    End If

                    ' name2 is the item's movement table from Get_t mode 1. net_1 is the get_mmed
                    ' mode 2 value at datese, used below as the cost of one base unit.
                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                    net_1 = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)
                    ' The sold unit in Column4 picks the factor to base units: 1 for unite1, sub1
                    ' for unite2, sub2 for unite3. A unit matching none of them leaves the per-row
                    ' figures from the previous row.
                    If DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then

                        net_orginl_kk = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1

                        price_unit = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        total_after_unit_care = DataGridView1.Rows(i).Cells("Column9").Value / 1

                        total_befor_unit_care = (net_1) * (1)

                        prof = (total_after_unit_care - total_befor_unit_care) * DataGridView1.Rows(i).Cells("Column3").Value
                        prof1 = prof1 + prof
                        procent12 = (total_after_unit_care - total_befor_unit_care)
                        ' per1 is 100 when the cost is 0, which also avoids a division by zero; it
                        ' is 0 when price equals cost, and otherwise the margin over cost in
                        ' percent.
                        If net_1 = "0" Then
                            per1 = 100
                        ElseIf procent12 = "0" Then
                            per1 = "0"
                        Else
                            per1 = (procent12 * 100) / total_befor_unit_care

                        End If


                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then

                        ' Example with sub1 12: quantity 3 plus Column14 1 gives 48 base units,
                        ' and Column7 60 gives price_unit 5. With net_1 4 the cost per sold unit
                        ' is 48, so Column9 60 yields prof (60 - 48) × 3 = 36 and per1 12 × 100 /
                        ' 48 = 25.
                        net_orginl_kk = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub1

                        price_unit = DataGridView1.Rows(i).Cells("Column7").Value / sub1

                        total_after_unit_care = DataGridView1.Rows(i).Cells("Column9").Value
                        total_befor_unit_care = (net_1) * sub1
                        prof = (total_after_unit_care - total_befor_unit_care) * DataGridView1.Rows(i).Cells("Column3").Value
                        prof1 = prof1 + prof

                        procent12 = (total_after_unit_care - total_befor_unit_care)
                        If net_1 = "0" Then
                            per1 = 100
                        ElseIf procent12 = "0" Then
                            per1 = "0"
                        Else
                            per1 = (procent12 * 100) / total_befor_unit_care

                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then

                        net_orginl_kk = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * sub2

                        price_unit = DataGridView1.Rows(i).Cells("Column7").Value / sub2

                        total_after_unit_care = DataGridView1.Rows(i).Cells("Column9").Value
                        total_befor_unit_care = (net_1) * sub2
                        prof = (total_after_unit_care - total_befor_unit_care) * DataGridView1.Rows(i).Cells("Column3").Value
                        prof1 = prof1 + prof


                        procent12 = (total_after_unit_care - total_befor_unit_care)
                        If net_1 = "0" Then
                            per1 = 100
                        ElseIf procent12 = "0" Then
                            per1 = "0"
                        Else
                            per1 = (procent12 * 100) / total_befor_unit_care

                        End If

                    End If

                    ' Rounding goes through ToString(counts4) and back; per1 is kept to two
                    ' decimals.
                    price_unit = CDbl(price_unit.ToString(counts4))
                    prof = CDbl(prof.ToString(counts4))
                    prof1 = CDbl(prof1.ToString(counts4))
                    per1 = CDbl(per1.ToString("N2"))

                    ' net2 is the shared total4 minus this line's base quantity; it is rounded
                    ' like the other figures and stored with the line.
                    net2 = total4 - net_orginl_kk

                    net2 = CDbl(net2.ToString(counts4))

                    ' price_unit2 starts as the line cost per sold unit and prices the Column14
                    ' posting below. Kind 4 rows overwrite it in the component loop with the last
                    ' component's converted cost.
                    price_unit2 = total_befor_unit_care

                    ' n23 records the checked radio button as 0, 1 or 2; with none checked it
                    ' keeps its previous value.
                    If RadioButton1.Checked = True Then
                        n23 = 0
                    ElseIf RadioButton3.Checked = True Then
                        n23 = 1
                    ElseIf RadioButton4.Checked = True Then
                        n23 = 2
                    End If



                    ' dis is the line discount, (Column7 - Column9) × quantity, and prof_unit is
                    ' the per-unit difference; both are rounded with counts4.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value

                    dis = CDbl(dis.ToString(counts4))

                    prof_unit = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value)

                    prof_unit = CDbl(prof_unit.ToString(counts4))

                    ' defaa and defaa1 are reset to "0" for each line.
                    defaa = "0"
                    defaa1 = "0"
                    ' m0 (mchek) chooses how the line is stored. Kinds 1 and 6 write a bill3 line
                    ' and an item movement; kind 4 also writes a movement for each drarador009
                    ' component; kind 5 writes both and posts to the item's own kinde1 account.
                    ' Other m0 values write no bill3 line, though Up_date_mat still runs.
                    If m0 = "1" Or m0 = 6 Then


                        Insert_record170("bill3", Modify_num(now_number_bill), TextBox2.Text.Trim, m_discount,
                                     DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value,
                                     ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim,
                                     DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, Label47.Text,
                                     dis, prof_unit, m0, kinde1, "0", net_orginl_kk,
                                     DataGridView1.Rows(i).Cells("Column7").Value,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, net2, datese, KIND_BA,
                                     KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim,
                                     n23, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text,
                                DataGridView1.Rows(i).Cells("Column3").Value,
                                DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", price_unit, net_1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time,
                                     DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, "", bas409, 0, "0", DataGridView1.Rows(i).Cells("Column15").Value, "", "", KIND_E, KIND_R, KIND_BE, PRICE_E,
                                     ar_card, en_card, per_bank, TextBox9.Text.Trim, card_acc,
                                 per_acc, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                     "", "", "", "", "", "", "", "", "",
                                     ToolStripComboBox2.Text.Trim, "", "", "",
                                     DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim,
                                     ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, "", "", "", Val(TextBox4.Text.Trim), ComboBox14.Text,
                                     DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value,
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", ""
                                     )

                        ' The item movement in name2 repeats the line figures with per1 and
                        ' orderz. Kind 1 and 6 movements take bas41 where kinds 4 and 5 take
                        ' bas409.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, m_discount, ToolStripComboBox3.Text,
                                     ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "",
                                     DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value,
                                     DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value,
                                      0, 0, 0, 0, 0, 0, dis, prof_unit, 0, 0, 0, net_orginl_kk,
                                     DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text,
                                     DataGridView1.Rows(i).Cells("Column8").Value, net2, datese, KIND_BA, KIND_A, TextBox17.Text,
                                     mmed4, TextBox3.Text, TextBox7.Text, "0", n23, DataGridView1.Rows(i).Cells("Column10").Value,
                                     prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value,
                                     DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, per1, "0", price_unit, net_1,
                                     Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                     DataGridView1.Rows(i).Cells("Column17").Value,
                                     orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text,
                                     DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE,
                                     DataGridView1.Rows(i).Cells("Column18").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                     ToolStripComboBox2.Text.Trim, "0"
                                     )

                    ElseIf m0 = 4 Then


                        ' The kind 4 bill3 line has the same fields as kinds 1 and 6 but carries
                        ' orderz in the history position.
                        Insert_record170("bill3", Modify_num(now_number_bill), TextBox2.Text.Trim, m_discount,
                                     DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value,
                                     ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim,
                                     DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, Label47.Text,
                                     dis, prof_unit, m0, kinde1, "0", net_orginl_kk, DataGridView1.Rows(i).Cells("Column7").Value,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, net2, datese,
                                     KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim,
                                     TextBox6.Text.Trim, n23, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim,
                                     ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", price_unit, net_1, Val(Label29.Text), ComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text,
                                     ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text,
                                     DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, "", bas409, 0, "0", DataGridView1.Rows(i).Cells("Column15").Value, "", "",
                                     KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, TextBox9.Text.Trim, card_acc, per_acc, ComboBox13.Text,
                                     DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                     DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", "", "", "",
                                     ToolStripComboBox2.Text.Trim, "", "", "", DataGridView1.Rows(i).Cells("Column25").Value,
                                     raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "",
                                     DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, "", "", "", Val(TextBox4.Text.Trim),
                                     ComboBox14.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value,
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", ""
                                     )

                        ' The kind 4 movement stores net_orginl_kk twice and "0" in the net2
                        ' position.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, m_discount,
                                     ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text,
                                     TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "0", "0", "0", "0",
                                     dis, prof_unit, "0", "0", net_orginl_kk, net_orginl_kk, DataGridView1.Rows(i).Cells("Column7").Value,
                                     ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA,
                                     KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "0", n23,
                                     DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value,
                                     DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, "0",
                                     price_unit, net_1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                     DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, "0", "0", "0",
                                     DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value,
                                     ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas409,
                                     KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value,
                                     DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0"
                                     )

                        ' Components of a kind 4 item come from drarador009 rows whose taa03 is
                        ' the item code: taa05 names the component, taa06 is the quantity per sold
                        ' unit and taa07 its unit.
                        query3 = "select * from drarador009 where taa03 = @taa03"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", If(CStr(DataGridView1.Rows(i).Cells("Column1").Value), ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For ii As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ii)
                            akk1 = data_row3("taa05")
                            mpm = data_row3("taa06")
                            kinde2 = data_row3("taa07")

                            strsql14 = "select * from treetable1 where mname = @mname"
                            data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                            data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", If(akk1, ""))
                            data_set14 = New DataSet
                            data_adapter14.Fill(data_set14)
                            kk14 = data_set14.Tables(0).Rows.Count - 1

                            ' A component's unit factors load only when exactly one treetable1 row
                            ' has that name; otherwise the previous component's factors remain.
                            If kk14 = "0" Then
                                data_row14 = data_set14.Tables(0).Rows(kk14)
                                c_sub1 = data_row14("sub1")
                                c_sub2 = data_row14("sub2")
                                c_unite1 = data_row14("unite1")
                                c_unite2 = data_row14("unite2")
                                c_unite3 = data_row14("unite3")
                            End If

                            ' Example: mpm 2 in a unit with c_sub1 6 gives kinde00 12. A quantity
                            ' of 3 then gives export_last 6 and total_before_export 36, and a base
                            ' cost of 1.5 gives custom_cost2 9 and mmed01 54.
                            export_last = mpm * DataGridView1.Rows(i).Cells("Column3").Value

                            ' custom_cost is the get_mmed mode 2 value of the component code taa04
                            ' at datese.
                            custom_cost = get_mmed(data_row3("taa04"), datese, 2)

                            If kinde2 = c_unite1 Then

                                kinde00 = mpm * 1
                                custom_cost2 = custom_cost * 1

                                price_unit2 = custom_cost2

                                net_original = net_orginl_kk * kinde00

                                total_before_export = DataGridView1.Rows(i).Cells("Column3").Value * kinde00

                                total_after_unit_care2 = DataGridView1.Rows(i).Cells("Column14").Value * kinde00

                            ElseIf kinde2 = c_unite2 Then

                                kinde00 = mpm * c_sub1
                                custom_cost2 = custom_cost * c_sub1

                                price_unit2 = custom_cost2

                                net_original = net_orginl_kk * kinde00
                                total_before_export = DataGridView1.Rows(i).Cells("Column3").Value * kinde00
                                total_after_unit_care2 = DataGridView1.Rows(i).Cells("Column14").Value * kinde00

                            ElseIf kinde2 = c_unite3 Then


                                kinde00 = mpm * c_sub2
                                custom_cost2 = custom_cost * c_sub2

                                price_unit2 = custom_cost2

                                net_original = net_orginl_kk * kinde00
                                total_before_export = DataGridView1.Rows(i).Cells("Column3").Value * kinde00
                                total_after_unit_care2 = DataGridView1.Rows(i).Cells("Column14").Value * kinde00

                            End If
                            ' akk1 becomes the component's movement table (Get_t mode 2) before
                            ' the insert.
                            akk1 = Get_t(akk1, 2)

                            Dim mmed01 As Decimal = custom_cost * total_before_export
                            Insert_record(akk1, now_number_bill, TextBox2.Text.Trim, m_discount, ToolStripComboBox3.Text,
                                     ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, total_after_unit_care2, custom_cost,
                                          0, 0, Label15.Text, 0, 0, 0, 0, 0, 0, 0, 0, net_original, custom_cost2,
                                     ComboBox2.Text, dis, net2, datese, KIND_BA, KIND_A, TextBox17.Text, custom_cost, TextBox3.Text, TextBox7.Text, "0", "0",
                                     mmed01, "0", ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value,
                                     export_last, kinde2, ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0",
                                     custom_cost, custom_cost, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, orderz, Label22.Text, "0", "0", "0",
                                     "0", "0", ComboBox19.Text, data_row3("taa02"), "0", KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column17").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")

                        Next


                    ElseIf m0 = 5 Then

                        Insert_record170("bill3", Modify_num(now_number_bill), TextBox2.Text.Trim, m_discount,
                                     DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value,
                                     ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value,
                                     DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim,
                                     DataGridView1.Rows(i).Cells("Column29").Value, Label25.Text, Label2.Text, Label47.Text,
                                     dis, prof_unit, m0, kinde1, "0", net_orginl_kk, DataGridView1.Rows(i).Cells("Column7").Value,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, net2, datese,
                                     KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim,
                                     TextBox6.Text.Trim, n23, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim,
                                     ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value,
                                ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", price_unit, net_1, Val(Label29.Text), ComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text,
                                     ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, "", bas409, 0, "0", DataGridView1.Rows(i).Cells("Column15").Value, "", "",
                                     KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card, en_card, per_bank, TextBox9.Text.Trim, card_acc, per_acc, ComboBox13.Text,
                                     DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value,
                                     DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", "", "", "", "", "", "",
                                     ToolStripComboBox2.Text.Trim, "", "", "", DataGridView1.Rows(i).Cells("Column25").Value,
                                     raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "",
                                     DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, "", "", "", Val(TextBox4.Text.Trim),
                                     ComboBox14.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     "", "", ""
                                     )

                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, m_discount, ToolStripComboBox3.Text,
                                     ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "",
                                     DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value,
                                     DataGridView1.Rows(i).Cells("Column14").Value,
                                     DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, 0, 0, 0, 0, dis, prof_unit, 0, 0, net_orginl_kk, net_orginl_kk,
                                     DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value,
                                     net2, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "0", n23,
                                     DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value,
                                     DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, per1, "0",
                                     price_unit, net_1, Val(Label29.Text), ComboBox4.Text,
                                     DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, orderz,
                                     Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value,
                                     DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value,
                                     bas409, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value,
                                     DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value,
                                     DataGridView1.Rows(i).Cells("Column21").Value,
                                     DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value,
                                     ToolStripComboBox2.Text.Trim, "0"
                                     )

                    End If
                    ' Line totals. In the base currency bas42, total_usd is quantity × price and
                    ' total_lyd is 0. Otherwise total_usd is also multiplied by the rate in
                    ' TextBox1 and total_lyd keeps the unconverted amount. The Column14 posting is
                    ' built the same way from price_unit2. Example: quantity 3, price 5 and rate
                    ' 1.5 give 22.5 and 15.
                    If bas42 = ComboBox3.Text Then
                        total_usd = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value

                        total_lyd = "0"

                        total_after_unitcare_usd = DataGridView1.Rows(i).Cells("Column14").Value * price_unit2
                        total_afteunitcare_lyd = "0"
                    Else
                        total_usd = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                        total_lyd = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value

                        total_after_unitcare_usd = DataGridView1.Rows(i).Cells("Column14").Value * price_unit2 * TextBox1.Text.Trim
                        total_afteunitcare_lyd = DataGridView1.Rows(i).Cells("Column14").Value * price_unit2

                    End If

                    ' All four totals are rounded with countn before posting.
                    total_usd = CDbl(total_usd.ToString(countn))
                    total_lyd = CDbl(total_lyd.ToString(countn))
                    total_after_unitcare_usd = CDbl(total_after_unitcare_usd.ToString(countn))
                    total_afteunitcare_lyd = CDbl(total_afteunitcare_lyd.ToString(countn))

                    ' Kinds 1, 4 and 6 post the line total to m_count1 and, only when positive,
                    ' the Column14 value to m_count11, the bas409 account. Kind 5 posts to the
                    ' item's kinde1 account instead.
                    If m0 = "1" Or m0 = 4 Or m0 = 6 Then
                        Insert_record1(m_count1, total_usd, "0",
                            name25, m_discount, datese, now_number_bill, KIND_A, TextBox7.Text.Trim,
                            0, orderz, 0,
                             "", 0, d_mklfa, total_lyd, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "")
                        If total_after_unitcare_usd > 0 Then

                            Insert_record1(m_count11, total_after_unitcare_usd, "0",
                            name25, m_discount, datese, now_number_bill, KIND_A, TextBox7.Text.Trim,
                            0, orderz, 0,
                             "", 0, C_mklfa, total_afteunitcare_lyd, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "")

                        End If
                    ElseIf m0 = 5 Then
                        kinde1 = Modify_table(kinde1)
                        kinde1 = Modify_table(kinde1)
                        kinde1 = Modify_table(kinde1)
                        Insert_record1(kinde1, total_usd, "0",
                            name25, m_discount, datese, now_number_bill, KIND_A, TextBox7.Text.Trim,
                            0, orderz, 0,
                             "", 0, d_mklfa, total_lyd, 0,
                             ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "")
                    End If

                End If
55:             Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
            Next


            ' After all lines, every bill3 row of this number gets the invoice profit prof1 and
            ' its percentage of TextBox17 to two decimals, or 0 when TextBox17 is not positive.
            ' Example: prof1 36 on 240 gives 15.
            strSQL19 = "select * from bill3 where bnumber = @bnumber "
            data_Adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
            data_Adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
            data_Set19 = New DataSet
            data_Adapter19.Fill(data_Set19)
            kk19 = data_Set19.Tables(0).Rows.Count - 1
            For i9 As Integer = 0 To kk19
                data_Row19 = data_Set19.Tables(0).Rows(i9)
                If TextBox17.Text > 0 Then
                    pre_invoce = (prof1 * 100) / TextBox17.Text
                    pre_invoce = CDbl(pre_invoce.ToString("N2"))
                Else
                    pre_invoce = "0"
                End If
                Update_record9("bill3", "gprof", prof1, "perprof", pre_invoce, "serial", data_Row19("serial"))

            Next

            ' Invoice totals are converted with the TextBox1 rate: TextBox17 into total_dis, desc,
            ' tran, Label25 into total_made and Label22 into total_cost.
            total_dis = TextBox17.Text.Trim * TextBox1.Text.Trim
            total_desc = (desc * TextBox1.Text.Trim)
            total_tran = tran * TextBox1.Text.Trim
            total_made = Label25.Text.Trim * TextBox1.Text.Trim
            total_cost = Label22.Text * TextBox1.Text.Trim

            ' mtpx is the account name on the total's journal line: TextBox2 for i3; TextBox2 for
            ' i4, or ComboBox4 when TextBox2 is empty; ComboBox4 for i19. Any other KIND_R keeps
            ' the previous mtpx.
            If KIND_R = "i3" Then
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i4" Then
                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    mtpx = ComboBox4.Text
                End If

            ElseIf KIND_R = "i19" Then

                mtpx = ComboBox4.Text

            End If

            ' The daily journal first gets the cost line under ComboBox7, the account behind
            ' m_count1.
            Insert_record9("daily", total_cost, "0",
                        ComboBox7.Text, decl, datese,
                        KIND_A & " " & now_number_bill,
                        KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0",
                           ComboBox19.Text.Trim, TextBox17.Text.Trim, "0",
                         ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' With bas653 = "1" the VAT amount is posted to ACC_VAT and mirrored in daily under
            ' ComboBox14.
            If bas653 = "1" Then
                Insert_record1(ACC_VAT, total_made, "0",
                               TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0",
                               orderz, "0", "", "0", "",
                                "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", total_made, "0",
                        ComboBox14.Text, decl, datese,
                        KIND_A & " " & now_number_bill,
                        KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0",
                           "", "0", TextBox17.Text.Trim,
                         ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If


            ' The invoice total goes to daily under mtpx.
            Insert_record9("daily", "0", total_dis, mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0",
                           TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ' Counterpart postings depend on KIND_R. i3 posts total_dis to name1. i4 with a
            ' TextBox2 name posts to name1 on both sides and to box1, and adds two more daily
            ' lines. i4 without a name and i19 post to box1 only.
            If KIND_R = "i3" Then


                Insert_record1(name1, "0", total_dis, TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            ElseIf KIND_R = "i4" And TextBox2.Text.Trim <> "" Then

                Insert_record1(name1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record1(name1, total_dis, "0", TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record1(box1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, "0", TextBox7.Text.Trim, orderz, "0", "", "0", "", total_dis, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")


                Insert_record9("daily", total_dis, "0", TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record9("daily", "0", total_dis, ComboBox4.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i4" Then

                Insert_record1(box1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

            ElseIf KIND_R = "i19" Then
                Insert_record1(box1, "0", total_dis, TextBox2.Text, decl, datese, now_number_bill, KIND_A, "0", TextBox7.Text.Trim, orderz, "0", "", "0", d_mklfa, total_dis, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")


            End If


            ' The discount postings (desc to m_count2, and daily under ComboBox8) are skipped when
            ' Label2 reads exactly "0".
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, "0", total_desc, TextBox2.Text.Trim, name29 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, "0", total_desc, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", "0", total_desc, ComboBox8.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If

            ' Transport (tran) is posted to m_count3 and box3, and to daily under ComboBox10 and
            ' ComboBox9, unless TextBox8 reads exactly "0".
            If TextBox8.Text.Trim <> "0" Then

                Insert_record1(m_count3, total_tran, "0", ComboBox9.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", total_tran, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record1(box3, "0", total_tran, ComboBox10.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", C_mklfa, total_tran, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "")

                Insert_record9("daily", total_tran, "0", ComboBox10.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, total_tran, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record9("daily", "0", total_tran, ComboBox9.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", total_tran, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If

            ' net1 is the invoice profit less discount and transport. per is its percentage of
            ' TextBox17 to two decimals, or 0 when TextBox17 is 0. Example: 36 - 4 - 2 = 30 on 240
            ' gives 12.5.
            net1 = prof1 - Label2.Text - TextBox8.Text.Trim

            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = CDbl(per.ToString("N2"))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2567")
        Finally
            ' The grid is re-enabled even when saving fails part way; rows written before the
            ' error are not removed.
            Me.DataGridView1.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' Builds the tag-length-value tax QR (seller, VAT number, time stamp, total with VAT, VAT) into
    ''' PictureBox7 and PictureBox8, as Form167's qr02 does.
    ''' </summary>
    Private Sub qr02()
        'qr02 tamam
        Try

            Dim template_d As String
            Dim template_t As String

            Dim qr1 As String = ""
            Dim qr2 As String = ""

            template_d = ""
            template_t = ""
            ' Tags 01 and 02 carry bas740 and bas741; an empty value leaves its tag out of the
            ' payload.
            If bas740 <> "" Then
                template_d = convertTohex("01", bas740)
            End If
            If bas741 <> "" Then
                template_t = convertTohex("02", bas741)
            End If
            ' ------------------
            Dim template_3 As String = ""
            qr1 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "yyyy-MM-dd")
            qr2 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "HH:mm:ss")
            qr002 = qr1 + " " + qr2
            ' The time stamp is the date from DateTimePicker1 and the time from DateTimePicker2,
            ' converted to UTC, in the form yyyy-MM-ddTHH:mm:ssZ with 24-hour time.
            qr002 = qr1 + "T" + qr2 + "Z"
            If qr002 <> "" Then
                template_3 = convertTohex("03", qr002)
            End If
            ' ------------------
            Dim template_4 As String = ""
            ' Tag 04 is TextBox41 and tag 05 is Label25, each omitted when empty. The tags are
            ' joined in order, and the Base64 of their bytes goes into TextBox49, which is the
            ' text the QR encodes.
            qr004 = TextBox41.Text
            If qr004 <> "" Then
                template_4 = convertTohex("04", qr004)
            End If
            ' ------------------
            Dim template_5 As String = ""
            qr005 = Label25.Text
            If qr005 <> "" Then
                template_5 = convertTohex("05", qr005)
            End If
            ' ----------------
            Dim template As String = template_d & template_t & template_3 & template_4 & template_5
            TextBox49.Text = HexToBase64(template)
            ' ------------------

            Try

                ' With bas763 = "1" and a logo in PictureBox9, the logo is drawn over the centre;
                ' error correction level H lets the code still scan with that area covered.
                If bas763 = "1" And PictureBox9.Image IsNot Nothing Then
                    Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    ' The matrix is 390 × 390 pixels, with UTF-8 as the character set.
                    Dim matrix As Common.BitMatrix = writer.encode(TextBox49.Text, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    ' Define logo size and position
                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' The logo box is the enclosing rectangle of the code divided by 3.5, no
                    ' larger than the logo itself, and centred. Example: an enclosing width of 350
                    ' gives 100, placed at (390 - 100) / 2 = 145.
                    Dim logoSize As New System.Drawing.Size(
           Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
           Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
                    Dim logoLocation As New System.Drawing.Point(
             CInt((qrBitmap.Width - logoSize.Width) / 2),
           CInt((qrBitmap.Height - logoSize.Height) / 2))

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using

                    ' Get a graphics object to draw the logo on top of the QR code
                    Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

                    ' Clear the space under the image by filling the background with white
                    qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

                    ' Draw the logo onto the QR code bitmap
                    qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
                    qrGraphics.Dispose()
                    bmp.Dispose()

                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    ' PictureBox7 and PictureBox8 are given the same Bitmap object.
                    PictureBox8.Image = finalBitmap
                Else
                    ' Without the logo flag or image, the plain code is copied into a 32-bit ARGB
                    ' bitmap and shown in both boxes.
                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(TextBox49.Text, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using
                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    PictureBox8.Image = finalBitmap

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5420")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5419")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one tag-length-value item as hex text: the tag, the UTF-8 byte length in hex, then
    ''' the hex of the bytes. Example: tag "01" with "AB" gives "01" &amp; "02" &amp; "4142" =
    ''' "01024142".
    ''' </summary>
    Public Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        Dim x As String = ""
        ' decValue is a shared field that StrToHex adds to, so it is reset before each call and
        ' its length is read afterwards.
        decValue = 0
        Dim strUTF As String = StrToHex(mtxt)
        x = Hex(decValue)
        ' A one-digit hex length is padded with 0, e.g. 5 becomes "05"; lengths of 256 bytes and
        ' up give three digits.
        If Len(x) = 1 Then
            x = "0" & x
        End If
        convertTohex = mtag & x & strUTF
    End Function

    ''' <summary>
    ''' Returns the lowercase hex of the UTF-8 bytes of Datastring, one character at a time, and
    ''' adds each character's byte count to decValue. Example: "é" adds 2 and appends "c3a9".
    ''' </summary>
    Public Function StrToHex(ByRef Datastring As String) As String
        Dim strText As String
        Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim encodedBytes() As Byte
        encodedBytes = utf8.GetBytes(Datastring)
        strText = utf8.GetString(encodedBytes)
        Dim s As String = ""
        Dim s2 As String = ""
        Dim str As String = ""
        While strText.Length > 0
            s = strText.Substring(0, 1).ToString
            decValue += ToByteArray(s).Length
            s2 = ToHex(ToByteArray(s))
            strText = strText.Substring(1, strText.Length - 1)
            str = str & s2
        End While
        StrToHex = str

    End Function

    Public Function ToByteArray(ByVal data As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function

    ''' <summary>
    ''' Two lowercase hex digits per byte, so the bytes 10 and 255 give "0aff".
    ''' </summary>
    Public Function ToHex(ByVal data As Byte()) As String
        Dim s As New System.Text.StringBuilder(String.Empty)
        For Each b As Byte In data
            s.Append(b.ToString("x2"))
        Next
        ToHex = s.ToString()
    End Function

    ''' <summary>
    ''' Turns pairs of hex digits into bytes and returns their Base64. Example: "01024142" gives the
    ''' bytes 1, 2, 65, 66 and "AQJBQg==". An odd trailing digit is dropped by the integer division,
    ''' and a pair that is not hex makes the result "-1".
    ''' </summary>
    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            Dim arrBytes = New Byte(strInput.Length \ 2 - 1) {}
            For i = 0 To arrBytes.Length - 1
                Dim substring = strInput.Substring(i * 2, 2)
                arrBytes(i) = Convert.ToByte(substring, 16)
            Next
            HexToBase64 = System.Convert.ToBase64String(arrBytes)
        Catch ex As Exception
            HexToBase64 = "-1"
        End Try
    End Function

    ''' <summary>
    ''' Builds the readable invoice QR into PictureBox7, as Form167's qr01 does for quotations.
    ''' </summary>
    Private Sub qr01()

        Try

            ' nline separates the lines of the readable text.
            nline = Environment.NewLine

            Dim writer As New MultiFormatWriter()
            Dim hints As New Dictionary(Of EncodeHintType, Object)
            hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
            ' Fields: the invoice number through Val, the date in yyyy/MM/dd form, the 12-hour
            ' time, Label26 as the total before tax, Label25 as VAT, TextBox41 as the total with
            ' tax, and TextBox9 and TextBox15 as the buyer's name and address.
            qr001 = Val(ToolStripTextBox1.Text.Trim())
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            qr003 = Format(DateTimePicker2.Value, "hh:mm tt")
            qr004 = Val(Label26.Text.Trim())
            qr005 = Val(Label25.Text.Trim())
            qr006 = TextBox41.Text.Trim()
            qr007 = TextBox9.Text.Trim()
            qr009 = TextBox15.Text.Trim()
            qr010 = bas746

            ' The seller name bas740, VAT number bas741 and address bas745 head the text, followed
            ' by a sales-return title and the invoice fields, one per line.
            TextBox42.Text = bas740 + nline +
                "الرقم الضريبي : " + bas741 + nline +
                "العنوان : " + bas745 + nline +
                "فاتورة مرتجع مبيعات" + nline +
                "رقم االفاتورة : " + qr001 + nline +
                "التاريخ : " + qr002 + nline +
                "الوقت : " + qr003 + nline +
                "اسم المشتري : " + qr007 + nline +
                "عنوان المشتري : " + qr009 + nline +
                "المجموع قبل الضريبة : " + qr004 + nline +
                "ضريبة القيمة المضافة : " + qr005 + nline +
                "المجموع شامل الضريبة : " + qr006

            ' The text is encoded at 500 × 500 in UTF-8 with correction level H.
            Dim matrix As Common.BitMatrix = writer.encode(TextBox42.Text, BarcodeFormat.QR_CODE, 500, 500, hints)
            ' Create QR code bitmap
            Dim barcodeWriter As New BarcodeWriter
            Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)
            ' With no logo in PictureBox9 the code is shown without one.
            If PictureBox9.Image Is Nothing Then PictureBox7.Image = qrBitmap : Exit Sub
            ' Logo sizing and placement follow qr02: the enclosing rectangle divided by 3.5,
            ' capped by the logo size and centred. Example: 420 wide gives 120, placed at (500 -
            ' 120) / 2 = 190. The result goes to PictureBox7 only.
            Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

            ' Define logo size and position
            Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

            Dim logoSize As New System.Drawing.Size(
               Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
               Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
            Dim logoLocation As New System.Drawing.Point(
               CInt((qrBitmap.Width - logoSize.Width) / 2),
               CInt((qrBitmap.Height - logoSize.Height) / 2))

            ' Create a new bitmap that will be the final result
            Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                ' Draw the QR code bitmap to the final bitmap
                g.DrawImage(qrBitmap, 0, 0)
            End Using

            ' Get a graphics object to draw the logo on top of the QR code
            Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

            ' Clear the space under the image by filling the background with white
            qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

            ' Draw the logo onto the QR code bitmap
            qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
            qrGraphics.Dispose()
            bmp.Dispose()

            ' Display the result in your application.
            PictureBox7.Image = finalBitmap

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5376")
        End Try

    End Sub

    ''' <summary>
    ''' Readies the rows of the invoice about to be read (bill3, bnumber dd) for Process3_Exited,
    ''' which reads their columns straight into the screen: a column left empty (NULL) by a row
    ''' written before the column was added (tahdith205 adds bill71 to bill157) gets "" as text or 0
    ''' as a number.
    ''' </summary>
    Sub update_bill3()
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter("select * from bill3 where bnumber = @dd", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@dd", If(CStr(dd), ""))
            da.Fill(dt)
            For Each r As DataRow In dt.Rows
                Dim sets As New List(Of String)
                Dim cmd As New SqlCommand()
                For Each c As DataColumn In dt.Columns
                    ' The serial key and every column that already holds a value are skipped, so
                    ' only NULL columns enter the SET list.
                    If c.ColumnName.ToLower = "serial" OrElse Not IsDBNull(r(c)) Then Continue For
                    ' Parameters are numbered by position, @p0, @p1 and so on, in the order the
                    ' columns are added.
                    sets.Add("[" & c.ColumnName & "] = @p" & sets.Count)
                    ' Text columns get "" and columns of every other type get 0.
                    If c.DataType Is GetType(String) Then
                        cmd.Parameters.AddWithValue("@p" & (sets.Count - 1), "")
                    Else
                        cmd.Parameters.AddWithValue("@p" & (sets.Count - 1), 0)
                    End If
                Next
                ' Rows with no NULL column are not updated.
                If sets.Count = 0 Then Continue For
                cmd.Parameters.AddWithValue("@serial", r("serial"))
                ' Example: a row whose bill71 and bill80 are NULL gives update bill3 set [bill71]
                ' = @p0,[bill80] = @p1 where serial = @serial.
                cmd.CommandText = "update bill3 set " & String.Join(",", sets) & " where serial = @serial"
                ' Each row's update opens its own connection, which Finally closes even when the
                ' statement fails. A failure then ends the method through the outer catch, and
                ' later rows stay as they were.
                cmd.Connection = New SqlConnection(CSUD)
                Try
                    cmd.Connection.Open()
                    cmd.ExecuteNonQuery()
                Finally
                    cmd.Connection.Close()
                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2463")
        End Try
    End Sub
End Class
