' Prints the current sales invoice by turning the form's grid rows and header fields into rows of
' the caltevik table and then opening a report preview over them. The click handler records the
' print through Insert_record_user and reads the hamzatt row that matches the invoice key and the
' current user. It then works out the totals and the amount in words, and calls
' Insert_record_caltevik once for each grid row. After the QR routine and the three image loaders
' have run, it chooses an .rdlc layout name from the visible grid columns and several module-level
' settings. It leaves that name in the shared lode_rep, and Form76 takes it from there.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports System.String
Imports DevComponents.Editors
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports JbsaPrintDataGridView
Imports System.Drawing.Drawing2D

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads cr11, use_kind, depk, bas26, bas653 and the other bas settings but assigns none of
    ''' them, so they must be set before the button is clicked. Each click runs the same sequence:
    ''' log, header lookup, row inserts, QR and images, layout choice, preview.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        ' The whole sequence sits inside one Try with no Finally, so a failure at any step skips
        ' every later step, including the preview and the clearing of lode_rep.
        Try
            ' These flags are set at the start and never reset in this handler. They remain set
            ' even if a later step throws.
            Print_b = 1

            ' Built once, before the insert loop, and passed in the same argument position for
            ' every row.
            Dim iner As String
            ' Declared without a value, so it starts at 0. It then serves as the counter of the
            ' insert loop and holds cr11 + 1 once that loop ends.
            Dim iner1 As Integer
            ' This TextBox is never added to the form. Only its Text property is used, as a string
            ' holder that keeps its value from one loop pass to the next.
            Dim tempBox As New TextBox
            ' With no current cell, mySelectedCell is Nothing and reading ColumnIndex throws, so a
            ' cell must be selected before printing. CurrentRow has the same requirement.
            Dim mySelectedCell As DataGridViewCell = DataGridView1.CurrentCell
            Dim selectedColumn As Integer = mySelectedCell.ColumnIndex
            Dim s7 As Integer = DataGridView1.CurrentRow.Index
            ' This starting value does not reach the sum, because i2 is assigned cr11 before the
            ' summing loop reads it.
            Dim i2 As Integer = s7.ToString()
            ' A newly created DateTimePicker starts at the current date and time. dateh and jh
            ' therefore record when the print happened, not a date picked on the form. This local
            ' also hides any form control with the same name.
            Dim DateTimePicker2 As New DateTimePicker
            Dim sla As String
            Dim g3 As String

            Dim i1 As Decimal
            ' Holds the amount in words from the TextBox17 branch until the insert loop passes it,
            ' unchanged, to every row.
            Dim s_ As String
            Dim s11 As String
            Dim i_ As Integer
            ' The Column3 total over rows 0 to cr11. Every inserted row receives this same total,
            ' not its own value.
            Dim s5 As Decimal
            Dim i3 As Integer
            Dim j1 As String
            Dim d As Integer
            Dim tot1 As Decimal
            ' Despite its name, tot2 ends up holding the tax rate read from Column29, not a
            ' running total.
            Dim tot2 As Decimal
            Dim m1 As String
            Dim m2 As String
            Dim j2 As String
            Dim i4 As String
            Dim jh As String
            Dim g6 As Decimal
            Dim g5 As String
            Dim g2 As Integer
            ' Set once from bas63 and written into every print row.
            Dim g4 As String
            Dim i67 As String
            Dim cusname As String
            Dim cusname1 As String
            Dim cusname2 As String
            ' ki and kg are set only in the depk branches below. ki takes the Label41 text in both
            ' of those branches.
            Dim ki As String
            Dim ki2 As String
            Dim kg As String

            ' Runs before the invoice date is read, before the log entry is written and before any
            ' grid cell is read, so whatever it changes is already in place for all of them.
            Lap_datagridveiw1()
            ' PRLOG is set before the Leave handler runs two steps below, so that handler already
            ' sees it as 1.
            PRLOG = 1
            Dim finame As String

            ' The invoice date comes from the form's DateTimePicker1, in yyyy/MM/dd form. It is
            ' written unchanged into every print row.
            finame = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The Leave handler runs here so that whatever it updates from the invoice number is
            ' current before any value is read for printing.
            ToolStripTextBox1_Leave(sender, e)
            Dim tex2 As String
            ' Runs on every click, before the insert loop. The same tarkhname is also written into
            ' each new caltevik row, which ties these rows to this call.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' The print is logged before any row is built. A later failure still leaves the log
            ' entry in place. Val turns a non-numeric invoice number into 0 in the log.
            Call Insert_record_user("libraa21", "1", Format$(Now, "yyyy/MM/dd"), Format$(Now, "hh:mm tt"), Format$(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' The Arabic text means "sales invoice". It serves both as the hamzatt lookup key and
            ' as the argument of the three image loaders.
            tex2 = "فاتورة مبيعات"


            '     record open
            query3 = "select * from hamzatt where hamza1 = '" & tex2 & "' and hamza15 = @user_name"
            ' Only user_name goes in as a parameter, and tex2 is a fixed literal. A Nothing user
            ' name is replaced by an empty string so the parameter always carries a value.
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            ' A new DataSet is created on every click, so rows from an earlier print never add to
            ' the count that kk3 is built from.
            data_set3 = New DataSet
            ' Fill runs the query straight away. A database error here jumps to the Catch block
            ' after the log entry has already been written.
            data_adapter3.Fill(data_set3)
            ' kk3 is the match count minus one. No match gives -1, one match gives 0, and three
            ' matches give 2.
            kk3 = data_set3.Tables(0).Rows.Count - 1


            ' Rows are written only when use_kind is "0". For any other value the images, layout
            ' choice and preview still run, using whatever caltevik already holds.
            If use_kind = "0" Then
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                ' These accumulators are reset from the text "0". Implicit conversion turns it
                ' into the numeric zero of each variable's own type.
                i1 = "0"
                Dim iii04 As Integer

                tot1 = "0"
                tot2 = "0"
                s5 = "0"
                iii04 = CInt("0")
                ' In the For below, i2 is both the counter and the end value. VB evaluates the end
                ' value once, on entry, so with cr11 = 4 the loop covers rows 0 to 4 even though
                ' the counter overwrites i2.
                i2 = cr11
                ' Rows 0 to cr11 inclusive are summed, so cr11 must be the last data row index. A
                ' larger value throws on the missing row. For Column3 values 2 and 3.5, s5 is 5.5.
                For i2 = iii04 To i2
                    ' Val reads only the leading number of the cell text, so a cell holding "3
                    ' pcs" adds 3 and a cell with no leading digits adds 0.
                    s5 = s5 + Val(DataGridView1.Rows(i2).Cells("Column3").Value)
                Next

                ' The time uses a 12-hour clock with the current culture's AM/PM designator, for
                ' example "03:45 PM".
                jh = DateTimePicker2.Value.ToString("hh:mm tt")

                ' An empty bas63 or "0" prints the fixed Arabic program caption in g4. Every other
                ' value leaves it blank.
                If bas63 = "" Then

                    g4 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then

                    g4 = "برنامج ليبرا للمحاسبة"
                Else
                    g4 = ""
                End If

                ' Val returns a Double, which is stored in the Decimal g6. Empty text gives 0, and
                ' "12abc" gives 12.
                g6 = Val(TextBox40.Text)
                i1 = Val(Label29.Text.Trim())

                ' This replaces the value set just above. i1 is Label29 plus TextBox17, so 100 and
                ' 15 give 115. This total goes to Inse_d, while the amount in words uses TextBox17
                ' only.
                i1 = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                ' Whether this trimmed text contains a dot decides between the whole-and-fraction
                ' wording and the whole-number wording.
                s11 = TextBox17.Text.Trim
                ' Only a dot counts as a decimal separator. "12,75" goes to the Else branch, where
                ' Val stops at the comma and reads 12.
                If s11.Contains(".") Then
                    ' For "12.75" the length is 5, and it sets how many characters after the dot
                    ' the Substring below takes.
                    i3 = s11.Length
                    ' The upper bound is never reached. s11 is known to contain a dot, and Exit
                    ' For leaves the loop at the first dot. For "12.75" the dot is found at r = 2,
                    ' giving j1 = "12" and j2 = "75".
                    For r As Integer = 0 To 10000000
                        If s11.Substring(r, 1) = "." Then
                            ' Everything before the first dot. For ".5" this is empty, and Val of
                            ' it is 0.
                            j1 = s11.Substring(0, r)
                            ' Starts one past the dot and runs to the end of the text. For "12.75"
                            ' that is Substring(3, 2), which gives "75".
                            j2 = s11.Substring((r + 1), (i3 - (r + 1)))
                            ' A two-digit fraction goes through Val, which drops a leading zero.
                            ' So "12.07" gives j2 = 7, and the fraction is converted as seven.
                            If j2.Length = 2 Then

                                j2 = Val(j2)
                            Else
                                ' A one-digit fraction is read as tenths, so a zero is appended.
                                ' For "12.5", j2 becomes "50", and the fraction is converted as
                                ' fifty. The comparison with 9 converts j2 to a number. An empty
                                ' fraction, as in "12.", is left as it is.
                                If j2 <> "" AndAlso j2 <= 9 Then
                                    j2 = j2 & "0"
                                End If
                            End If

                            ' m2 and i4 hold Get_String_A's text for the whole number and the
                            ' fraction number. For "12.75" those numbers are 12 and 75.
                            m2 = Get_String_A(Val(j1))
                            i4 = Get_String_A(Val(j2))


                            ' The amount in words is the whole part, the ComboBox3 text, the
                            ' Arabic "and", the fraction part, and then bas511. It is built from
                            ' TextBox17 alone, not from the sum held in i1.
                            s_ = m2 & " " & ComboBox3.Text & " و " & i4 & " " & bas511

                            Exit For
                        End If
                    Next
                Else
                    ' With no dot, Val reads TextBox17 only up to the first character it cannot
                    ' parse. The text must therefore hold a plain number. For example, "1,000" is
                    ' read as 1.
                    s_ = Get_String_A(Val(TextBox17.Text.Trim))
                    ' The currency text from ComboBox3 follows the words with no fraction part.
                    ' "500" therefore gives the words for 500, a space, then the ComboBox3 text.
                    s_ = s_ & " " & ComboBox3.Text
                End If
                ' Inse_d is called once per print, before the per-row loop. jh is passed in two
                ' positions.
                Inse_d((ToolStripLabel3.Text.Trim), ToolStripComboBox3.Text, dateh, jh, i1, jh)
                ' The invoice number is wrapped in parentheses for printing, so 125 becomes "( 125
                ' )".
                cusname1 = "( " & ToolStripTextBox1.Text & " )"

                ' With depk "1", kg holds the Arabic "unpaid" and cusname holds Label99 minus
                ' Label41. For 1000 and 400 that is "600". With depk 2, kg holds that difference
                ' and cusname is "0". Any other depk leaves ki, kg and cusname as Nothing, and
                ' they are written that way into every row.
                If depk = "1" Then
                    ' Both depk branches take Label41 as shown. Only the difference between
                    ' Label99 and Label41 moves between cusname and kg.
                    ki = Label41.Text
                    kg = "غير مسددة"
                    ' Val returns Doubles, and their difference becomes text when it is stored in
                    ' the String cusname.
                    cusname = Val(Label99.Text) - Val(Label41.Text)
                ElseIf depk = 2 Then
                    ki = Label41.Text
                    kg = Val(Label99.Text) - Val(Label41.Text)
                    cusname = "0"


                End If

                ' nline is set here, before any of the multi-line texts below are built from it.
                nline = Environment.NewLine

                ' iner1 is still 0 at this point, so the Column29 rate from the first grid row
                ' labels every printed row. At least one row must exist. For a rate of 15, iner
                ' becomes "%ضريبة القيمة المضافة 15 ".
                tot2 = Val(DataGridView1.Rows(iner1).Cells("Column29").Value)

                iner = "%" & "ضريبة القيمة المضافة " & tot2 & " "


                ' Matching is on the exact combo text. Sales to citizens, exports and taxable
                ' sales to a business all take bas769, and taxable sales to an individual takes
                ' bas773. Any other text, including a renamed item, leaves g5 as Nothing.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    g5 = bas769
                ElseIf ComboBox21.Text = "الصادرات" Then
                    g5 = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى منشأة" Then
                    g5 = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى فرد" Then
                    g5 = bas773
                End If

                nline = Environment.NewLine

                ' An empty bas765 or "1" takes TextBox44 only. "2" takes Label111 only. "3" takes
                ' both, on two lines. Any other value leaves sla as Nothing.
                If bas765 = "" Or bas765 = "1" Then

                    sla = TextBox44.Text.Trim()
                ElseIf bas765 = "2" Then

                    sla = Label111.Text
                ElseIf bas765 = "3" Then

                    sla = TextBox44.Text.Trim() & nline & Label111.Text
                End If


                Dim iii As Integer
                Dim tot3 As Decimal


                iii = CInt("0")
                ' One print row is written per grid row, from 0 to cr11 inclusive. With cr11 at -1
                ' the loop body never runs, but the Column29 read above still needs a row 0.
                For iner1 = iii To cr11


                    ' Column7 minus Column9 per row. For 50 and 5 this gives 45. It is later
                    ' formatted with countn and parsed back with CDbl, so the stored value carries
                    ' only the precision that format keeps.
                    tot3 = CDec(DataGridView1.Rows(iner1).Cells("Column7").Value - DataGridView1.Rows(iner1).Cells("Column9").Value)

                    'الاسم
                    If bas136 = "3" Then

                        ' bas136 "3" stacks Column2 over Column15 in cusname2 and Column4 over
                        ' Column19 in ki2. "2" takes only the second column of each pair. Any
                        ' other value takes only the first.
                        cusname2 = DataGridView1.Rows(iner1).Cells("Column2").Value & nline & DataGridView1.Rows(iner1).Cells("Column15").Value
                        ki2 = DataGridView1.Rows(iner1).Cells("Column4").Value & nline & DataGridView1.Rows(iner1).Cells("Column19").Value

                    ElseIf bas136 = "2" Then

                        cusname2 = DataGridView1.Rows.Item(iner1).Cells("Column15").Value

                        ki2 = DataGridView1.Rows.Item(iner1).Cells("Column19").Value
                    Else
                        cusname2 = DataGridView1.Rows.Item(iner1).Cells("Column2").Value
                        ki2 = DataGridView1.Rows.Item(iner1).Cells("Column4").Value

                    End If

                    ' Column22, Column23, Column61 and Column57 must exist in the grid, or
                    ' Cells(name) throws. The width, height, thickness and count are appended
                    ' below the item name.
                    If bas142 = "1" Then

                        ' For width 120, height 80, thickness 4 and count 2 this gives two lines.
                        ' The first line is "الابعاد = العرض : 120 \ الارتفاع : 80". The second
                        ' line is "السماكة : 4 \ العدد : 2".
                        g3 = "الابعاد = العرض : " & (DataGridView1.Rows.Item(iner1).Cells("Column22").Value) & " \ " & "الارتفاع" & " : " & (DataGridView1.Rows.Item(iner1).Cells("Column23").Value) _
                              & (nline) & "السماكة" & " : " & (DataGridView1.Rows.Item(iner1).Cells("Column61").Value) _
                              & (" \ ") & "العدد" & " : " & (DataGridView1.Rows.Item(iner1).Cells("Column57").Value)
                        ' The dimension lines go after whatever bas136 put into cusname2, so with
                        ' bas136 "3" the name cell can hold four lines.
                        cusname2 = cusname2 & nline & g3
                    End If

                    ' The test looks only at column visibility, so it gives the same result for
                    ' every row. Either each row overwrites tempBox with its own name, colour
                    ' (اللون) and Column56 value, or no row does. tempBox is created once outside
                    ' the loop, so in the second case fit4 is empty for every row.
                    If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column22.Visible = False And Column23.Visible = False Then

                        ' The text has three lines: the Column2 value, then the colour caption and
                        ' Column21, then bas180 as a caption followed by Column56. The second and
                        ' third lines each start with a space.
                        tempBox.Text = DataGridView1.Rows.Item(iner1).Cells("Column2").Value & nline & " " & "اللون : " & DataGridView1.Rows.Item(iner1).Cells("Column21").Value & nline & " " & bas180 & " : " & DataGridView1.Rows.Item(iner1).Cells("Column56").Value
                    End If

                    Dim fit4 As String
                    ' Read once per row, after the optional overwrite above, so fit4 carries this
                    ' row's text or the value left from earlier.
                    fit4 = tempBox.Text
                    ' kk3 is 0 only when exactly one hamzatt row matched. Only then are that row's
                    ' hamza1 to hamza13 copied into every print row. With no match or several
                    ' matches the Else branch writes the same row with those thirteen fields
                    ' blank.
                    If kk3 = "0" Then

                        ' Each pass reloads the same row, Rows(0), because kk3 does not change
                        ' inside the loop.
                        data_row = data_set3.Tables(0).Rows(kk3)

                        ' Insert_record_caltevik takes its values by position. Moving, adding or
                        ' dropping one argument shifts every field after it into the wrong column.
                        ' The trailing empty strings fill the slots this invoice does not use. The
                        ' Else call must keep exactly the same order after its first thirteen
                        ' values.
                        Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"),
                                        data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"),
                                        data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), TextBox30.Text.Trim,
                                        Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim,
                                        Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim,
                                        TextBox31.Text.Trim, sla, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows.Item(iner1).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows.Item(iner1).Cells("Column21").Value, DataGridView1.Rows.Item(iner1).Cells("Column28").Value, fiushow, DataGridView1.Rows.Item(iner1).Cells("Column60").Value,
                                         DataGridView1.Rows.Item(iner1).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, Label25.Text,
                                         DataGridView1.Rows.Item(iner1).Cells("Column43").Value, fit4, DataGridView1.Rows.Item(iner1).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows.Item(iner1).Cells("Column23").Value, DataGridView1.Rows.Item(iner1).Cells("Column22").Value, DataGridView1.Rows.Item(iner1).Cells("Column25").Value, cusname, kg, ki, CDbl(tot3.ToString(countn)),
                                         bas60, bas59, m1, g4, g6, s5, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, finame, ComboBox1.Text, TextBox3.Text.Trim, cusname1, sbname, TextBox2.Text.Trim, s_, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows.Item(iner1).Cells("Column11").Value, DataGridView1.Rows.Item(iner1).Cells("Column10").Value, DataGridView1.Rows.Item(iner1).Cells("Column9").Value, DataGridView1.Rows.Item(iner1).Cells("Column8").Value, DataGridView1.Rows.Item(iner1).Cells("Column7").Value, DataGridView1.Rows.Item(iner1).Cells("Column5").Value, DataGridView1.Rows.Item(iner1).Cells("Column19").Value, ki2, DataGridView1.Rows.Item(iner1).Cells("Column14").Value, DataGridView1.Rows.Item(iner1).Cells("Column3").Value, DataGridView1.Rows.Item(iner1).Cells("Column13").Value, DataGridView1.Rows.Item(iner1).Cells("Column12").Value, cusname2, DataGridView1.Rows.Item(iner1).Cells("Column1").Value, iner, Val(TextBox41.Text.Trim), Val(TextBox6.Text.Trim), bas45,
                                         Label61.Text, Label34.Text, g5, Val(CDbl(TextBox50.Text.Trim)), Val(CDbl(Label73.Text.Trim)), Val(CDbl(TextBox51.Text.Trim)), Label20.Text,
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "")


                    Else
                        ' This call matches the one above field for field, except that the first
                        ' thirteen values are blank. Any change to one call must be made to the
                        ' other at the same position.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, sla, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows.Item(iner1).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows.Item(iner1).Cells("Column21").Value, DataGridView1.Rows.Item(iner1).Cells("Column28").Value, fiushow, DataGridView1.Rows.Item(iner1).Cells("Column60").Value,
                                         DataGridView1.Rows.Item(iner1).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, Label25.Text,
                                         DataGridView1.Rows.Item(iner1).Cells("Column43").Value, fit4, DataGridView1.Rows.Item(iner1).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows.Item(iner1).Cells("Column23").Value, DataGridView1.Rows.Item(iner1).Cells("Column22").Value, DataGridView1.Rows.Item(iner1).Cells("Column25").Value, cusname, kg, ki, CDbl(tot3.ToString(countn)),
                                         bas60, bas59, m1, g4, g6, s5, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, finame, ComboBox1.Text, TextBox3.Text.Trim, cusname1, sbname, TextBox2.Text.Trim, s_, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows.Item(iner1).Cells("Column11").Value, DataGridView1.Rows.Item(iner1).Cells("Column10").Value, DataGridView1.Rows.Item(iner1).Cells("Column9").Value, DataGridView1.Rows.Item(iner1).Cells("Column8").Value, DataGridView1.Rows.Item(iner1).Cells("Column7").Value, DataGridView1.Rows.Item(iner1).Cells("Column5").Value, DataGridView1.Rows.Item(iner1).Cells("Column19").Value, ki2, DataGridView1.Rows.Item(iner1).Cells("Column14").Value, DataGridView1.Rows.Item(iner1).Cells("Column3").Value, DataGridView1.Rows.Item(iner1).Cells("Column13").Value, DataGridView1.Rows.Item(iner1).Cells("Column12").Value, cusname2, DataGridView1.Rows.Item(iner1).Cells("Column1").Value, iner, Val(TextBox41.Text.Trim), Val(TextBox6.Text.Trim), bas45,
                                         Label61.Text, Label34.Text, g5, Val(CDbl(TextBox50.Text.Trim)), Val(CDbl(Label73.Text.Trim)), Val(CDbl(TextBox51.Text.Trim)), Label20.Text,
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "")

                    End If

                Next iner1

            End If

            ' bas764 "0" selects qr02. Any other value, including empty, selects qr01. Either way
            ' it runs after every print row is written and before the images are loaded.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()

            End If


            ' The same tex2 value used for the hamzatt lookup is passed to the three image
            ' loaders.
            R_print_photo(tex2)


            ' The three loaders run in a fixed order, after the QR routine and before the layout
            ' is chosen. The preview window therefore opens only after all of them have returned.
            R_print_photo1(tex2)
            R_print_photoQR(tex2)

            ' The tests run from top to bottom and the first match sets lode_rep. Several
            ' conditions check only some of the columns, so one grid layout can satisfy more than
            ' one test, and the earlier test decides. A new layout has to go above any broader
            ' test it also satisfies. When bas26 is 7, that block decides on its own, and the
            ' column checks after it are never reached.
            If bas26 = 7 Then


                ' When bas26 is 7, only Report267, Report271, Report322 or Report321 can be
                ' chosen.
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    ' Under bas26 7, the first test needs Column8 and Column9 hidden. A grid with
                    ' both of them shown falls to the second test.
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
                    ' Both branches store Report321, so bas653 has no effect on this outcome.
                    If bas653 = "1" Then

                        lode_rep = "Report321.rdlc"
                    Else
                        lode_rep = "Report321.rdlc"
                    End If
                Else
                    ' Any other layout under bas26 7 also gets Report321, whatever bas653 holds.
                    If bas653 = "1" Then

                        lode_rep = "Report321.rdlc"
                    Else

                        lode_rep = "Report321.rdlc"
                    End If
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = True And Column12.Visible = True And Column13.Visible = True And Column21.Visible = False And Column22.Visible = True And Column23.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then


                ' Report190 is the only outcome that needs Column1 hidden while Column25,
                ' Column12, Column13, Column22 and Column23 are all shown.
                lode_rep = "Report190.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                ' Needs Column8, Column9 and Column11 all shown next to Column1 and Column2.
                ' Column56 and Column28 are not tested, so either state of them matches.
                lode_rep = "Report39.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then


                ' With Column21 and Column56 shown and Column8 and Column9 hidden, bas653 "1"
                ' gives Report257 and any other value gives Report258.
                If bas653 = "1" Then

                    lode_rep = "Report257.rdlc"
                Else

                    lode_rep = "Report258.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then
                ' When bas733 is "2", neither snshow nor TextBox6 is looked at. Only bas653
                ' chooses between Report232 and Report40.
                If bas733 = "2" Then

                    If bas653 = "1" Then
                        lode_rep = "Report232.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                Else

                    ' bas653 "1" chooses from the first group of layouts. Inside it, snshow "1"
                    ' takes precedence over the TextBox6 test.
                    If bas653 = "1" Then
                        If snshow = "1" Then
                            lode_rep = "Report294.rdlc"
                        ElseIf Val(TextBox6.Text.Trim) <> "0" Then
                            ' Val returns a number, and the "0" it is compared with becomes the
                            ' number 0. So "0.00" or empty text counts as zero here, while "5"
                            ' selects Report316.
                            lode_rep = "Report316.rdlc"
                        Else
                            lode_rep = "Report232.rdlc"
                            lode_rep = "Report324.rdlc"
                        End If

                    Else
                        ' Outside bas653 "1", TextBox6 is not tested. snshow "1" gives Report288,
                        ' and any other value gives Report40.
                        If snshow = "1" Then
                            lode_rep = "Report288.rdlc"
                        Else
                            lode_rep = "Report40.rdlc"
                        End If


                    End If
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then

                ' Branches the same way as the block above. Its test differs only in needing
                ' Column4 hidden, and its one different outcome is Report334 instead of Report316
                ' when TextBox6 is non-zero.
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
                        ElseIf Val(TextBox6.Text.Trim) <> "0" Then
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


                ' Column5 and Column6 are shown with Column28 hidden. The next test has the same
                ' columns with Column28 shown and gives Report336.
                lode_rep = "Report333.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = True And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = True Then

                lode_rep = "Report336.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = True Then

                ' With Column28 shown and Column5 and Column6 hidden, bas653 "1" gives Report293
                ' without looking at snshow.
                If bas653 = "1" Then
                    lode_rep = "Report293.rdlc"
                Else
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Column56 is shown together with Column8 and Column9. Column28 is not tested
                ' here.
                If bas653 = "1" Then
                    lode_rep = "Report268.rdlc"
                Else
                    lode_rep = "Report269.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Column12 is shown and Column4 is hidden. bas653 "1" gives Report264, and any
                ' other value gives Report265.
                If bas653 = "1" Then


                    lode_rep = "Report264.rdlc"
                Else

                    lode_rep = "Report265.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then


                ' Under bas653 "1", bas750 "1" selects Report332 and any other value selects
                ' Report331. Outside bas653 "1", bas750 is ignored.
                If bas653 = "1" Then
                    If bas750 = "1" Then


                        lode_rep = "Report332.rdlc"
                    Else


                        lode_rep = "Report331.rdlc"
                    End If
                Else

                    lode_rep = "Report41.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then


                ' Same column set as the test above, but with Column4 hidden.
                If bas653 = "1" Then


                    lode_rep = "Report262.rdlc"
                Else
                    lode_rep = "Report220.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = True Then

                ' Differs from the Report331 and Report332 test above only by needing Column26
                ' shown, where that test needs it hidden.
                lode_rep = "Report193.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' Column56 is tested inside this branch rather than in its condition, so both of
                ' its states reach here.
                If bas653 = "1" Then
                    If Column56.Visible = True Then
                        lode_rep = "Report267.rdlc"
                    Else
                        lode_rep = "Report233.rdlc"
                        lode_rep = "Report327.rdlc"
                    End If
                Else
                    ' Outside bas653 "1", the Column56 state does not matter and Report42 is used.
                    lode_rep = "Report42.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column8.Visible = False And Column9.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = True And Column6.Visible = True And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False And Column60.Visible = False Then

                ' Column7 and Column10 are not tested here. The test needs Column5 and Column6
                ' shown and Column28 and Column60 hidden.
                If bas653 = "1" Then

                    If snshow = "1" Then
                        lode_rep = "Report294.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> "0" Then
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

                ' Column21 and Column56 are shown with Column25 hidden. bas653 "1" gives
                ' Report306, and any other value gives Report307.
                If bas653 = "1" Then
                    lode_rep = "Report306.rdlc"
                Else
                    lode_rep = "Report307.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column8.Visible = False And Column17.Visible = False And Column11.Visible = False And Column5.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False Then

                ' Column12 and Column13 are both shown with Column21 and Column56 hidden. bas653
                ' chooses between Report308 and Report309.
                If bas653 = "1" Then

                    lode_rep = "Report308.rdlc"
                Else
                    lode_rep = "Report309.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    ' Both branches store Report297, so TextBox6 has no effect on this outcome.
                    If Val(TextBox6.Text.Trim) <> "0" Then
                        lode_rep = "Report297.rdlc"
                    Else
                        lode_rep = "Report297.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' TextBox6 non-zero gives Report263 and zero gives Report323. Outside bas653 "1",
                ' Report42 is used.
                If bas653 = "1" Then
                    If Val(TextBox6.Text.Trim) <> "0" Then
                        lode_rep = "Report263.rdlc"
                    Else
                        lode_rep = "Report323.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Column12 is shown with Column4 and Column19 hidden, and Column8 and Column9 are
                ' shown.
                If bas653 = "1" Then

                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = True And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Column2 hidden with Column15 and Column19 shown leads to the same pair of
                ' layouts as the block above.
                If bas653 = "1" Then

                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then

                ' Column12 shown and Column11 shown give Report44 when Column8 and Column9 are
                ' shown. Report45, next, needs those two hidden.
                lode_rep = "Report44.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then

                lode_rep = "Report45.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                If bas653 = "1" Then

                    ' If TextBox6 is non-zero, Report234 is chosen whatever Label2 holds. Only
                    ' Label2 non-zero gives Report330, and both zero gives Report319.
                    If Val(TextBox6.Text.Trim) <> "0" And Val(Label2.Text) <> "0" Then

                        lode_rep = "Report234.rdlc"

                    ElseIf Val(TextBox6.Text.Trim) = "0" And Val(Label2.Text) <> "0" Then

                        lode_rep = "Report330.rdlc"


                    ElseIf Val(TextBox6.Text.Trim) <> "0" And Val(Label2.Text) = "0" Then

                        lode_rep = "Report234.rdlc"
                    Else
                        lode_rep = "Report319.rdlc"
                    End If

                Else
                    ' Outside bas653 "1", neither TextBox6 nor Label2 is looked at.
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' Same columns as the test above, but with Column4 hidden. bas653 "1" gives
                ' Report242 instead of the TextBox6 and Label2 choice.
                If bas653 = "1" Then

                    lode_rep = "Report242.rdlc"
                Else
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' With Column13 shown and Column12 and Column14 hidden, the outcome depends on
                ' Column8, Column9 and Column11. Both pairs shown with Column11 hidden gives
                ' Report47, both shown gives Report48, only Column11 shown gives Report49, and
                ' neither gives Report50.
                lode_rep = "Report47.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report48.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report49.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report50.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Only depk "0", "1" and 2 are tested. Any other value leaves lode_rep as it was
                ' before this handler ran.
                If depk = "0" Then

                    lode_rep = "Report51.rdlc"
                ElseIf depk = "1" Or depk = 2 Then

                    ' Both depk "1" and the number 2 lead to Report186.
                    lode_rep = "Report186.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                ' With Column12 and Column13 both shown, Column8, Column9 and Column11 choose
                ' among Report52, Report53 and Report54.
                lode_rep = "Report52.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report53.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report54.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' From here to Report72 every test needs Column14 shown. The outcomes differ only
                ' by which of Column12 and Column13 are shown, whether Column8 and Column9 are
                ' shown, and Column11. For example, Column12 and Column13 shown with the other
                ' three hidden gives Report72.
                lode_rep = "Report56.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report57.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report59.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report60.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report61.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report62.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report63.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report64.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report65.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report66.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report67.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report68.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report69.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report70.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report71.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report72.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                ' From here on most tests need Column1 hidden. Report77 is the one with Column8,
                ' Column9 and Column11 all shown.
                lode_rep = "Report77.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Every path gives Report78, except bas653 "1" with bas733 not "2" and snshow not
                ' "1". That case uses TextBox6 to choose Report329 when it is non-zero or
                ' Report326 when it is zero.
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
                        ElseIf Val(TextBox6.Text.Trim) <> "0" Then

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


                ' This test checks a long column list, with Column5, Column6 and Column28 shown
                ' and Column1 hidden. bas653 chooses between Report232 and Report295.
                If bas653 = "1" Then
                    lode_rep = "Report232.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                ' Column8 and Column9 are hidden and Column11 is shown. The next test differs only
                ' by Column4 being hidden and gives Report93.
                lode_rep = "Report79.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report93.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' The two Label2 tests together cover every value, so one of them always assigns
                ' lode_rep.
                If bas653 = "1" Then
                    If Val(Label2.Text.Trim) <> "0" Then

                        lode_rep = "Report236.rdlc"

                    ElseIf Val(Label2.Text.Trim) = "0" Then

                        lode_rep = "Report237.rdlc"
                        lode_rep = "Report328.rdlc"
                    End If

                Else
                    ' Both Label2 cases give Report80 here.
                    If Val(Label2.Text.Trim) <> "0" Then

                        lode_rep = "Report80.rdlc"

                    ElseIf Val(Label2.Text.Trim) = "0" Then

                        lode_rep = "Report80.rdlc"

                    End If


                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' Column4 is hidden with Column8, Column9 and Column11 hidden, and no other
                ' setting is looked at.
                lode_rep = "Report250.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' Column12 is shown with Column4 hidden. bas733 "2" bypasses the bas747 tests
                ' below.
                If bas733 = "2" Then

                    If bas653 = "1" Then
                        lode_rep = "Report302.rdlc"
                    Else
                        lode_rep = "Report251.rdlc"
                    End If
                Else

                    If bas653 = "1" Then

                        ' Empty and "0" are treated alike here. Any other value apart from "1"
                        ' leaves lode_rep unchanged.
                        If bas747 = "0" Or bas747 = "" Then
                            lode_rep = "Report252.rdlc"
                        ElseIf bas747 = "1" Then

                            lode_rep = "Report315.rdlc"
                        End If
                    Else
                        ' Here only "0" and "1" are tested. Any other value, including empty,
                        ' leaves lode_rep as it was.
                        If bas747 = "0" Then
                            lode_rep = "Report251.rdlc"

                        ElseIf bas747 = "1" Then

                            lode_rep = "Report313.rdlc"
                        End If

                    End If
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' bas653 "1" gives Report340, and any other value gives Report81.
                If bas653 = "1" Then
                    lode_rep = "Report340.rdlc"
                Else
                    lode_rep = "Report81.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = False And Column15.Visible = True And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Column2 hidden with Column15 and Column19 shown leads to the same pair as the
                ' block above.
                If bas653 = "1" Then
                    lode_rep = "Report340.rdlc"
                Else
                    lode_rep = "Report81.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Same as the Report340 test but with Column4 hidden and Column19 not tested.
                ' bas653 chooses between Report260 and Report261.
                If bas653 = "1" Then
                    lode_rep = "Report260.rdlc"
                Else
                    lode_rep = "Report261.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then

                ' With Column12 shown and Column1 hidden, Column8, Column9 and Column11 choose the
                ' layout. Both pairs shown gives Report82, only Column11 shown gives Report83, and
                ' none shown goes to the bas653 test that follows.
                lode_rep = "Report82.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report83.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' bas653 "1" gives Report341, and any other value gives Report84.
                If bas653 = "1" Then
                    lode_rep = "Report341.rdlc"
                Else
                    lode_rep = "Report84.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Column13 shown with Column1 and Column12 hidden follows the same pattern:
                ' Report85, Report86, Report87 and Report88, in that order.
                lode_rep = "Report85.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report86.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report87.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                lode_rep = "Report88.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then


                ' Custom10 must equal the exact Arabic text shown to select Report112. Any other
                ' value, including extra spaces, gives Report89.
                If Custom10 = "حربه" Then

                    lode_rep = "Report112.rdlc"
                Else
                    lode_rep = "Report89.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column5.Visible = False And Column6.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' The Column1-shown and the Column1-hidden forms of this test both lead to
                ' Report325 or Report40.
                If bas653 = "1" Then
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

                ' With Column12 and Column13 both shown and Column1 hidden, Column8, Column9 and
                ' Column11 choose among Report90, Report91 and Report92.
                lode_rep = "Report90.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then


                lode_rep = "Report91.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                lode_rep = "Report92.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Report6 is the only outcome that needs Column2 and Column15 both hidden while
                ' Column1 is shown.
                lode_rep = "Report6.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then

                ' Column4 hidden gives Report312 under bas653 "1". The next test, with Column4
                ' shown, gives Report320. Outside bas653 "1", both give Report295.
                If bas653 = "1" Then

                    lode_rep = "Report312.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then

                If bas653 = "1" Then

                    lode_rep = "Report320.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If

            ElseIf bas653 = "1" Then

                lode_rep = "Report232.rdlc"
                lode_rep = "Report324.rdlc"
            Else
                ' This is reached only when no column test above matched and bas653 is not "1".
                lode_rep = "Report40.rdlc"
            End If

            ' Show is not modal, so this handler goes on without waiting for the preview window to
            ' close.
            Dim f4 As New Form76
            ' The preview caption is the Arabic for "sales invoice preview".
            f4.Text = "معاينة فاتورة مبيعات"
            f4.Show()

            ' lode_rep is cleared as soon as Show returns. Form76 therefore has to take the layout
            ' name before that point. For a newly created form, its constructor and Load handler
            ' have both run by the time Show returns.
            lode_rep = ""
        Catch ex As Exception
            ' Any failure lands here and shows only the message. Examples are text that CDbl or
            ' Decimal cannot convert, a column name missing from the grid, cr11 past the last row,
            ' or no current cell. No preview is opened. Rows already written by
            ' Insert_record_caltevik before the failure are not removed here. Print_b, PRLOG and
            ' lode_rep keep whatever values they had at the moment of the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try


    End Sub
End Class
