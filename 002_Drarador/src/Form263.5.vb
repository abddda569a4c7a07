' Prints the current sales invoice. It first logs the print action and removes earlier rows from
' the caltevik staging table. It then reads a per-user settings row and, when use_kind is "0",
' stages one caltevik row for each grid row from 0 to cr11. After that it runs the QR and image
' routines, picks an RDLC layout name into lode_rep from the grid's column visibility and several
' setting fields, and opens a non-modal Form76 preview. Everything happens in one click handler,
' top to bottom, and the order matters: the Leave handler and the staging delete run before the
' log entry and the inserts, and lode_rep is set before Form76 is created and cleared right after
' Show. State is shared through members not declared in this method, such as cr11, depk, snshow,
' lode_rep and the bas fields, which the handler reads or sets.
Partial Public Class Form263
    Inherits Form

    ''' <summary>
    ''' Stages one caltevik row per invoice line, picks an RDLC layout name into lode_rep, then opens
    ''' Form76 for preview. Everything runs inside one Try, so a failure at any step ends at the
    ''' message box, and whatever was already logged or staged before that point stays.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        ' Every local below is declared inside the Try, so none of them can be reached from the
        ' Catch. The Catch reports only ex.Message, and nothing done before the failing step is
        ' rolled back.
        Try
            ' Print_b and PRLOG are set to 1 before the main work and are never reset in this
            ' method, even when the print fails.
            Print_b = 1
            ' This TextBox is never placed on a form and only carries text; its Text starts as "".
            Dim text_C2 As New System.Windows.Forms.TextBox
            Dim dv1 As New DateTimePicker
            ' Holds the invoice total in words, built from TextBox17 only in the use_kind "0"
            ' branch. The same text is staged on every row.
            Dim text_t3 As String
            Dim Number_Row As Integer
            Dim curenrowNumber2 As Integer
            Dim pic1 As String
            Dim txt2dep As String
            Dim TBox1 As String
            ' Declared as String, so the numeric difference assigned in the depk "1" branch is
            ' stored as text; for example, 300 is stored as "300".
            Dim hamza_ajel As String
            Dim txtbody As String
            Dim pic2 As String
            Dim pic1qr As String
            Dim quantity1 As Decimal
            Dim text_tnote As String
            Dim tappreciate1 As String
            Dim qauntitey_return As Decimal
            Dim tkdir As Decimal
            Dim bbk As Integer
            ' Holds the length of tkd1. It is used only to work out how many characters follow the
            ' decimal point.
            Dim bk1 As Integer
            Dim qrcode_number2 As String
            ' Declared as Decimal, so the late-bound difference of Column7 and Column9 is
            ' converted to Decimal on assignment. A cell holding text that is not numeric makes
            ' the subtraction throw, and the print ends in the Catch.
            Dim discount_rate As Decimal
            Dim NotCF6 As String
            Dim dateAA1 As String
            Dim revers As Decimal
            Dim tkd2 As String
            Dim tkd1 As String
            Dim N1re As String
            Dim N2re As String
            ' Val returns Double, and each addition in the summing loop converts the running total
            ' back to Decimal.
            Dim acredata As Decimal
            Dim depka As Decimal
            Dim text_t5 As String
            Dim Column_New1 As String
            Dim Column_New2 As String
            Dim i As Integer
            ' CurrentCell and CurrentRow are Nothing when the grid has no current cell. The
            ' resulting exception goes to the Catch before anything is logged.
            Dim Number_Column As Integer = DataGridView1.CurrentCell.ColumnIndex
            ' The row index is turned into text by ToString and converted back to Integer on
            ' assignment. The summing loop later reuses Number_Row as its counter, so after that
            ' loop it holds cr11 + 1.
            Number_Row = DataGridView1.CurrentRow.Index.ToString
            ' Runs after the current cell is read and before PRLOG, the log entry and any staging.
            ' An exception here leaves Print_b at 1 and PRLOG unchanged, and nothing is written by
            ' this method.
            Lap_datagridveiw1()
            ' Set only after Lap_datagridveiw1 has returned, so a failure before this point leaves
            ' PRLOG as it was while Print_b has already been changed.
            PRLOG = 1
            ' The staged timestamp joins the date from DateTimePicker1 with the time from
            ' DateTimePicker2 in 24-hour form, so 2:05 PM becomes "14:05:00".
            Dim date2 As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            Dim time2 As String = Format((DateTimePicker2.Value), "HH:mm:ss")
            ' The hyphens and colons in these two format strings are literal characters, unlike
            ' the "/" in dateAA1. datasql1 always has the fixed shape yyyy-MM-dd HH:mm:ss, for
            ' example ending in "14:05:00". It is passed near the end of each staging call.
            Dim datasql1 As String = date2 & " " & time2

            ' In a .NET format string, "/" is replaced by the current culture's date separator, so
            ' the printed separator can differ from "/".
            dateAA1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Calls the invoice-number box's Leave handler directly, so its work is done before
            ' that number is read for the log entry.
            ToolStripTextBox1_Leave(sender, e)
            ' Runs before any staging insert in this method, so rows it removes from caltevik are
            ' gone before this invoice's rows are added.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The log entry is written before the staging and preview steps, so a print that later
            ' fails is still logged. The time is stored twice, in 12-hour form with the AM/PM
            ' designator and in 24-hour form. A non-numeric invoice number is logged as 0 by Val.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' The settings query compares hamza1 with this exact text. A settings row whose title
            ' differs by even one character or space is not found, and the empty-string staging
            ' call is used instead.
            Dim text_T1 As String = "فاتورة مبيعات"
            ' The settings rows are filtered on both the invoice title and the current user name,
            ' so each user can have their own row for this invoice type.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            ' query3 and data_adapter3 are not declared in this method, so they are reassigned on
            ' every click. The adapter builds its own connection from the CSUD connection string.
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            ' AddWithValue infers a text parameter from each string. The title and user name are
            ' sent as values alongside query3 rather than pasted into its text.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", text_T1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            ' A new DataSet on each click means Tables(0) holds only the rows returned by this
            ' query. Because data_set3 is not declared here, those rows stay reachable after the
            ' handler returns.
            data_set3 = New DataSet
            ' Fill opens the connection if it is closed and closes it afterwards. If the server
            ' cannot be reached, the exception is raised here, after the log entry has already
            ' been written.
            data_adapter3.Fill(data_set3)
            ' kk3 is -1 when no settings row matches, 0 when exactly one does, and 1 or more when
            ' several do. Only the single-match case is used below.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Staging happens only when use_kind is "0". For any other value no rows are inserted,
            ' yet the QR, image and layout steps still run and the preview still opens.
            If use_kind = "0" Then
                ' dv1 is a new DateTimePicker that is never placed on a form, so its Value is the
                ' moment it was created. dateh and tappreciate1 therefore record when printing
                ' started, not the invoice date from DateTimePicker1.
                dateh = Format(dv1.Value, "yyyy/MM/dd")
                quantity1 = "0"
                qauntitey_return = "0"
                ' acredata starts at 0, so the total built below covers only the rows summed in
                ' this click.
                acredata = "0"
                ' The text "0" converts to Integer 0, so the Column3 sum always starts at the
                ' first grid row.
                bbk = "0"
                ' Sums Column3 over rows 0 through cr11 inclusive, and the same total (acredata)
                ' is staged on every line. A row index past the last grid row throws, and the
                ' print ends in the Catch.
                For Number_Row = bbk To cr11
                    ' Val always reads "." as the decimal point, whatever the culture, so cells of
                    ' 10, 20.5 and 4 total 34.5. When cr11 is -1 the loop body never runs and
                    ' acredata stays 0.
                    acredata = acredata + Val(DataGridView1.Rows(Number_Row).Cells("Column3").Value)
                Next
                ' Reads dv1 again, so this time belongs to the same creation moment as dateh. For
                ' example, 14:05 becomes "02:05" followed by the culture's PM designator.
                tappreciate1 = dv1.Value.ToString("hh:mm tt")
                ' The footer text is printed when bas63 is empty or "0"; any other value blanks
                ' it.
                If bas63 = "" Then
                    text_tnote = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    text_tnote = "برنامج ليبرا للمحاسبة"
                Else
                    ' Any bas63 value other than empty or "0" stages an empty footer text on every
                    ' row.
                    text_tnote = ""
                End If
                ' Val skips spaces, so untrimmed text such as " 50 " still reads as 50. depka is
                ' staged unchanged on every row.
                depka = Val(TextBox40.Text)
                tkdir = Val(Label29.Text.Trim)
                ' Label29 and TextBox17 are added as Val results. For example, 100 and 15 give a
                ' tkdir of 115, which Inse_d receives.
                tkdir = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                ' TextBox17 is read through Val for tkdir, as trimmed text here for the words, and
                ' as trimmed text again in each staging call, so all three uses see the same
                ' entry.
                tkd1 = TextBox17.Text.Trim

                ' The parts before and after the first "." are spelled out separately. For
                ' example, "12.5" gives 12 and 50, while "12.05" goes through Val and gives 12 and
                ' 5.
                If tkd1.Contains(".") Then
                    ' For "12.5", bk1 is 4. With the point at index 2, the fraction length worked
                    ' out below is 4 - 3 = 1.
                    bk1 = tkd1.Length
                    ' The large upper bound is only a ceiling. Contains has already confirmed that
                    ' a "." exists, so Exit For is reached at its index before Substring can run
                    ' past the end of tkd1.
                    For i44 As Integer = 0 To 10000000
                        If tkd1.Substring(i44, 1) = "." Then
                            ' a1 is everything before the first point. For ".5" it is "", which
                            ' Val reads as 0, so the integer words come from Get_String_A(0).
                            Dim a1 As String = tkd1.Substring(0, i44)
                            ' tkd2 is everything after the first point: "12.05" gives "05" and
                            ' "12.5" gives "5". "12." gives "", which matches neither length test
                            ' and reaches Val as 0.
                            tkd2 = tkd1.Substring(i44 + 1, bk1 - (i44 + 1))
                            ' Two-digit fractions go through Val and back to text, so "05" becomes
                            ' "5" and "50" stays "50". Three or more digits, such as "505", match
                            ' neither test and are spelled as 505.
                            If tkd2.Length = 2 Then
                                tkd2 = Val(tkd2)
                            ElseIf tkd2.Length = 1 Then
                                ' A single digit gets a trailing zero, so "5" becomes "50" and
                                ' 12.5 is spelled with 50 as its fraction part.
                                tkd2 = tkd2 & "0"
                            End If
                            ' Both parts go through Get_String_A separately, each as the Double
                            ' returned by Val. A non-numeric part becomes 0 rather than throwing.
                            N1re = Get_String_A(Val(a1))
                            N2re = Get_String_A(Val(tkd2))
                            ' The resulting text is: the integer words, the ComboBox3 text, the
                            ' Arabic conjunction و, the fraction words, and then bas511.
                            text_t3 = N1re & " " & ComboBox3.Text & " و " & N2re & " " & bas511

                            ' Exit For stops at the first point, so a second "." stays inside
                            ' tkd2. "1.2.3" gives a tkd2 of "2.3", three characters long, which
                            ' Val then reads as 2.3.
                            Exit For
                        End If
                    Next
                Else
                    ' Without a decimal point, the whole TextBox17 value is spelled out and
                    ' followed by the ComboBox3 text, with no fraction part.
                    text_t3 = Get_String_A(Val(TextBox17.Text.Trim))
                    ' An empty TextBox17 gives Val 0, so Get_String_A receives 0 and text_t3 is
                    ' its result followed by the ComboBox3 text.
                    text_t3 = text_t3 & " " & ComboBox3.Text
                End If
                ' Called once per print, before any per-row insert. It receives the invoice label,
                ' the ToolStripComboBox3 text, dateh, tkdir and tappreciate1 in two positions.
                ' When use_kind is not "0" it is not called at all.
                Inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, tappreciate1, tkdir, tappreciate1)
                ' For example, invoice number 15 is staged as "( 15 )".
                TBox1 = "( " & ToolStripTextBox1.Text & " )"

                ' When depk is "1", txtbody gets the unpaid-status text and hamza_ajel gets the
                ' outstanding amount. When depk is 2, txtbody gets that amount instead and
                ' hamza_ajel is "0". For example, Label99 500 and Label41 200 give 300 in either
                ' case. For any other depk value, txt2dep, txtbody and hamza_ajel stay Nothing and
                ' are staged that way.
                If depk = "1" Then
                    ' txt2dep takes Label41 as raw text, unlike the Val-converted amounts beside
                    ' it, so it is staged exactly as displayed, separators included.
                    txt2dep = Label41.Text
                    txtbody = "غير مسددة"
                    ' Val reads digits only up to the first character it cannot parse, so a label
                    ' showing "1,250.00" counts as 1, and empty text counts as 0.
                    hamza_ajel = Val(Label99.Text) - Val(Label41.Text)
                ElseIf depk = 2 Then
                    txt2dep = Label41.Text
                    txtbody = Val(Label99.Text) - Val(Label41.Text)
                    hamza_ajel = "0"
                End If
                ' nline is not declared here. It is set to Environment.NewLine before it is used
                ' to stack text in pic1qr and in the item cells.
                nline = Environment.NewLine
                ' i has not been assigned yet, so it is 0 here. The VAT label therefore uses the
                ' rate from the first grid row, not from each line.
                revers = Val(DataGridView1.Rows(i).Cells("Column29").Value)


                ' For example, a rate of 15 gives "%ضريبة القيمة المضافة 15 ", with the trailing
                ' space kept.
                pic1 = "%ضريبة القيمة المضافة " & revers & " "
                ' The first three ComboBox21 entries share bas769 and the fourth uses bas773. Any
                ' other text leaves pic2 Nothing on every staged row.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    ' ComboBox21 is read once, before the row loop, so every staged row carries
                    ' the same pic2.
                    pic2 = bas769
                ElseIf ComboBox21.Text = "الصادرات" Then
                    pic2 = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى منشأة" Then
                    pic2 = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى فرد" Then
                    pic2 = bas773
                End If
                nline = Environment.NewLine
                ' bas765 empty or "1" takes TextBox44, "2" takes Label111, and "3" puts both on
                ' two lines. Any other value leaves pic1qr Nothing.
                If bas765 = "" Or bas765 = "1" Then
                    pic1qr = TextBox44.Text.Trim
                ElseIf bas765 = "2" Then
                    pic1qr = Label111.Text
                ElseIf bas765 = "3" Then
                    ' For example, TextBox44 "A" and Label111 "B" give "A", a line break, then "B"
                    ' in one QR text value.
                    pic1qr = TextBox44.Text.Trim & nline & Label111.Text
                End If
                ' The text "0" converts to Integer 0, so the staging loop covers the same rows, 0
                ' through cr11, as the Column3 sum above.
                curenrowNumber2 = "0"
                ' Walks rows 0 through cr11 inclusive with one staging insert per row. i is reused
                ' here after its earlier use for the VAT rate.
                For i = curenrowNumber2 To cr11
                    ' This is a late-bound subtraction of the two cell values; for example, 100
                    ' and 90 give 10. The result is rounded when staged by
                    ' CDbl(discount_rate.ToString(countn)). With a countn of "0.00", 10.456
                    ' becomes 10.46.
                    discount_rate = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                    ' bas136 "3" stacks Column2 over Column15 and Column4 over Column19. bas136
                    ' "2" uses only Column15 and Column19. Any other value uses only Column2 and
                    ' Column4.
                    If bas136 = "3" Then
                        ' Stacking uses nline, so with bas136 "3" an item cell has two lines. A
                        ' bas142 of "1" adds two more lines below them.
                        Column_New1 = DataGridView1.Rows(i).Cells("Column2").Value & nline & DataGridView1.Rows(i).Cells("Column15").Value
                        Column_New2 = DataGridView1.Rows(i).Cells("Column4").Value & nline & DataGridView1.Rows(i).Cells("Column19").Value
                    ElseIf bas136 = "2" Then
                        Column_New1 = DataGridView1.Rows(i).Cells("Column15").Value
                        Column_New2 = DataGridView1.Rows(i).Cells("Column19").Value
                    Else
                        Column_New1 = DataGridView1.Rows(i).Cells("Column2").Value
                        Column_New2 = DataGridView1.Rows(i).Cells("Column4").Value
                    End If
                    ' When bas142 is "1", the labelled values of Column22, Column23, Column61 and
                    ' Column57 are appended under whatever item text the bas136 choice produced.
                    If bas142 = "1" Then
                        ' For example, Column22 100, Column23 200, Column61 5 and Column57 3 give
                        ' the width and height labels with 100 and 200 on one line, then the
                        ' thickness and count labels with 5 and 3 on the next.
                        NotCF6 = "الابعاد = العرض : " & DataGridView1.Rows(i).Cells("Column22").Value & " \ " & "الارتفاع" & " : " & DataGridView1.Rows(i).Cells("Column23").Value & nline & "السماكة" & " : " & DataGridView1.Rows(i).Cells("Column61").Value & " \ " & "العدد" & " : " & DataGridView1.Rows(i).Cells("Column57").Value
                        Column_New1 = Column_New1 & nline & NotCF6
                    End If
                    ' This test reads only column visibility, never the row, so it is true for
                    ' every row or for none. When it is false, text_C2 keeps its initial empty
                    ' Text and text_t5 is "" on every staged row.
                    If (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = True) And (Column56.Visible = True) And (Column22.Visible = False) And (Column23.Visible = False) Then
                        ' Built from this row's Column2, then a line break and a space before the
                        ' labelled Column21 value, then another line break and space before
                        ' bas180, " : " and Column56.
                        text_C2.Text = DataGridView1.Rows(i).Cells("Column2").Value & nline & " " & "اللون : " & DataGridView1.Rows(i).Cells("Column21").Value & nline & " " & bas180 & " : " & DataGridView1.Rows(i).Cells("Column56").Value
                    End If
                    ' text_t5 copies text_C2 on every row. When the visibility test is true, each
                    ' row gets its own three-line text, because text_C2 is rebuilt from that row's
                    ' cells first.
                    text_t5 = text_C2.Text
                    ' Fields hamza1..hamza13 are taken from the settings row only when exactly one
                    ' row matched. With no match or several matches, those 13 arguments are sent
                    ' as empty strings. Both calls are otherwise identical and positional, so any
                    ' argument added, removed or reordered must be changed in both.
                    If kk3 = "0" Then
                        ' kk3 is 0 here, so this is always the single matching settings row.
                        ' data_row is not declared in this method, so it still holds that row
                        ' after the click ends.
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' Values that do not depend on i, such as acredata, depka, text_t3, TBox1,
                        ' dateAA1, datasql1, pic1, pic2 and pic1qr, repeat on every staged row.
                        ' The Column cells, Column_New1, Column_New2 and text_t5 change per row.
                        ' The Column29 rate is sent with "%" appended, so 15 becomes "15%". The
                        ' discount is formatted with countn and parsed back by CDbl.
                        Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, pic1qr, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows(i).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column28").Value, fiushow, DataGridView1.Rows(i).Cells("Column60").Value, DataGridView1.Rows(i).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, 0, DataGridView1.Rows(i).Cells("Column43").Value, text_t5, DataGridView1.Rows(i).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column23").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column25").Value, hamza_ajel, txtbody, txt2dep, CDbl(discount_rate.ToString(countn)), bas60, bas59, qrcode_number2, text_tnote, depka, acredata, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, dateAA1, ComboBox1.Text, TextBox3.Text.Trim, TBox1, sbname, TextBox2.Text.Trim, text_t3, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column10").Value, DataGridView1.Rows(i).Cells("Column9").Value, DataGridView1.Rows(i).Cells("Column8").Value, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column19").Value, Column_New2, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column12").Value, Column_New1, DataGridView1.Rows(i).Cells("Column1").Value, pic1, 0, Val(TextBox6.Text.Trim), bas45, "", "", pic2, "", datasql1, DataGridView1.Rows(i).Cells("Column29").Value & "%", DataGridView1.Rows(i).Cells("Column49").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Apart from its first 13 empty strings, this call matches the one above
                        ' argument for argument, so each staged row carries the same invoice and
                        ' line data whether or not a settings row was found.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, pic1qr, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows(i).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column28").Value, fiushow, DataGridView1.Rows(i).Cells("Column60").Value, DataGridView1.Rows(i).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, 0, DataGridView1.Rows(i).Cells("Column43").Value, text_t5, DataGridView1.Rows(i).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column23").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column25").Value, hamza_ajel, txtbody, txt2dep, CDbl(discount_rate.ToString(countn)), bas60, bas59, qrcode_number2, text_tnote, depka, acredata, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, dateAA1, ComboBox1.Text, TextBox3.Text.Trim, TBox1, sbname, TextBox2.Text.Trim, text_t3, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column10").Value, DataGridView1.Rows(i).Cells("Column9").Value, DataGridView1.Rows(i).Cells("Column8").Value, DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column19").Value, Column_New2, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column12").Value, Column_New1, DataGridView1.Rows(i).Cells("Column1").Value, pic1, 0, Val(TextBox6.Text.Trim), bas45, "", "", pic2, "", datasql1, DataGridView1.Rows(i).Cells("Column29").Value & "%", DataGridView1.Rows(i).Cells("Column49").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            End If
            ' Runs after all staging inserts. bas764 "0" selects qr02, and every other value,
            ' including empty, selects qr01.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
            ' All three calls receive the same invoice title that was used for the settings
            ' lookup.
            R_print_photo(text_T1)
            ' R_print_photo1 and R_print_photoQR follow R_print_photo in this fixed order, all
            ' before the layout is chosen. An exception in any of them skips the layout choice and
            ' the preview.
            R_print_photo1(text_T1)
            R_print_photoQR(text_T1)

            ' When bas26 is 7, there is a separate three-way choice. Otherwise the ElseIf chain
            ' below is tested top to bottom and the first matching column-visibility pattern wins.
            ' Each test is exact, so showing or hiding a single column can move the print to a
            ' different layout or to the final fallback.
            If bas26 = 7 Then
                ' With Column8 and Column9 hidden, bas653 "1" picks Report267 when Column56 is
                ' shown and Report271 when it is not; any other bas653 picks Report322. Every
                ' other grid under bas26 = 7 prints with Report321.
                If (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        If Column56.Visible Then
                            lode_rep = "Report267.rdlc"
                        Else
                            lode_rep = "Report271.rdlc"
                        End If
                    Else
                        lode_rep = "Report322.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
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
            Else
                ' This is the first Column1-hidden grid tested: Column25, Column12, Column13,
                ' Column22 and Column23 shown, with Column21 hidden. It also meets every condition
                ' of the later pattern that picks Report112 or Report89, so it must stay above
                ' that one for Report190 to be chosen.
                If (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = True) And (Column12.Visible = True) And (Column13.Visible = True) And (Column21.Visible = False) And (Column22.Visible = True) And (Column23.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column17.Visible = False) And (Column11.Visible = False) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) Then
                    lode_rep = "Report190.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' This grid needs Column11 shown together with Column8 and Column9. The same
                    ' grid with Column11 hidden falls through to the Column56 and Column28
                    ' patterns below.
                    lode_rep = "Report39.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = True) And (Column56.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column55.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column27.Visible = False) And (Column28.Visible = False) Then
                    ' This grid also satisfies a later, broader pattern (the one leading to
                    ' Report267, Report327 or Report42). Because the chain takes the first match,
                    ' this branch must stay above that one, or Report257 and Report258 can never
                    ' be chosen.
                    If bas653 = "1" Then
                        lode_rep = "Report257.rdlc"
                    Else
                        lode_rep = "Report258.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) And (Column28.Visible = False) Then
                    ' This pattern requires Column56 and Column28 hidden, while the later patterns
                    ' leading to Report293 and Report268 require one of them shown, so none of
                    ' them overlap. bas733 "2" ignores snshow and TextBox6. Otherwise snshow "1"
                    ' is checked before TextBox6.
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
                            Else
                                ' For bas653 "1" without snshow, a non-zero TextBox6 amount
                                ' selects its own layout.
                                If Val(TextBox6.Text.Trim) <> 0 Then
                                    ' Report316 is the non-zero TextBox6 layout for this
                                    ' Column4-shown grid. The Column4-hidden grid below picks
                                    ' Report334 in the same case.
                                    lode_rep = "Report316.rdlc"
                                Else
                                    lode_rep = "Report232.rdlc"
                                    ' The Report232 assignment just above is replaced at once, so
                                    ' this case ends with Report324.rdlc.
                                    lode_rep = "Report324.rdlc"
                                End If
                            End If
                        Else
                            If snshow = "1" Then
                                ' For bas653 other than "1", only snshow matters here: "1" gives
                                ' Report288 and any other value gives Report40.
                                lode_rep = "Report288.rdlc"
                            Else
                                lode_rep = "Report40.rdlc"
                            End If
                        End If
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) And (Column28.Visible = False) Then
                    ' These choices are the same as in the previous branch, including Report324
                    ' when TextBox6 is zero, except that this grid has Column4 hidden and a
                    ' non-zero TextBox6 picks Report334.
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
                            Else
                                If Val(TextBox6.Text.Trim) <> 0 Then
                                    lode_rep = "Report334.rdlc"
                                Else
                                    lode_rep = "Report232.rdlc"
                                    lode_rep = "Report324.rdlc"
                                End If
                            End If
                        Else
                            If snshow = "1" Then
                                lode_rep = "Report288.rdlc"
                            Else
                                lode_rep = "Report40.rdlc"
                            End If
                        End If
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = True) And (Column6.Visible = True) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) And (Column28.Visible = False) Then
                    ' Column5 and Column6 shown together with Column8 and Column9 picks Report333
                    ' when Column28 is hidden. The next pattern is identical except that Column28
                    ' is shown, and it picks Report336. Neither looks at bas653.
                    lode_rep = "Report333.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = True) And (Column6.Visible = True) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) And (Column28.Visible = True) Then
                    lode_rep = "Report336.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) And (Column28.Visible = True) Then
                    If bas653 = "1" Then
                        ' bas653 "1" picks Report293 without looking at snshow. Otherwise snshow
                        ' "1" gives Report288 and any other value gives Report40.
                        lode_rep = "Report293.rdlc"
                    Else
                        If snshow = "1" Then
                            lode_rep = "Report288.rdlc"
                        Else
                            lode_rep = "Report40.rdlc"
                        End If
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Column56 shown with Column8 and Column9 shown gives Report268 for bas653
                        ' "1" and Report269 otherwise. Column28 is not tested, so it may be shown
                        ' or hidden here.
                        lode_rep = "Report268.rdlc"
                    Else
                        lode_rep = "Report269.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Column12 shown and Column4 hidden, with Column8 and Column9 shown, land
                        ' here. A later pattern that adds only a hidden Column19 to these same
                        ' conditions never reaches its own branch for such grids, because this one
                        ' is tested first.
                        lode_rep = "Report264.rdlc"
                    Else
                        lode_rep = "Report265.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column17.Visible = False) And (Column11.Visible = True) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) Then
                    ' This pattern and the next two (leading to Report262/Report220 and Report193)
                    ' all require Column11 shown and differ only in Column4 and Column26. For that
                    ' reason they never overlap with each other or with the broader
                    ' Column11-hidden pattern after them.
                    If bas653 = "1" Then
                        ' bas750 "1" picks Report332. Any other value, including empty, picks
                        ' Report331.
                        If bas750 = "1" Then
                            lode_rep = "Report332.rdlc"
                        Else
                            lode_rep = "Report331.rdlc"
                        End If
                    Else
                        lode_rep = "Report41.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column17.Visible = False) And (Column11.Visible = True) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) Then
                    If bas653 = "1" Then
                        lode_rep = "Report262.rdlc"
                    Else
                        lode_rep = "Report220.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column17.Visible = False) And (Column11.Visible = True) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = True) Then
                    ' The only difference from the first of these three patterns is that Column26
                    ' is shown, and bas653 is not consulted for this layout.
                    lode_rep = "Report193.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' This pattern also matches the earlier, more specific grid with Column21 and
                    ' Column56 shown, which picks Report257 or Report258. Moving this branch
                    ' higher would shadow that one.
                    If bas653 = "1" Then
                        If Column56.Visible Then
                            lode_rep = "Report267.rdlc"
                        Else
                            lode_rep = "Report233.rdlc"
                            ' The Report233 assignment just above is replaced at once, so a hidden
                            ' Column56 ends with Report327.rdlc when bas653 is "1".
                            lode_rep = "Report327.rdlc"
                        End If
                    Else
                        ' Any bas653 other than "1" gets Report42, whether Column56 is shown or
                        ' hidden.
                        lode_rep = "Report42.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = False) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column8.Visible = False) And (Column9.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column18.Visible = False) And (Column5.Visible = True) And (Column6.Visible = True) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column28.Visible = False) And (Column60.Visible = False) Then
                    ' Column5 and Column6 are shown with Column8 and Column9 hidden; Column7 and
                    ' Column10 are not tested. For bas653 "1", snshow "1" gives Report294,
                    ' otherwise a non-zero TextBox6 gives Report317 and zero gives Report318.
                    ' Other bas653 values use snshow alone to pick Report288 or Report40.
                    If bas653 = "1" Then
                        If snshow = "1" Then
                            lode_rep = "Report294.rdlc"
                        Else
                            If Val(TextBox6.Text.Trim) <> 0 Then
                                lode_rep = "Report317.rdlc"
                            Else
                                lode_rep = "Report318.rdlc"
                            End If
                        End If
                    Else
                        If snshow = "1" Then
                            lode_rep = "Report288.rdlc"
                        Else
                            lode_rep = "Report40.rdlc"
                        End If
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = True) And (Column56.Visible = True) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column8.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column5.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column28.Visible = False) Then
                    ' A grid here that also has Column4, Column7 and Column10 shown and Column6
                    ' and Column9 hidden already met the earlier pattern leading to Report267,
                    ' Report327 or Report42. This branch therefore sees only grids that differ
                    ' from that pattern in one of those columns.
                    If bas653 = "1" Then
                        lode_rep = "Report306.rdlc"
                    Else
                        lode_rep = "Report307.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column21.Visible = False) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column8.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column5.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column28.Visible = False) Then
                    ' Column12 and Column13 are shown with Column21 and Column56 hidden. Column4
                    ' is not tested. bas653 "1" gives Report308 and any other value gives
                    ' Report309.
                    If bas653 = "1" Then
                        lode_rep = "Report308.rdlc"
                    Else
                        lode_rep = "Report309.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column56.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' For a grid with Column56 shown and Column4 hidden, both TextBox6 outcomes
                    ' give Report297, so the amount makes no difference. Other bas653 values give
                    ' Report42.
                    If bas653 = "1" Then
                        If Val(TextBox6.Text.Trim) <> 0 Then
                            lode_rep = "Report297.rdlc"
                        Else
                            lode_rep = "Report297.rdlc"
                        End If
                    Else
                        lode_rep = "Report42.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' A grid meeting these conditions with Column56 shown has already matched the
                    ' previous branch, so this one sees only Column56 hidden. For bas653 "1", a
                    ' non-zero TextBox6 gives Report263 and zero gives Report323. Other values
                    ' give Report42.
                    If bas653 = "1" Then
                        If Val(TextBox6.Text.Trim) <> 0 Then
                            lode_rep = "Report263.rdlc"
                        Else
                            lode_rep = "Report323.rdlc"
                        End If
                    Else
                        lode_rep = "Report42.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Report301 and Report43 are also the outcomes of the next pattern, which
                        ' shows Column15 and Column19 in place of Column2.
                        lode_rep = "Report301.rdlc"
                    Else
                        lode_rep = "Report43.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = False) And (Column15.Visible = True) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        lode_rep = "Report301.rdlc"
                    Else
                        lode_rep = "Report43.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' With Column12 and Column11 shown, Column8 and Column9 shown give Report44
                    ' here, and both hidden give Report45 in the next branch. bas653 is not
                    ' consulted.
                    lode_rep = "Report44.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report45.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) And (Column21.Visible = False) Then
                    If bas653 = "1" Then
                        ' A non-zero TextBox6 gives Report234 whatever Label2 holds. If only
                        ' Label2 is non-zero, the result is Report330. If both are zero, the
                        ' result is Report319.
                        If (Val(TextBox6.Text.Trim) <> 0) And (Val(Label2.Text) <> 0) Then
                            lode_rep = "Report234.rdlc"
                        ElseIf (Val(TextBox6.Text.Trim) = 0) And (Val(Label2.Text) <> 0) Then
                            lode_rep = "Report330.rdlc"
                        ElseIf (Val(TextBox6.Text.Trim) <> 0) And (Val(Label2.Text) = 0) Then
                            lode_rep = "Report234.rdlc"
                        Else
                            lode_rep = "Report319.rdlc"
                        End If
                    Else
                        ' In this branch and the next two, any bas653 other than "1" prints with
                        ' Report46.
                        lode_rep = "Report46.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) And (Column21.Visible = True) Then
                    ' This is the same grid as the previous branch but with Column21 shown. The
                    ' only difference is that the both-zero case picks Report360.
                    If bas653 = "1" Then
                        If (Val(TextBox6.Text.Trim) <> 0) And (Val(Label2.Text) <> 0) Then
                            lode_rep = "Report234.rdlc"
                        ElseIf (Val(TextBox6.Text.Trim) = 0) And (Val(Label2.Text) <> 0) Then
                            lode_rep = "Report330.rdlc"
                        ElseIf (Val(TextBox6.Text.Trim) <> 0) And (Val(Label2.Text) = 0) Then
                            lode_rep = "Report234.rdlc"
                        Else
                            lode_rep = "Report360.rdlc"
                        End If
                    Else
                        lode_rep = "Report46.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Column12 shown and Column4 hidden, with Column8 and Column9 hidden, give
                        ' Report242 for bas653 "1". Unlike the two branches above, Column21 is not
                        ' tested.
                        lode_rep = "Report242.rdlc"
                    Else
                        lode_rep = "Report46.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' The four Column13 patterns differ only in Column8 and Column9, both shown or
                    ' both hidden, and in Column11. Shown with Column11 hidden gives Report47,
                    ' shown with Column11 shown gives Report48, hidden with Column11 shown gives
                    ' Report49, and all three hidden gives Report50.
                    lode_rep = "Report47.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report48.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report49.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report50.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' Any depk other than "0", "1" or 2 leaves lode_rep holding whatever it held
                    ' before this click.
                    If depk = "0" Then
                        ' A click that reaches the end of this method sets lode_rep to "", so the
                        ' value kept for another depk is "" unless an earlier click failed after
                        ' its layout was chosen.
                        lode_rep = "Report51.rdlc"
                    ElseIf (depk = "1") Or (depk = 2) Then
                        lode_rep = "Report186.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' With Column12 and Column13 both shown, Column8 and Column9 shown with
                    ' Column11 shown give Report52. Both hidden with Column11 shown give Report53,
                    ' and with Column11 hidden give Report54.
                    lode_rep = "Report52.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report53.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report54.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' The Column14 patterns follow the same Column8, Column9 and Column11 scheme.
                    ' With Column12 and Column13 hidden, they give Report56, Report57, Report59
                    ' and Report60.
                    lode_rep = "Report56.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report57.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report59.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report60.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' With Column14 and Column12 shown and Column13 hidden, the same scheme gives
                    ' Report61, Report62, Report63 and Report64.
                    lode_rep = "Report61.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report62.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report63.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report64.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' With Column14 and Column13 shown and Column12 hidden, the same scheme gives
                    ' Report65, Report66, Report67 and Report68.
                    lode_rep = "Report65.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report66.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report67.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report68.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' With Column14, Column12 and Column13 all shown, the scheme gives Report69
                    ' for Column8, Column9 and Column11 shown, and Report70 with Column11 hidden.
                    ' Report71 and Report72 are the matching layouts with Column8 and Column9
                    ' hidden.
                    lode_rep = "Report69.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report70.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report71.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = True) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report72.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' This is the first plain Column1-hidden grid: Column8, Column9 and Column11
                    ' shown give Report77. The next pattern, with Column11 hidden, starts the
                    ' Report78 choice.
                    lode_rep = "Report77.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' Report78 is chosen in every case except one: bas733 not "2", bas653 "1" and
                    ' snshow not "1". In that case the TextBox6 amount decides between Report329
                    ' and Report326.
                    If bas733 = "2" Then
                        If bas653 = "1" Then
                            lode_rep = "Report78.rdlc"
                        Else
                            lode_rep = "Report78.rdlc"
                        End If
                    Else
                        If bas653 = "1" Then
                            If snshow = "1" Then
                                lode_rep = "Report78.rdlc"
                            Else
                                If Val(TextBox6.Text.Trim) <> 0 Then
                                    lode_rep = "Report329.rdlc"
                                Else
                                    lode_rep = "Report326.rdlc"
                                End If
                            End If
                        Else
                            If snshow = "1" Then
                                lode_rep = "Report78.rdlc"
                            Else
                                lode_rep = "Report78.rdlc"
                            End If
                        End If
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column21.Visible = True) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column29.Visible = False) And (Column43.Visible = False) And (Column10.Visible = True) And (Column44.Visible = False) And (Column49.Visible = False) And (Column55.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column18.Visible = False) And (Column5.Visible = True) And (Column6.Visible = True) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column27.Visible = False) And (Column28.Visible = True) Then
                    ' Column1 hidden, with Column5, Column6 and Column28 shown and Column8 and
                    ' Column9 hidden, gives Report232 or Report295. This pattern tests many more
                    ' columns, so showing any of the extra listed columns, such as Column29 or
                    ' Column49, sends the grid further down the chain.
                    If bas653 = "1" Then
                        lode_rep = "Report232.rdlc"
                    Else
                        lode_rep = "Report295.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' With Column1 hidden, Column11 shown and Column8 and Column9 hidden, Column4
                    ' shown gives Report79 here and Column4 hidden gives Report93 in the next
                    ' branch.
                    lode_rep = "Report79.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report93.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' For bas653 "1", the Label2 amount decides: non-zero gives Report236, and
                        ' zero ends with Report328 after the Report237 assignment is replaced.
                        ' These two tests cover every Label2 value, so lode_rep is always set in
                        ' this branch.
                        If Val(Label2.Text.Trim) <> 0 Then
                            lode_rep = "Report236.rdlc"
                        ElseIf Val(Label2.Text.Trim) = 0 Then
                            lode_rep = "Report237.rdlc"
                            lode_rep = "Report328.rdlc"
                        End If
                    Else
                        If Val(Label2.Text.Trim) <> 0 Then
                            ' Any bas653 other than "1" gets Report80 whatever Label2 holds.
                            lode_rep = "Report80.rdlc"
                        ElseIf Val(Label2.Text.Trim) = 0 Then
                            lode_rep = "Report80.rdlc"
                        End If
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' Column1 and Column4 hidden, with Column12, Column8, Column9 and Column11
                    ' hidden, give Report250 without looking at any setting.
                    lode_rep = "Report250.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' bas733 "2" does not look at bas747 and chooses Report302 or Report251 from
                    ' bas653 alone.
                    If bas733 = "2" Then
                        If bas653 = "1" Then
                            lode_rep = "Report302.rdlc"
                        Else
                            lode_rep = "Report251.rdlc"
                        End If
                    Else
                        If bas653 = "1" Then
                            ' A bas747 other than "", "0" or "1" leaves lode_rep holding whatever
                            ' it held before this click.
                            If bas747 = "0" Or bas747 = "" Then
                                lode_rep = "Report252.rdlc"
                            ElseIf bas747 = "1" Then
                                lode_rep = "Report315.rdlc"
                            End If
                        Else
                            If bas747 = "0" Or bas747 = "" Then
                                lode_rep = "Report251.rdlc"
                            ElseIf bas747 = "1" Then
                                lode_rep = "Report313.rdlc"
                            End If
                        End If
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' This grid and the next one, which shows Column15 and Column19 in place
                        ' of Column2 and Column4, both give Report259 for bas653 "1" and Report81
                        ' otherwise.
                        lode_rep = "Report259.rdlc"
                    Else
                        lode_rep = "Report81.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = False) And (Column15.Visible = True) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        lode_rep = "Report259.rdlc"
                    Else
                        lode_rep = "Report81.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Column1 hidden, Column12 shown and Column4 hidden, with Column8 and
                        ' Column9 shown, give Report260 for bas653 "1" and Report261 otherwise.
                        lode_rep = "Report260.rdlc"
                    Else
                        lode_rep = "Report261.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' With Column1 hidden and Column12 and Column11 shown, Column8 and Column9
                    ' shown give Report82 here, and both hidden give Report83 in the next branch.
                    lode_rep = "Report82.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report83.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' This grid has Column11 hidden and Column8 and Column9 hidden. bas653 "1"
                        ' gives Report235 and any other value gives Report84.
                        lode_rep = "Report235.rdlc"
                    Else
                        lode_rep = "Report84.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' The Column1-hidden, Column13-shown patterns give Report85 for Column8 and
                    ' Column9 shown with Column11 hidden, and Report86 with Column11 shown. With
                    ' Column8 and Column9 hidden they give Report87 and Report88 in the same
                    ' order.
                    lode_rep = "Report85.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report86.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report87.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = False) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report88.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column21.Visible = True) And (Column56.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Both bas653 outcomes give Report349 for this grid.
                        lode_rep = "Report349.rdlc"
                    Else
                        lode_rep = "Report349.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' One specific Custom10 value selects Report112, and every other value gets
                    ' Report89.
                    If Custom10 = "النخيل" Then
                        lode_rep = "Report112.rdlc"
                    Else
                        lode_rep = "Report89.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column21.Visible = True) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Column1 shown, with Column12, Column13 and Column21 shown and Column4
                        ' hidden, gives Report325 for bas653 "1" and Report40 otherwise. The next
                        ' pattern is the same grid with Column1 hidden.
                        lode_rep = "Report325.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column21.Visible = True) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    If bas653 = "1" Then
                        ' Two specific Master_acc_code values select Report343, and every other
                        ' account gets Report342.
                        If (Master_acc_code = "A101813") Or (Master_acc_code = "A100300") Then
                            lode_rep = "Report343.rdlc"
                        Else
                            lode_rep = "Report342.rdlc"
                        End If
                    Else
                        ' Any bas653 other than "1" gets Report40, whatever the account code.
                        lode_rep = "Report40.rdlc"
                    End If
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    ' With Column1 hidden and Column12 and Column13 shown, Column11 shown with
                    ' Column8 and Column9 shown gives Report90, and with both hidden gives
                    ' Report91. Column11 hidden with both hidden gives Report92.
                    lode_rep = "Report90.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = True) Then
                    lode_rep = "Report91.rdlc"
                ElseIf (Column1.Visible = False) And (Column2.Visible = True) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    lode_rep = "Report92.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = False) And (Column15.Visible = False) And (Column12.Visible = True) And (Column13.Visible = True) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column5.Visible = False) And (Column6.Visible = False) And (Column7.Visible = True) And (Column8.Visible = True) And (Column9.Visible = True) And (Column10.Visible = True) And (Column11.Visible = False) Then
                    ' This is the only pattern here with Column1 shown and Column2 hidden while
                    ' Column12 and Column13 are both shown. It picks Report6 without looking at
                    ' any setting.
                    lode_rep = "Report6.rdlc"
                ElseIf (Column1.Visible = True) And (Column2.Visible = False) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column21.Visible = False) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = False) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column29.Visible = False) And (Column10.Visible = True) And (Column44.Visible = False) And (Column49.Visible = False) And (Column55.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column27.Visible = False) And (Column28.Visible = False) Then
                    If bas653 = "1" Then
                        ' The next pattern is identical except that Column4 is shown. For bas653
                        ' "1" the two give Report312 and Report320 respectively, and both give
                        ' Report295 otherwise.
                        lode_rep = "Report312.rdlc"
                    Else
                        lode_rep = "Report295.rdlc"
                    End If
                ElseIf (Column1.Visible = True) And (Column2.Visible = False) And (Column15.Visible = False) And (Column25.Visible = False) And (Column12.Visible = True) And (Column13.Visible = False) And (Column21.Visible = False) And (Column56.Visible = False) And (Column22.Visible = False) And (Column23.Visible = False) And (Column57.Visible = False) And (Column3.Visible = True) And (Column14.Visible = False) And (Column4.Visible = True) And (Column19.Visible = False) And (Column7.Visible = True) And (Column8.Visible = False) And (Column9.Visible = False) And (Column29.Visible = False) And (Column10.Visible = True) And (Column44.Visible = False) And (Column49.Visible = False) And (Column55.Visible = False) And (Column17.Visible = False) And (Column11.Visible = False) And (Column18.Visible = False) And (Column5.Visible = False) And (Column6.Visible = False) And (Column20.Visible = False) And (Column24.Visible = False) And (Column26.Visible = False) And (Column27.Visible = False) And (Column28.Visible = False) Then
                    If bas653 = "1" Then
                        lode_rep = "Report320.rdlc"
                    Else
                        lode_rep = "Report295.rdlc"
                    End If
                ElseIf bas653 = "1" Then
                    ' This is the fallback when no visibility pattern matches, and bas653 alone
                    ' decides.
                    lode_rep = "Report232.rdlc"
                    ' The Report232 assignment just above is replaced at once, so the fallback for
                    ' bas653 "1" ends with Report324.rdlc.
                    lode_rep = "Report324.rdlc"
                Else
                    ' Any bas653 other than "1", including empty, falls back to Report40.
                    lode_rep = "Report40.rdlc"
                End If
            End If
            ' Show is not modal, and lode_rep is cleared as soon as it returns. Any read of
            ' lode_rep after that point sees "", so the layout name must be picked up while Form76
            ' is created and shown.
            Dim object1 As New Form76
            ' A new Form76 is created on each click and its caption is set before Show, so several
            ' previews can be open at the same time, each built while lode_rep held its own layout
            ' name.
            object1.Text = "معاينة فاتورة مبيعات"
            object1.Show()
            lode_rep = ""
        Catch ex As Exception
            ' Failures from the grid, the conversions, the database calls or the preview all end
            ' here. Rows that were already staged are not removed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub
End Class
