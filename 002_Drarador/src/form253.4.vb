' Builds and previews a printed sales invoice when a toolbar button is clicked. The handler logs
' the print and calls delet_caltevik_n for tarkhname before any row is written. When use_kind is
' "0" it works out invoice-level texts such as the amount in words, the tax label and the payment
' fields, then calls Insert_record_caltevik once per grid row with those texts, that row's cells
' and the 13 fields of a matching hamzatt row. It then calls qr01 or qr02 and the three
' R_print_photo routines, picks an RDLC layout name into lode_rep from which grid columns are
' visible and from several settings, and opens Form76, which must be created while lode_rep still
' holds that name. Besides its locals it reads and writes fields declared outside this method,
' such as lode_rep, kk3, data_set3 and the bas settings, and any exception ends it in a single
' message box.
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.CodeDom.Compiler
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Management
Imports System.Windows
Imports System.Drawing.Printing

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads fields set elsewhere: cr11 as the last grid row index, use_kind, depk, countn, snshow,
    ''' Custom10, sbname, fiushow, the mtt values and the bas settings. It sets Print_b, PRLOG,
    ''' query3, data_adapter3, data_set3, kk3, dateh, nline, data_row and lode_rep, none of which is
    ''' local, so they keep their values after it returns. It needs a current cell in DataGridView1,
    ''' and it passes its own sender and e on to ToolStripTextBox1_Leave.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton14.Click
        Try
            ' This is set before anything that can fail, so it stays 1 even when a later step
            ' throws.
            Print_b = 1
            Dim itemname As String
            Dim progname As String
            Dim frd As String
            ' namerep is filled only from bas769 or bas773 and reaches every print row as the last
            ' named argument before the blank padding.
            Dim namerep As String
            Dim d7 As String
            ' mhgg and column31 are Strings, so the remainder worked out for them is stored as its
            ' text form, for example "300".
            Dim mhgg As String
            ' Built once per click from bas765 and passed unchanged to every print row.
            Dim hgq1 As String
            Dim hgq8 As String
            ' hgq is Decimal, so the Column7 minus Column9 difference, taken from the cells'
            ' Object values, is converted on assignment; a cell whose text is not a number throws
            ' and lands in the Catch.
            Dim hgq As Decimal
            ' Read once from TextBox40 and passed to every row as a number.
            Dim ldd22 As Decimal
            Dim ldd23 As Decimal
            ' A single TextBox is shared by all rows. It only carries the text passed on as RR3
            ' and is never added to the form.
            Dim T1 As New System.Windows.Forms.TextBox
            Dim RT As String
            Dim RR3 As String
            Dim idt As String
            Dim i, ak, h, f As Integer
            ' This picker is created here and never shown, so its Value stays at its default, the
            ' date and time it was created. dateh and idt therefore record the moment of printing,
            ' not a date the user picked.
            Dim DateTimePicker4 As New DateTimePicker
            ' Second per-row text: Column4, Column19 or both stacked, chosen by bas136 with the
            ' same rule as itemname.
            Dim column3ss As String
            ' Filled only in the use_kind "0" branch and the same for every print row of one
            ' click.
            Dim amountwords As String
            ' total3 and column4f are Decimal, so the Double values that Val returns are converted
            ' on assignment.
            Dim total3, column3g, column4f, column5g As Decimal
            ' Lower bound of the Column3 sum; it is set to 0, so the sum starts at the first grid
            ' row.
            Dim x7 As Integer
            ' With no current cell or row these reads throw before anything is logged or written,
            ' and the Catch shows the message.
            i = DataGridView1.CurrentCell.ColumnIndex
            f = DataGridView1.CurrentRow.Index
            ' ak receives f through a string round trip, so it equals f; the summing loop assigns
            ' ak from x7 again before it is read.
            ak = f.ToString
            ' Called after the current cell and row have been read, so those indexes reflect the
            ' grid as it stood at the click.
            Lap_datagridveiw1()
            ' Set on every click that gets past the current-cell reads, ahead of the log call.
            PRLOG = 1
            ' In these format strings "/" stands for the culture's date separator, not a literal
            ' slash. Under some cultures the text holds another separator.
            Dim datep As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The Leave handler is called directly so its code runs now, before ToolStripTextBox1
            ' is read for the log entry and for f1, instead of waiting for focus to leave the box.
            ToolStripTextBox1_Leave(sender, e)
            ' This runs before any Insert_record_caltevik call, so it takes effect on caltevik for
            ' tarkhname before this invoice's rows are written. Keep it ahead of the loop at 150.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The print is logged before the print table is filled, so a failure further down
            ' still leaves a log entry. Val turns the invoice number into a number, and text that
            ' does not start with digits logs as 0. The time goes in both as 12-hour with AM/PM
            ' and as 24-hour.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' tarkh keys both the query at 56 and the three image loads at 189 to 191.
            Dim tarkh As String = "فاتورة مبيعات"

            ' Looks up the stored row for this report kind and user; its first 13 fields go into
            ' every print row.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            ' An adapter built from a connection string creates its own connection, and Fill opens
            ' it and closes it again, so this lookup leaves no connection open.
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            ' AddWithValue takes the type from the value, so the Arabic report kind is sent as
            ' Unicode text.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", tarkh)
            ' Appending "" turns a Nothing user_name into an empty string, so the parameter always
            ' carries a value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name & "")
            ' A new DataSet on each click keeps rows from an earlier click out of Tables(0);
            ' filling the old one would add to its rows and change the count below.
            data_set3 = New DataSet
            ' Fill creates Tables(0) from the result's columns even when no row matches, so the
            ' count below reads 0 and kk3 becomes -1 rather than the read failing.
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one. It is 0 for exactly one stored row, -1 for none and
            ' 1 or more for duplicates. Only the single-match case copies hamza1 to hamza13 into
            ' the print rows; no match or several matches send 13 empty strings instead.
            kk3 = Me.data_set3.Tables(0).Rows.Count - 1
            ' Only this branch writes print rows. With any other use_kind the layout is still
            ' chosen, and the preview opens over whatever caltevik holds after the call at 52.
            If use_kind = "0" Then
                ' dateh is not declared in this method, so the value it gets here outlives this
                ' call.
                dateh = Format(DateTimePicker4.Value, "yyyy/MM/dd")
                column3g = "0"
                column5g = "0"
                ' column4f starts from zero so the sum below counts only this click's rows.
                column4f = "0"
                ' x7 is an Integer, so the string "0" is converted to the number 0.
                x7 = ("0")
                ' cr11 is an inclusive upper bound, so it must be the last row index, not the row
                ' count. At -1 the loop does nothing and column4f stays 0. Example: Column3 values
                ' 2, 3.5 and 1 sum to 6.5.
                For ak = x7 To cr11
                    ' Each Column3 value goes through Val, so a cell text such as "2 pcs" adds 2
                    ' and an empty cell adds 0.
                    column4f = column4f + Val(DataGridView1.Rows(ak).Cells("Column3").Value)
                Next
                ' "hh:mm tt" is 12-hour with the culture's AM/PM designator, e.g. "03:07 PM".
                idt = DateTimePicker4.Value.ToString("hh:mm tt")

                ' An empty or "0" bas63 prints the program name; any other value leaves it blank.
                If bas63 = "" Then
                    progname = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    progname = "برنامج ليبرا للمحاسبة"
                Else
                    progname = ""
                End If
                ' Val skips leading blanks, so reading TextBox40 without Trim gives the same
                ' number.
                ldd22 = Val(TextBox40.Text)
                total3 = Val(Label29.Text.Trim)

                ' Val reads only the leading number of each text, so "1,250" counts as 1 and an
                ' empty or non-numeric field as 0. For example, 100 in Label29 and 15 in TextBox17
                ' give total3 = 115.
                total3 = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                ' The amount in words is built from TextBox17 alone, not from total3, which also
                ' adds Label29.
                RT = TextBox17.Text.Trim
                ' Only "." counts as the decimal point; a comma-decimal text such as "125,5" takes
                ' the no-dot branch, where Val reads 125.
                If RT.Contains(".") = True Then
                    ' length1 is taken before the loop and sizes the fraction part cut below.
                    Dim length1 = RT.Length
                    ' The upper bound is never reached. Contains has already found a dot, and Exit
                    ' For leaves at the first one, so only the first dot splits the amount.
                    For dt = 0 To 10000000
                        ' RT.Substring(dt, 1) takes one character at position dt; because a dot is
                        ' known to be present, dt stops at it before passing the last index.
                        Dim Leter = RT.Substring(dt, 1)
                        If Leter = "." Then
                            ' frt is everything before the first dot: "125.75" gives "125", and
                            ' ".5" gives an empty string that Val later turns into 0.
                            Dim frt = RT.Substring(0, dt)
                            ' For "125.75", length1 is 6 and the dot is at index 3, so the cut
                            ' length is 6 - 4 = 2 and ftr2 is "75". With a second dot, as in
                            ' "1.2.3", ftr2 is "2.3".
                            Dim ftr2 = RT.Substring(dt + 1, length1 - (dt + 1))
                            ' Worked cases: "125.75" gives words for 125 and 75. "125.05" also has
                            ' two digits, so Val makes it 5 and the words say 5. With three or
                            ' more decimals, as in "125.125", the digits pass through unchanged. A
                            ' trailing dot, as in "125.", leaves ftr2 empty, and it passes through
                            ' unchanged too.
                            If ftr2.Length = 2 Then
                                ftr2 = Val(ftr2)
                            ElseIf ftr2 <> "" AndAlso ftr2 <= 9 Then
                                ' A one-digit fraction is read as tenths, so "5" becomes "50". The
                                ' comparison with 9 converts ftr2 to a number, so a non-numeric
                                ' fraction that is not two characters long, such as "x" in "12.x",
                                ' throws into the Catch; two characters such as "ab" take the Val
                                ' branch above and count as 0.
                                ftr2 = ftr2 & "0"
                            End If
                            ' Val(frt) turns the whole part into a number before Get_String_A; an
                            ' empty whole part passes 0.
                            Dim frt2 = Get_String_A(Val(frt))

                            ' ftr2 goes through Val again, so "50" gives 50 and a three-digit
                            ' "125" gives 125.
                            Dim ftr3 = Get_String_A(Val(ftr2))

                            ' The phrase is the whole part in words, ComboBox3's text, the Arabic
                            ' conjunction "و", the fraction in words, then bas511. For 125.5 that
                            ' is words for 125, ComboBox3, "و", words for 50 and bas511.
                            amountwords = frt2 & " " & ComboBox3.Text & " و " & ftr3 & " " & bas511
                            Exit For
                        End If
                    Next
                Else
                    ' With no dot only the whole number and ComboBox3's text are written; bas511
                    ' and any fraction are left out.
                    amountwords = Get_String_A(Val(TextBox17.Text.Trim))
                    amountwords = amountwords & " " & ComboBox3.Text
                End If


                ' Both time arguments get idt, the click time taken from the local picker.
                Inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, idt, total3, idt)
                Dim f1 As String
                Dim f2 As String
                Dim column31 As String
                ' The invoice number is wrapped in parentheses with spaces, so "1052" becomes "(
                ' 1052 )".
                f1 = "( " & ToolStripTextBox1.Text & " )"
                ' depk "1" puts the not-paid text in column31 and the remainder in mhgg. depk 2
                ' puts the remainder in column31 and 0 in mhgg. Example: Label99 = 500 and Label41
                ' = 200 give 300. Any other depk leaves f2, column31 and mhgg unassigned, and they
                ' reach the insert as Nothing.
                If depk = "1" Then
                    ' f2 carries Label41's text as shown, with no Val, in both depk cases.
                    f2 = Label41.Text
                    column31 = "غير مسددة"
                    ' The difference is a Double turned into text in the current culture's number
                    ' format, so 500 minus 200.5 gives "299.5".
                    mhgg = Val(Label99.Text) - Val(Label41.Text)
                ElseIf depk = 2 Then
                    f2 = Label41.Text
                    ' Here the remainder goes to column31 as text while mhgg becomes "0", the
                    ' reverse of the depk "1" case.
                    column31 = Val(Label99.Text) - Val(Label41.Text)
                    mhgg = "0"

                End If

                ' nline is not local; it is set before any row text is built and is the platform
                ' line break, a carriage return and line feed on Windows.
                nline = Environment.NewLine
                ' h has not been assigned yet, so this always reads row 0. The tax rate in frd
                ' comes from the first line's Column29 and is printed for the whole invoice; a
                ' rate of 15 gives the label followed by "15 ".
                ldd23 = Val(DataGridView1.Rows(h).Cells("Column29").Value)


                frd = "%ضريبة القيمة المضافة " & ldd23 & " "
                ' Three sale types share bas769 and the last one uses bas773. Any other ComboBox21
                ' text leaves namerep as Nothing.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    namerep = bas769
                ElseIf ComboBox21.Text = "الصادرات" Then
                    namerep = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى منشأة" Then
                    namerep = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى فرد" Then
                    namerep = bas773
                End If
                nline = Environment.NewLine
                ' Empty or "1" uses TextBox44, "2" uses Label111, and "3" puts both on separate
                ' lines. Other values leave hgq1 as Nothing.
                If bas765 = "" Or bas765 = "1" Then
                    hgq1 = TextBox44.Text.Trim
                ElseIf bas765 = "2" Then
                    hgq1 = Label111.Text
                ElseIf bas765 = "3" Then
                    hgq1 = TextBox44.Text.Trim & nline & Label111.Text
                End If
                ' One print row is written per grid row, 0 through cr11, and each carries the same
                ' invoice-level totals and texts.
                For h = ("0") To cr11
                    ' Example: Column7 = 120 and Column9 = 20 give hgq = 100. It is passed on as
                    ' CDbl(hgq.ToString(countn)), so it keeps only the precision countn's format
                    ' keeps; with "0.00", 100.456 would become 100.46.
                    hgq = DataGridView1.Rows(h).Cells("Column7").Value - DataGridView1.Rows(h).Cells("Column9").Value
                    ' "3" stacks Column2 over Column15 and Column4 over Column19 on two lines. "2"
                    ' uses only Column15 and Column19. Anything else uses Column2 and Column4.
                    If bas136 = "3" Then
                        ' With Column2 "A" and Column15 "B", itemname is "A", a line break, then
                        ' "B".
                        itemname = DataGridView1.Rows(h).Cells("Column2").Value & nline & DataGridView1.Rows(h).Cells("Column15").Value

                        column3ss = DataGridView1.Rows(h).Cells("Column4").Value & nline & DataGridView1.Rows(h).Cells("Column19").Value
                    ElseIf bas136 = "2" Then
                        itemname = DataGridView1.Rows(h).Cells("Column15").Value
                        column3ss = DataGridView1.Rows(h).Cells("Column19").Value
                    Else
                        itemname = DataGridView1.Rows(h).Cells("Column2").Value
                        column3ss = DataGridView1.Rows(h).Cells("Column4").Value
                    End If
                    ' With bas142 "1" the item name gets two extra lines built from Column22,
                    ' Column23, Column61 and Column57.
                    If bas142 = "1" Then
                        ' For Column22 = 100, Column23 = 50, Column61 = 4 and Column57 = 2, d7 is
                        ' two lines: the width and height labels with 100 and 50 joined by " \ ",
                        ' then the thickness and count labels with 4 and 2.
                        d7 = "الابعاد = العرض : " & DataGridView1.Rows(h).Cells("Column22").Value & " \ " & "الارتفاع" & " : " & DataGridView1.Rows(h).Cells("Column23").Value & nline & "السماكة" & " : " & DataGridView1.Rows(h).Cells("Column61").Value & " \ " & "العدد" & " : " & DataGridView1.Rows(h).Cells("Column57").Value
                        ' With bas136 "3" and bas142 "1", itemname holds four lines: Column2,
                        ' Column15 and the two d7 lines.
                        itemname = itemname & nline & d7
                    End If

                    ' Column visibility does not change inside the loop, so this test gives the
                    ' same result on every row. Either each row overwrites T1.Text with its own
                    ' text, or T1 keeps its empty start and RR3 is "" for all rows.
                    If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column22.Visible = False And Column23.Visible = False Then
                        ' For Column2 "A", Column21 "Red" and Column56 "3", T1 holds three lines:
                        ' the name, the colour label with Red, and bas180 followed by " : 3"; the
                        ' second and third lines start with a space.
                        T1.Text = DataGridView1.Rows(h).Cells("Column2").Value & nline & " " & "اللون : " & DataGridView1.Rows(h).Cells("Column21").Value & nline & " " & bas180 & " : " & DataGridView1.Rows(h).Cells("Column56").Value


                    End If
                    RR3 = T1.Text
                    ' kk3 is an Integer compared with the string "0", which VB converts to a
                    ' number. This is true only when the query at 56 returned exactly one row.
                    If kk3 = "0" Then
                        ' Most form fields go in as trimmed text, but TextBox41 and TextBox6 go
                        ' through Val and TextBox40 arrives through ldd22, so those three reach
                        ' the insert as numbers and a non-numeric entry there becomes 0.
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' This call and the one in the Else branch differ only in the 13 values
                        ' after the table name. Insert_record_caltevik takes its arguments by
                        ' position, so any argument added, removed or moved in one call has to be
                        ' mirrored in the other.
                        Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, hgq1, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows(h).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows(h).Cells("Column21").Value, DataGridView1.Rows(h).Cells("Column28").Value, fiushow, DataGridView1.Rows(h).Cells("Column60").Value, DataGridView1.Rows(h).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, Label25.Text, DataGridView1.Rows(h).Cells("Column43").Value, RR3, DataGridView1.Rows(h).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(h).Cells("Column23").Value, DataGridView1.Rows(h).Cells("Column22").Value, DataGridView1.Rows(h).Cells("Column25").Value, mhgg, column31, f2, CDbl(hgq.ToString(countn)), bas60, bas59, hgq8, progname, ldd22, column4f, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, datep, ComboBox1.Text, TextBox3.Text.Trim, f1, sbname, TextBox2.Text.Trim, amountwords, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(h).Cells("Column11").Value, DataGridView1.Rows(h).Cells("Column10").Value, DataGridView1.Rows(h).Cells("Column9").Value, DataGridView1.Rows(h).Cells("Column8").Value, DataGridView1.Rows(h).Cells("Column7").Value, DataGridView1.Rows(h).Cells("Column5").Value, DataGridView1.Rows(h).Cells("Column19").Value, column3ss, DataGridView1.Rows(h).Cells("Column14").Value, DataGridView1.Rows(h).Cells("Column3").Value, DataGridView1.Rows(h).Cells("Column13").Value, DataGridView1.Rows(h).Cells("Column12").Value, itemname, DataGridView1.Rows(h).Cells("Column1").Value, frd, Val(TextBox41.Text.Trim), Val(TextBox6.Text.Trim), bas45, Label61.Text, Label34.Text, namerep, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    Else
                        ' kk3 does not change inside the loop, so every row of one click takes the
                        ' same branch, this one or the one above.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, hgq1, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows(h).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows(h).Cells("Column21").Value, DataGridView1.Rows(h).Cells("Column28").Value, fiushow, DataGridView1.Rows(h).Cells("Column60").Value, DataGridView1.Rows(h).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, Label25.Text, DataGridView1.Rows(h).Cells("Column43").Value, RR3, DataGridView1.Rows(h).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(h).Cells("Column23").Value, DataGridView1.Rows(h).Cells("Column22").Value, DataGridView1.Rows(h).Cells("Column25").Value, mhgg, column31, f2, CDbl(hgq.ToString(countn)), bas60, bas59, hgq8, progname, ldd22, column4f, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, datep, ComboBox1.Text, TextBox3.Text.Trim, f1, sbname, TextBox2.Text.Trim, amountwords, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(h).Cells("Column11").Value, DataGridView1.Rows(h).Cells("Column10").Value, DataGridView1.Rows(h).Cells("Column9").Value, DataGridView1.Rows(h).Cells("Column8").Value, DataGridView1.Rows(h).Cells("Column7").Value, DataGridView1.Rows(h).Cells("Column5").Value, DataGridView1.Rows(h).Cells("Column19").Value, column3ss, DataGridView1.Rows(h).Cells("Column14").Value, DataGridView1.Rows(h).Cells("Column3").Value, DataGridView1.Rows(h).Cells("Column13").Value, DataGridView1.Rows(h).Cells("Column12").Value, itemname, DataGridView1.Rows(h).Cells("Column1").Value, frd, Val(TextBox41.Text.Trim), Val(TextBox6.Text.Trim), bas45, Label61.Text, Label34.Text, namerep, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            End If

            ' This and the image loads run whatever use_kind holds, after any print rows are
            ' written.
            If bas764 = "0" Then
                ' bas764 "0" picks qr02; any other text, including an empty one, picks qr01.
                qr02()
            Else
                qr01()
            End If
            ' These run before the layout is chosen, so if one throws, the Catch shows the message
            ' and no lode_rep assignment below happens.
            R_print_photo(tarkh)
            R_print_photo1(tarkh)
            R_print_photoQR(tarkh)
            ' The chain below is first match wins. bas26 = 7 overrides every column pattern, and
            ' after that a column set that meets two conditions gets the earlier one. A grid
            ' showing Column21 and Column56 with Column8 and Column9 hidden meets both the test at
            ' 221 and the looser one at 325, and gets Report257 or Report258. Columns a condition
            ' does not name may be visible or hidden. Place a new pattern above any broader
            ' pattern it would also satisfy.
            If bas26 = 7 Then
                ' Within bas26 = 7 only this first column set leads to other layouts. The second
                ' set and every remaining layout give Report321, whatever bas653 holds.
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    ' The same column set is tested again further down for other bas26 values,
                    ' where, if reached, bas653 "1" with Column56 shown also gives Report267; here
                    ' a hidden Column56 gives Report271 and any other bas653 gives Report322.
                    If bas653 = "1" Then
                        If Column56.Visible = True Then
                            lode_rep = "Report267.rdlc"
                        Else
                            lode_rep = "Report271.rdlc"
                        End If
                    Else
                        lode_rep = "Report322.rdlc"
                    End If
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    If bas653 = "1" Then
                        lode_rep = "Report321.rdlc"
                    Else
                        lode_rep = "Report321.rdlc"
                    End If
                Else

                    If bas653 = "1" Then
                        lode_rep = "Report321.rdlc"
                    Else
                        lode_rep = "Report321.rdlc"
                    End If
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = True And Column12.Visible = True And Column13.Visible = True And Column21.Visible = False And Column22.Visible = True And Column23.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then
                ' Reached with Column1 hidden and Column25, Column12, Column13, Column22 and
                ' Column23 shown. No later pattern needs Column22 and Column23 both visible, and
                ' bas653 plays no part here.
                lode_rep = "Report190.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column1 to Column4 and Column7 to Column11 shown, with Column5, Column6 and
                ' Column12 to Column15 hidden. With Column12 also shown the result is Report44,
                ' with Column13 Report48, with Column14 Report57, and with Column1 hidden
                ' Report77.
                lode_rep = "Report39.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then
                If bas653 = "1" Then
                    ' bas653 "1" gives Report257, anything else Report258. With Column8 and
                    ' Column9 shown instead, a visible Column56 can reach the later pattern that
                    ' gives Report268 or Report269.
                    lode_rep = "Report257.rdlc"
                Else
                    lode_rep = "Report258.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then
                If bas733 = "2" Then
                    If bas653 = "1" Then
                        ' With bas733 "2" only bas653 decides, giving Report232 or Report40;
                        ' snshow and TextBox6 are not read.
                        lode_rep = "Report232.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If
                Else
                    If bas653 = "1" Then
                        ' snshow "1" is tested before TextBox6, so it wins even when TextBox6
                        ' holds a non-zero value.
                        If snshow = "1" Then
                            lode_rep = "Report294.rdlc"
                        ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                            ' Reached with snshow not "1" and a non-zero TextBox6; Val makes
                            ' "0.00" or an empty box count as zero, so those fall to the next
                            ' branch.
                            lode_rep = "Report316.rdlc"
                        Else
                            lode_rep = "Report232.rdlc"
                            lode_rep = "Report324.rdlc"
                        End If
                    Else
                        If snshow = "1" Then
                            lode_rep = "Report288.rdlc"
                        Else
                            ' With bas653 other than "1", TextBox6 is not read: snshow "1" gives
                            ' Report288 and any other value Report40.
                            lode_rep = "Report40.rdlc"
                        End If
                    End If
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then
                ' Same tree as the pattern above, which differs only by needing Column4 shown; the
                ' one different outcome is Report334 instead of Report316 for a non-zero TextBox6.
                If bas733 = "2" Then
                    If bas653 = "1" Then
                        lode_rep = "Report232.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If
                Else
                    If bas653 = "1" Then
                        If snshow = "1" Then
                            lode_rep = "Report294.rdlc"
                        ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                            lode_rep = "Report334.rdlc"
                        Else
                            lode_rep = "Report232.rdlc"
                            lode_rep = "Report324.rdlc"
                        End If
                    Else
                        If snshow = "1" Then
                            lode_rep = "Report288.rdlc"
                        Else
                            lode_rep = "Report40.rdlc"
                        End If
                    End If
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = True And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then
                ' Column5 and Column6 shown on top of the base set with Column11, Column28 and
                ' Column56 hidden. The next pattern is the same with Column28 shown and gives
                ' Report336.
                lode_rep = "Report333.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = True And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = True Then
                lode_rep = "Report336.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = True Then
                If bas653 = "1" Then
                    ' This set is the earlier bas733 pattern with Column28 shown. bas653 "1" gives
                    ' Report293 without reading bas733, snshow or TextBox6.
                    lode_rep = "Report293.rdlc"
                Else
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                If bas653 = "1" Then
                    ' Column56 shown with Column8 and Column9 shown and Column5, Column6 and
                    ' Column11 hidden: bas653 "1" gives Report268, otherwise Report269.
                    lode_rep = "Report268.rdlc"
                Else
                    lode_rep = "Report269.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' Column12 shown with Column4, Column5, Column6 and Column11 hidden and
                    ' Column8 and Column9 shown: bas653 "1" gives Report264, otherwise Report265.
                    lode_rep = "Report264.rdlc"
                Else
                    lode_rep = "Report265.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then
                If bas653 = "1" Then
                    ' bas750 is read only when bas653 is "1": "1" gives Report332 and any other
                    ' value Report331.
                    If bas750 = "1" Then
                        lode_rep = "Report332.rdlc"
                    Else
                        lode_rep = "Report331.rdlc"
                    End If

                Else
                    ' bas653 other than "1" gives Report41 without reading bas750.
                    lode_rep = "Report41.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then
                If bas653 = "1" Then
                    ' Same columns as the bas750 pattern but with Column4 hidden; bas750 is not
                    ' read here, and bas653 picks Report262 or Report220.
                    lode_rep = "Report262.rdlc"
                Else
                    lode_rep = "Report220.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = True Then

                ' Column26 shown is the only difference from the bas750 pattern, which needs it
                ' hidden; no setting is read and the result is always Report193.
                lode_rep = "Report193.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' This test repeats the first column set checked under bas26 = 7, so with
                    ' bas26 = 7 such a grid is settled there and never arrives here. With bas653
                    ' "1", a visible Column56 gives Report267, as it does in that branch.
                    If Column56.Visible = True Then
                        lode_rep = "Report267.rdlc"
                    Else
                        lode_rep = "Report233.rdlc"
                        lode_rep = "Report327.rdlc"
                    End If
                Else
                    ' bas653 other than "1" gives Report42 whether Column56 is shown or not.
                    lode_rep = "Report42.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column8.Visible = False And Column9.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = True And Column6.Visible = True And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False And Column60.Visible = False Then
                ' Needs Column5 and Column6 shown with Column8, Column9 and Column11 hidden;
                ' Column7 and Column10 are not tested.
                If bas653 = "1" Then
                    If snshow = "1" Then
                        lode_rep = "Report294.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                        ' Reached with bas653 "1" and snshow not "1": a non-zero TextBox6 gives
                        ' Report317, zero or empty gives Report318.
                        lode_rep = "Report317.rdlc"
                    Else
                        lode_rep = "Report318.rdlc"
                    End If
                Else
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column8.Visible = False And Column17.Visible = False And Column11.Visible = False And Column5.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False Then
                ' Column4, Column6, Column7, Column9 and Column10 are not tested here. A grid that
                ' fits this set with Column4, Column7 and Column10 shown and Column6 and Column9
                ' hidden meets an earlier pattern first, so this branch only sees grids where one
                ' of those five differs.
                If bas653 = "1" Then
                    lode_rep = "Report306.rdlc"
                Else
                    lode_rep = "Report307.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column8.Visible = False And Column17.Visible = False And Column11.Visible = False And Column5.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False Then
                ' A grid that also fits the later Report54 pattern, Column12 and Column13 shown
                ' with Column8, Column9 and Column11 hidden, lands here first unless one of
                ' Column17, Column21 to Column26, Column28, Column56 or Column57 is visible.
                If bas653 = "1" Then
                    lode_rep = "Report308.rdlc"
                Else
                    lode_rep = "Report309.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' Column56 shown with Column4 hidden; bas653 "1" gives Report297 whatever
                    ' TextBox6 holds. With Column56 hidden the same columns go on to the next
                    ' pattern.
                    If Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report297.rdlc"
                    Else
                        lode_rep = "Report297.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                If bas653 = "1" Then
                    If Val(TextBox6.Text.Trim) <> 0 Then
                        ' With bas653 "1", a non-zero TextBox6 gives Report263 and zero or empty
                        ' gives Report323.
                        lode_rep = "Report263.rdlc"
                    Else
                        lode_rep = "Report323.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = True And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' Column15 and Column19 stand in for Column2 and Column4: bas653 "1" gives
                    ' Report301, otherwise Report43.
                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Differs from the Report39 set only by Column12 being shown.
                lode_rep = "Report44.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                ' The Report44 set with Column8 and Column9 hidden.
                lode_rep = "Report45.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' A non-zero TextBox6 gives Report234 whatever Label2 holds. Only Label2
                    ' non-zero gives Report330, and both zero gives Report319.
                    If Val(TextBox6.Text.Trim) <> 0 And Val(Label2.Text) <> 0 Then
                        lode_rep = "Report234.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) = 0 And Val(Label2.Text) <> 0 Then
                        lode_rep = "Report330.rdlc"

                    ElseIf Val(TextBox6.Text.Trim) <> 0 And Val(Label2.Text) = 0 Then
                        lode_rep = "Report234.rdlc"
                    Else
                        lode_rep = "Report319.rdlc"
                    End If
                Else
                    ' bas653 other than "1" gives Report46 without reading TextBox6 or Label2; the
                    ' next pattern, with Column4 hidden, also gives Report46 in that case.
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                If bas653 = "1" Then
                    ' With Column4 hidden, bas653 alone decides: "1" gives Report242.
                    lode_rep = "Report242.rdlc"
                Else
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' The four patterns from here, with Column13 shown and Column12 hidden, vary only
                ' Column8 with Column9 and Column11: both shown with Column11 hidden gives
                ' Report47, all three shown Report48, Column8 and Column9 hidden with Column11
                ' shown Report49, and all three hidden Report50.
                lode_rep = "Report47.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report48.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report49.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report50.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Any depk other than "0", "1" or 2 leaves lode_rep at its earlier value.
                If depk = "0" Then
                    lode_rep = "Report51.rdlc"

                ElseIf depk = "1" Or depk = 2 Then
                    ' depk "1" and depk 2 share Report186, the same two cases that fill column31
                    ' further up.
                    lode_rep = "Report186.rdlc"

                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column12 and Column13 both shown: Column11 shown gives Report52 with Column8 and
                ' Column9 shown or Report53 with them hidden, and all three hidden gives Report54.
                ' The depk pattern just above covers Column8 and Column9 shown with Column11
                ' hidden.
                lode_rep = "Report52.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report53.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report54.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' With Column14 shown and Column12 and Column13 hidden: Column8 and Column9 shown
                ' with Column11 hidden gives Report56, all three shown Report57, Column8 and
                ' Column9 hidden with Column11 shown Report59, and all hidden Report60.
                lode_rep = "Report56.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report57.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report59.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report60.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column14 and Column12 shown follow the same order: Report61, Report62, Report63
                ' and Report64.
                lode_rep = "Report61.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report62.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report63.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report64.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column14 and Column13 shown follow the same order: Report65, Report66, Report67
                ' and Report68.
                lode_rep = "Report65.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report66.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report67.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report68.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' With Column12, Column13 and Column14 all shown, the order changes: Column8,
                ' Column9 and Column11 all shown gives Report69, Column11 hidden Report70, Column8
                ' and Column9 hidden with Column11 shown Report71, and all hidden Report72.
                lode_rep = "Report69.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report70.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report71.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report72.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' The patterns from here mostly need Column1 hidden. This one is the Report39 set
                ' with Column1 hidden.
                lode_rep = "Report77.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas733 = "2" Then
                    If bas653 = "1" Then
                        ' With bas733 "2" the result is Report78 whatever bas653 holds.
                        lode_rep = "Report78.rdlc"
                    Else
                        lode_rep = "Report78.rdlc"
                    End If
                Else
                    If bas653 = "1" Then
                        If snshow = "1" Then
                            lode_rep = "Report78.rdlc"

                        ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                            ' With bas653 "1", bas733 not "2" and snshow not "1", a non-zero
                            ' TextBox6 gives Report329 and zero gives Report326; every other path
                            ' through this pattern gives Report78.
                            lode_rep = "Report329.rdlc"
                        Else

                            lode_rep = "Report326.rdlc"
                        End If
                    Else
                        If snshow = "1" Then
                            lode_rep = "Report78.rdlc"

                        Else
                            lode_rep = "Report78.rdlc"
                        End If
                    End If
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column43.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = True And Column6.Visible = True And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = True Then
                If bas653 = "1" Then
                    ' Column21, Column5, Column6 and Column28 shown with Column1 hidden. Of all
                    ' the patterns, only this one also needs Column43 hidden. bas653 "1" gives
                    ' Report232, otherwise Report295.
                    lode_rep = "Report232.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                ' Column1 hidden, Column4 shown, Column8 and Column9 hidden, Column11 shown.
                lode_rep = "Report79.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                ' As the pattern above but with Column4 hidden.
                lode_rep = "Report93.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    If Val(Label2.Text.Trim) <> 0 Then
                        ' bas653 "1" with a non-zero Label2 gives Report236.
                        lode_rep = "Report236.rdlc"

                    ElseIf Val(Label2.Text.Trim) = 0 Then

                        lode_rep = "Report237.rdlc"
                        lode_rep = "Report328.rdlc"
                    End If
                Else
                    If Val(Label2.Text.Trim) <> 0 Then
                        ' With bas653 other than "1", both Label2 cases give Report80.
                        lode_rep = "Report80.rdlc"

                    ElseIf Val(Label2.Text.Trim) = 0 Then

                        lode_rep = "Report80.rdlc"
                    End If
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                ' Column1, Column4, Column8, Column9 and Column11 all hidden; no setting is read.
                lode_rep = "Report250.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas733 = "2" Then
                    If bas653 = "1" Then
                        ' With bas733 "2", bas653 "1" gives Report302, otherwise Report251.
                        lode_rep = "Report302.rdlc"
                    Else
                        lode_rep = "Report251.rdlc"
                    End If
                Else
                    If bas653 = "1" Then
                        ' Here an empty bas747 counts as "0". In the branch at 560 only "0" and
                        ' "1" are matched, so an empty value there leaves lode_rep unchanged.
                        If bas747 = "0" Or bas747 = "" Then
                            lode_rep = "Report252.rdlc"
                        ElseIf bas747 = "1" Then

                            lode_rep = "Report315.rdlc"
                        End If
                    Else
                        If bas747 = "0" Then
                            ' bas747 "0" gives Report251, the same layout bas733 "2" gives when
                            ' bas653 is not "1".
                            lode_rep = "Report251.rdlc"
                        ElseIf bas747 = "1" Then

                            lode_rep = "Report313.rdlc"
                        End If
                    End If
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                If bas653 = "1" Then
                    ' Column12 shown with Column4 shown and Column19 hidden. The next pattern
                    ' swaps in Column15 and Column19 for Column2 and Column4 and uses the same two
                    ' layouts, Report259 and Report81.
                    lode_rep = "Report259.rdlc"
                Else
                    lode_rep = "Report81.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = False And Column15.Visible = True And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    lode_rep = "Report259.rdlc"
                Else
                    lode_rep = "Report81.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' Like the Report259 pattern but with Column4 hidden, and Column19 is not
                    ' tested; bas653 "1" gives Report260, otherwise Report261.
                    lode_rep = "Report260.rdlc"
                Else
                    lode_rep = "Report261.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column1 hidden and Column12 shown with Column4 shown: Column11 shown gives
                ' Report82 with Column8 and Column9 shown and Report83 with them hidden; all three
                ' hidden gives Report235 or Report84 by bas653.
                lode_rep = "Report82.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report83.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    lode_rep = "Report235.rdlc"
                Else
                    lode_rep = "Report84.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column1 hidden and Column13 shown: Column8 and Column9 shown with Column11
                ' hidden gives Report85, all three shown Report86, Column8 and Column9 hidden with
                ' Column11 shown Report87, and all hidden Report88.
                lode_rep = "Report85.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report86.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report87.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report88.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Only an exact match of Custom10 with this text selects Report112.
                If Custom10 = "حربه" Then
                    lode_rep = "Report112.rdlc"
                Else
                    lode_rep = "Report89.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column5.Visible = False And Column6.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' Column21, Column12 and Column13 shown with Column4, Column8, Column9 and
                    ' Column11 hidden. Column1 is shown here and hidden in the next pattern; both
                    ' give Report325 for bas653 "1" and Report40 otherwise.
                    lode_rep = "Report325.rdlc"
                Else
                    lode_rep = "Report40.rdlc"
                End If

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column5.Visible = False And Column6.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    lode_rep = "Report325.rdlc"
                Else
                    lode_rep = "Report40.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column1 hidden with Column12 and Column13 shown: Report90 with Column8, Column9
                ' and Column11 all shown, Report91 with Column8 and Column9 hidden and Column11
                ' shown, Report92 with all three hidden. The case with Column8 and Column9 shown
                ' and Column11 hidden is settled by the Custom10 test above.
                lode_rep = "Report90.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report91.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report92.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column2 hidden while Column1, Column12 and Column13 are shown, with Column8 and
                ' Column9 shown and Column11 hidden.
                lode_rep = "Report6.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then
                If bas653 = "1" Then
                    ' Column1 shown and Column2 hidden, Column12 shown, Column13 and Column4
                    ' hidden: bas653 "1" gives Report312, otherwise Report295.
                    lode_rep = "Report312.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then
                If bas653 = "1" Then
                    ' Same columns with Column4 shown: bas653 "1" gives Report320, and any other
                    ' value gives Report295, as in the pattern above.
                    lode_rep = "Report320.rdlc"
                Else
                    lode_rep = "Report295.rdlc"

                End If
            ElseIf bas653 = "1" Then
                lode_rep = "Report232.rdlc"
                lode_rep = "Report324.rdlc"
            Else
                ' A column set that fits no pattern above falls to the bas653 test; any value
                ' other than "1" gives Report40.
                lode_rep = "Report40.rdlc"

            End If

            ' lode_rep is set before the preview is created and cleared right after Show returns.
            ' Anything that reads it must do so while the form is constructed or loaded, since
            ' Show raises Load before returning the first time.
            Dim frm76 As New Form76
            ' The title is set before Show, so it is already in place when the window first
            ' appears.
            frm76.Text = "معاينة فاتورة مبيعات"
            ' Show opens the window modelessly and returns without waiting for it to close, so
            ' this handler finishes while the preview stays open, and another click can open a
            ' second preview.
            frm76.Show()
            lode_rep = ""

        Catch ex As Exception
            ' Any failure lands here. Steps already done stay done: the log entry, and the print
            ' rows written before the failing row, remain. No preview opens.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")

        End Try

    End Sub



End Class
