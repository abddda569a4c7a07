' Prints a sales-return invoice by filling the staging table caltevik and opening a report preview
' form. The click handler calls delet_caltevik_n to clear the caltevik rows for tarkhname and
' reads the header rows in hamzatt for this invoice type and the current user. When use_kind is 0,
' it then writes one caltevik row per grid line. Each row repeats the header, the form totals and
' the captions beside that line's cell values. After that it runs the QR and image routines, maps
' the exact set of visible grid columns to a layout file name in the shared lode_rep, and shows
' Form76, which must read lode_rep before the handler clears it. Most inputs are shared fields set
' outside this handler (bas*, mtt*, cr11, close_lan, depk and others), so their values at click
' time decide which branches run.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the print table "caltevik" for the current sales-return invoice, then picks an RDLC
    ''' layout from the visible grid columns and opens a preview. Order matters: clear the rows,
    ''' load the header, insert one row per grid line, build the images, choose the layout, show the
    ''' preview, then reset lode_rep.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Try

            Dim rows, col As Integer
            Dim disc As Decimal
            Dim caltevik As Integer
            Dim datee, Tdate2, mos1, disc1, sabab, sabab1, discout As String
            Dim disc2, disc3 As Decimal
            Dim Tot_disc1, Tot_mother_disc1, Tot_val_add1 As String
            ' Print_b is a shared flag set to 1 at the start of every print run; this handler
            ' never sets it back, so later readers see 1 until other code changes it.
            Print_b = 1
            ' The current cell and row are read first. If the grid has no current cell,
            ' CurrentCell is Nothing and this property access throws, so the Catch block reports
            ' it before anything is deleted or inserted.
            col = Me.DataGridView1.CurrentCell.ColumnIndex
            rows = Me.DataGridView1.CurrentRow.Index
            ' rows is already an Integer, so the ToString and CInt round trip gives the same index
            ' back: 3 becomes "3" and then 3 again.
            caltevik = CInt(rows.ToString)
            ' Lap_datagridveiw1 runs before any grid cell is read, so the row values and totals
            ' gathered below reflect whatever state it leaves the grid in.
            Lap_datagridveiw1()
            ' datee holds the invoice date as a four-digit year, two-digit month and two-digit
            ' day. In a .NET date format the slash stands for the culture's date separator, so a
            ' culture with another separator puts that separator in the text.
            datee = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            ' The first argument names the caltevik table, and the call is given the hamza40
            ' column and tarkhname. Every row inserted below puts tarkhname in that same position:
            ' the fortieth value, where hamza40 would otherwise be. Because of this, each run
            ' targets the output of the previous run for this tarkhname rather than adding rows on
            ' top of it.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' The same invoice-type text is the hamza1 filter for the header query and is also
            ' passed to both image routines, so it must match the stored header rows exactly or no
            ' header row is found.
            Dim ty As String = "فاتورة مرتجع مبيعات"

            ' The header rows are looked up for this invoice type and the current user. Both
            ' values go in as parameters, not as text spliced into the SQL.
            query3 = "select * from hamzatt where hamza1 = @ty and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@ty", ty)
            ' Concatenating with an empty string turns a Nothing user_name into "", so the
            ' parameter always carries a string value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", "" & user_name)
            ' A new DataSet on every click keeps Tables(0) limited to this query's rows; filling a
            ' reused one would append to rows from an earlier click.
            data_set3 = New DataSet
            ' Fill opens and closes the connection itself when it is closed, and places the result
            ' in Tables(0) of the fresh DataSet.
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index. It is 0 when exactly one header row matched, -1 when none
            ' matched, and 1 or more when several matched. Only the 0 case copies header values
            ' below.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Rows are built only when use_kind is 0. For any other value nothing is inserted, yet
            ' the layout selection and preview still run on whatever caltevik holds after the
            ' delete.
            If use_kind = 0 Then
                ' dateh is a shared field. It is set here and passed to Inse_d, so it must be
                ' assigned before that call.
                dateh = Format(Me.DateTimePicker2.Value, "yyyy/MM/dd")
                Dim dis1 As Decimal = "0"
                Dim dis2 As Decimal = "0"
                Dim tot_kada As Decimal = "0"
                Dim tot_qua As Decimal = "0"
                ' The loop runs from 0 through cr11 inclusive, so cr11 is treated as the index of
                ' the last grid row to include. A value of -1 skips the loop and leaves both
                ' totals at 0, and a value past the grid's last row makes Rows() throw. Val reads
                ' leading digits only, so a cell holding "12abc" adds 12 and "1,250" adds 1.
                For tot_kada1 As Integer = "0" To cr11
                    ' Example: Column10 values 5 and 7.5 on two rows give tot_kada 12.5, and
                    ' Column3 values 2 and 3 give tot_qua 5. Both totals are later written
                    ' unchanged into every inserted row.
                    tot_kada = tot_kada + Val(DataGridView1.Rows(tot_kada1).Cells("Column10").Value)
                    tot_qua = tot_qua + Val(DataGridView1.Rows(tot_kada1).Cells("Column3").Value)
                Next
                m400 = Me.DateTimePicker2.Value.Minute
                h400 = Me.DateTimePicker2.Value.Hour
                ' For_time receives the hour and minute of DateTimePicker2. The next line copies
                ' the shared Tdatet into Tdate2, so that copy must come after this call to pick up
                ' its result.
                Call For_time(h400, m400)
                Tdate2 = Tdatet
                ' mos1 carries a fixed Arabic caption only when bas63 is empty or "0"; any other
                ' value leaves it blank.
                If bas63 = "" Then
                    mos1 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    mos1 = "برنامج ليبرا للمحاسبة"
                Else
                    mos1 = ""

                End If

                ' When bas388 is "1", the rows get the line-discount caption and the value of
                ' TextBox40; otherwise they get a blank caption and zero. Val stops at the first
                ' character it cannot read, so "12,5" gives 12 and a blank box gives 0.
                If bas388 = "1" Then
                    disc1 = "خصم الاسطر"
                    disc3 = Val(TextBox40.Text.Trim)
                Else
                    disc1 = ""
                    disc3 = "0"
                End If
                ' disc2 is the difference between the two displayed amounts: 150 in Label29 and
                ' 120 in TextBox17 give 30. A blank field counts as 0 because Val returns 0 for
                ' it.
                disc2 = Val(Label29.Text.Trim) - Val(TextBox17.Text.Trim)
                ' sabab is the text Get_String_A returns for the TextBox17 amount, followed by a
                ' space and the ComboBox3 text.
                sabab = Get_String_A(TextBox17.Text)
                sabab = sabab & " " & ComboBox3.Text
                ' Inse_d runs once per print, before the row loop. It receives the document
                ' number, the combo text, the date and time strings and disc2.
                Call Inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, Tdate2, disc2)

                ' sabab1 wraps the tool-strip text in parentheses with inner spaces, so "X"
                ' becomes "( X )".
                sabab1 = "( " & ToolStripTextBox1.Text & " )"

                Dim total_kada As Decimal
                For t1 As Integer = "0" To cr11
                    ' The per-line value is Column7 minus Column9, so 100 and 15 give 85. It is
                    ' computed from the raw cell objects, so both cells must hold numbers or
                    ' values convertible to numbers.
                    total_kada = Me.DataGridView1.Rows(t1).Cells("Column7").Value - Me.DataGridView1.Rows(t1).Cells("Column9").Value
                    ' bas425 selects which column feeds discout: Column2 when it is "0", and
                    ' Column15 for any other value.
                    If bas425 = "0" Then
                        discout = Me.DataGridView1.Rows(t1).Cells("Column2").Value
                    Else
                        discout = Me.DataGridView1.Rows(t1).Cells("Column15").Value
                    End If

                    ' The header row is copied only when exactly one hamzatt row matched (kk3 =
                    ' 0). With none or several, the Else branch writes blank header fields but the
                    ' same line values.
                    If kk3 = "0" Then
                        ' Here Rows(kk3) is Rows(0), the single matched header row.
                        data_row = data_set3.Tables(0).Rows(kk3)

                        ' The arguments are positional and must follow the order
                        ' Insert_record_caltevik expects. That order is header values 1 to 36,
                        ' bas143 and bas47 in slots 37 and 38, header 39, tarkhname in slot 40
                        ' (the column the delete filters on), bas677 in 41, header 42 to 48, then
                        ' totals, captions, the line's cells and fifty trailing empty strings.
                        ' CDbl(total_kada.ToString(countn)) rounds through the countn format, so
                        ' with "0.00" a value of 85.456 is stored as 85.46.
                        Call Insert_record_caltevik("caltevik",
                            data_row("hamza1"), data_row("hamza2"),
                            data_row("hamza3"), data_row("hamza4"), data_row("hamza5"),
                            data_row("hamza6"), data_row("hamza7"), data_row("hamza8"),
                            data_row("hamza9"), data_row("hamza10"), data_row("hamza11"),
                            data_row("hamza12"), data_row("hamza13"), data_row("hamza14"),
                            data_row("hamza15"), data_row("hamza16"), data_row("hamza17"),
                            data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                            data_row("hamza21"), data_row("hamza22"), data_row("hamza23"),
                            data_row("hamza24"), data_row("hamza25"), data_row("hamza26"),
                            data_row("hamza27"), data_row("hamza28"), data_row("hamza29"),
                            data_row("hamza30"), data_row("hamza31"), data_row("hamza32"),
                            data_row("hamza33"), data_row("hamza34"), data_row("hamza35"),
                            data_row("hamza36"), bas143, bas47, data_row("hamza39"),
                            tarkhname, bas677, data_row("hamza42"), data_row("hamza43"),
                            data_row("hamza44"), data_row("hamza45"),
                            data_row("hamza46"), data_row("hamza47"), data_row("hamza48"),
                            Label25.Text, Me.DataGridView1.Rows(t1).Cells("Column43").Value,
                            "", "", "", "", "", "", Tot_disc1, Tot_mother_disc1, Tot_val_add1,
                            CDbl(total_kada.ToString(countn)), bas60, bas59,
                            disc1, mos1, disc3, tot_qua, tot_kada, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, datee, ComboBox1.Text,
                            TextBox3.Text.Trim, sabab1, bas420, TextBox2.Text.Trim, sabab,
                                mtt9, mtt8, Tdate2, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                            Me.DataGridView1.Rows(t1).Cells("Column11").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column10").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column9").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column8").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column7").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column5").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column19").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column4").Value,
                             Me.DataGridView1.Rows(t1).Cells("Column14").Value,
                             Me.DataGridView1.Rows(t1).Cells("Column3").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column13").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column12").Value,
                            discout, Me.DataGridView1.Rows(t1).Cells("Column1").Value,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", ""
                                )
                    Else
                        ' This call mirrors the one above slot for slot, with every header field
                        ' blank. bas143, bas47, tarkhname and bas677 stay in slots 37, 38, 40 and
                        ' 41, so tarkhname still sits in the column the next run's delete filters
                        ' on.
                        Call Insert_record_caltevik("caltevik",
                           "", "", "", "", "", "", "", "", "", "", "", "",
                           "", "", "", "", "", "", "", "", "", "", "", "",
                           "", "", "", "", "", "", "", "", "", "", "", "",
                              bas143, bas47, "", tarkhname, bas677, "", "",
                            "", "", "", "", "", Label25.Text, Me.DataGridView1.Rows(t1).Cells("Column43").Value,
                            "", "", "", "", "", "", Tot_disc1, Tot_mother_disc1, Tot_val_add1,
                            CDbl(total_kada.ToString(countn)), bas60, bas59,
                              disc1, mos1, disc3, tot_qua, tot_kada, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, datee, ComboBox1.Text,
                            TextBox3.Text.Trim, sabab1, bas420, TextBox2.Text.Trim, sabab,
                             mtt9, mtt8, Tdate2, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                            Me.DataGridView1.Rows(t1).Cells("Column11").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column10").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column9").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column8").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column7").Value,
                           Me.DataGridView1.Rows(t1).Cells("Column5").Value,
                           Me.DataGridView1.Rows(t1).Cells("Column19").Value,
                           Me.DataGridView1.Rows(t1).Cells("Column4").Value,
                            Me.DataGridView1.Rows(t1).Cells("Column14").Value,
                             Me.DataGridView1.Rows(t1).Cells("Column3").Value,
                           Me.DataGridView1.Rows(t1).Cells("Column13").Value,
                           Me.DataGridView1.Rows(t1).Cells("Column12").Value,
                             discout, Me.DataGridView1.Rows(t1).Cells("Column1").Value,
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "",
                            "", "", "", "", "", "", "", "", "", "")
                    End If


                Next
            End If
            ' One of the two QR routines runs before the image routines: qr02 when bas764 is "0",
            ' and qr01 for any other value.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If
            ' Both image routines receive the invoice-type text and run whether or not any rows
            ' were inserted above.
            Call R_print_photo(ty)
            Call R_print_photoQR(ty)
            ' Values 1 and 3 choose a layout and open the preview with the Arabic title. The value
            ' 2 opens the preview with the English title without choosing a layout here. Any other
            ' value opens nothing but still clears lode_rep.
            If close_lan = 1 Or close_lan = 3 Then
                ' The branches compare the Visible flags of the grid columns with fixed patterns,
                ' and the first full match sets lode_rep. The patterns differ mainly in whether
                ' Column1, Column12, Column13 and Column14 are shown, whether Column8 and Column9
                ' are shown together, and whether Column11 is shown. And, unlike AndAlso,
                ' evaluates every operand, which has no side effect here because each operand is a
                ' plain property read. Example: Columns 1, 2, 3, 4, 7, 8, 9, 10 and 11 shown with
                ' the rest hidden matches this first branch.
                If Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = True Then

                    ' Report39 is also the result of the final Else, and of the Column21/Column25
                    ' pattern further down, whenever bas653 is not "1".
                    lode_rep = "Report39.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = False Then

                    ' This pattern is the same visible set as the first branch but with Column11
                    ' hidden. When bas653 is "1" it switches to Report303, which is also the final
                    ' fallback under that setting.
                    If bas653 = "1" Then
                        lode_rep = "Report303.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If
                ElseIf Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = True Then

                    ' This pattern hides Column8 and Column9 together and keeps Column11 shown;
                    ' the next branch hides Column11 as well.
                    lode_rep = "Report41.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report42.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = False Then

                    ' When bas653 is "1", this pattern (Column12 shown, Column11 hidden) gives
                    ' Report301. It is one of four places where bas653 changes the chosen file.
                    If bas653 = "1" Then
                        lode_rep = "Report301.rdlc"
                    Else
                        lode_rep = "Report43.rdlc"
                    End If
                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report44.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report45.rdlc"


                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report46.rdlc"


                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = False Then

                    ' From here on, Column13 takes the place of Column12 in the same sequence of
                    ' Column8/Column9 and Column11 variations.
                    lode_rep = "Report47.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report48.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report49.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report50.rdlc"


                ElseIf Column1.Visible = True And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = True And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = True And Column9.Visible = True And
                   Column10.Visible = True And Column11.Visible = False Then

                    ' depk 0 gives Report51, and 1 or 2 give Report186. For any other depk value
                    ' this branch assigns nothing, so lode_rep keeps the value it had before the
                    ' click.
                    If depk = 0 Then
                        lode_rep = "Report51.rdlc"
                    ElseIf depk = 1 Or depk = 2 Then
                        lode_rep = "Report186.rdlc"
                    End If

                ElseIf Column1.Visible = True And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = True And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = True And Column9.Visible = True And
                   Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report52.rdlc"


                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column25.Visible = False And
                   Column12.Visible = True And Column13.Visible = True And
                    Column21.Visible = True And Column56.Visible = False And
                   Column22.Visible = False And Column23.Visible = False And
                   Column57.Visible = False And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = False And
                   Column19.Visible = False And Column5.Visible = False And
                   Column6.Visible = False And Column11.Visible = False Then

                    ' The branch that leads here tests a different set of columns (Column19,
                    ' Column21, Column22, Column23, Column25, Column56, Column57) and ignores
                    ' Column7 to Column10. When bas653 is "1" the account code decides between two
                    ' layouts; otherwise the result is Report39.
                    If bas653 = "1" Then
                        ' One fixed account code selects Report343; every other code selects
                        ' Report342.
                        If Master_acc_code = "A101813" Then
                            lode_rep = "Report343.rdlc"
                        Else
                            lode_rep = "Report342.rdlc"
                        End If
                    Else
                        lode_rep = "Report39.rdlc"

                    End If


                ElseIf Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report53.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report54.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = True And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = False Then

                    ' From here on, Column14 is shown, and the Column12/Column13 combinations are
                    ' repeated with it.
                    lode_rep = "Report56.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = True And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report57.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = False And Column3.Visible = True And
                   Column14.Visible = True And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report59.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = False And Column3.Visible = True And
                   Column14.Visible = True And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report60.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                  Column15.Visible = False And Column12.Visible = True And
                  Column13.Visible = False And Column3.Visible = True And
                  Column14.Visible = True And Column4.Visible = True And
                  Column5.Visible = False And
                  Column6.Visible = False And Column7.Visible = True And
                  Column8.Visible = True And Column9.Visible = True And
                  Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report61.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                  Column15.Visible = False And Column12.Visible = True And
                  Column13.Visible = False And Column3.Visible = True And
                  Column14.Visible = True And Column4.Visible = True And
                  Column5.Visible = False And
                  Column6.Visible = False And Column7.Visible = True And
                  Column8.Visible = True And Column9.Visible = True And
                  Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report62.rdlc"


                ElseIf Column1.Visible = True And Column2.Visible = True And
                  Column15.Visible = False And Column12.Visible = True And
                  Column13.Visible = False And Column3.Visible = True And
                  Column14.Visible = True And Column4.Visible = True And
                  Column5.Visible = False And
                  Column6.Visible = False And Column7.Visible = True And
                  Column8.Visible = False And Column9.Visible = False And
                  Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report63.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                  Column15.Visible = False And Column12.Visible = True And
                  Column13.Visible = False And Column3.Visible = True And
                  Column14.Visible = True And Column4.Visible = True And
                  Column5.Visible = False And
                  Column6.Visible = False And Column7.Visible = True And
                  Column8.Visible = False And Column9.Visible = False And
                  Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report64.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = False And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = True And Column9.Visible = True And
                Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report65.rdlc"


                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = False And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = True And Column9.Visible = True And
                Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report66.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = False And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And
                Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report67.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = False And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And
                Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report68.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = True And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = True And Column9.Visible = True And
                Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report69.rdlc"

                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = True And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = True And Column9.Visible = True And
                Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report70.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = True And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And
                Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report71.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And
                Column15.Visible = False And Column12.Visible = True And
                Column13.Visible = True And Column3.Visible = True And
                Column14.Visible = True And Column4.Visible = True And
                Column5.Visible = False And
                Column6.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And
                Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report72.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                     Column15.Visible = False And Column12.Visible = False And
                     Column13.Visible = False And Column3.Visible = True And
                     Column14.Visible = False And Column4.Visible = True And
                     Column5.Visible = False And
                     Column6.Visible = False And Column7.Visible = True And
                     Column8.Visible = True And Column9.Visible = True And
                     Column10.Visible = True And Column11.Visible = True Then

                    ' From here on, the patterns repeat the earlier sequence with Column1 hidden
                    ' instead of shown.
                    lode_rep = "Report77.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                     Column15.Visible = False And Column12.Visible = False And
                     Column13.Visible = False And Column3.Visible = True And
                     Column14.Visible = False And Column4.Visible = True And
                     Column5.Visible = False And
                     Column6.Visible = False And Column7.Visible = True And
                     Column8.Visible = True And Column9.Visible = True And
                     Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report78.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                     Column15.Visible = False And Column12.Visible = False And
                     Column13.Visible = False And Column3.Visible = True And
                     Column14.Visible = False And Column4.Visible = True And
                     Column5.Visible = False And
                     Column6.Visible = False And Column7.Visible = True And
                     Column8.Visible = False And Column9.Visible = False And
                     Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report79.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = False And
                    Column13.Visible = False And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = False And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = False And Column9.Visible = False And
                    Column10.Visible = True And Column11.Visible = True Then

                    ' Unlike its neighbours, this pattern also requires Column4 to be hidden.
                    lode_rep = "Report93.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = False And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report80.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                     Column15.Visible = False And Column12.Visible = True And
                     Column13.Visible = False And Column3.Visible = True And
                     Column14.Visible = False And Column4.Visible = True And
                     Column5.Visible = False And
                     Column6.Visible = False And Column7.Visible = True And
                     Column8.Visible = True And Column9.Visible = True And
                     Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report81.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                      Column15.Visible = False And Column12.Visible = True And
                      Column13.Visible = False And Column3.Visible = True And
                      Column14.Visible = False And Column4.Visible = True And
                      Column5.Visible = False And
                      Column6.Visible = False And Column7.Visible = True And
                      Column8.Visible = True And Column9.Visible = True And
                      Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report82.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                     Column15.Visible = False And Column12.Visible = True And
                     Column13.Visible = False And Column3.Visible = True And
                     Column14.Visible = False And Column4.Visible = True And
                     Column5.Visible = False And
                     Column6.Visible = False And Column7.Visible = True And
                     Column8.Visible = False And Column9.Visible = False And
                     Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report83.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = True And
                   Column13.Visible = False And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report84.rdlc"


                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = True And Column9.Visible = True And
                   Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report85.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = True And Column9.Visible = True And
                   Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report86.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report87.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = False And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report88.rdlc"
                ElseIf Column1.Visible = False And Column2.Visible = True And
                    Column15.Visible = False And Column12.Visible = True And
                    Column13.Visible = True And Column3.Visible = True And
                    Column14.Visible = False And Column4.Visible = True And
                    Column5.Visible = False And
                    Column6.Visible = False And Column7.Visible = True And
                    Column8.Visible = True And Column9.Visible = True And
                    Column10.Visible = True And Column11.Visible = False Then

                    ' One fixed Custom10 value selects Report112; any other value selects
                    ' Report89.
                    If Custom10 = "حربه" Then
                        lode_rep = "Report112.rdlc"
                    Else
                        lode_rep = "Report89.rdlc"
                    End If

                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = True And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = True And Column9.Visible = True And
                   Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report90.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = True And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = True Then

                    lode_rep = "Report91.rdlc"

                ElseIf Column1.Visible = False And Column2.Visible = True And
                   Column15.Visible = False And Column12.Visible = True And
                   Column13.Visible = True And Column3.Visible = True And
                   Column14.Visible = False And Column4.Visible = True And
                   Column5.Visible = False And
                   Column6.Visible = False And Column7.Visible = True And
                   Column8.Visible = False And Column9.Visible = False And
                   Column10.Visible = True And Column11.Visible = False Then

                    lode_rep = "Report92.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = False And
                     Column15.Visible = False And Column12.Visible = True And
                     Column13.Visible = True And Column3.Visible = True And
                     Column14.Visible = False And Column4.Visible = True And
                     Column5.Visible = False And
                     Column6.Visible = False And Column7.Visible = True And
                     Column8.Visible = True And Column9.Visible = True And
                     Column10.Visible = True And Column11.Visible = False Then

                    ' This is the only pattern here that requires Column2 hidden; it shows
                    ' Column1, Column12 and Column13.
                    lode_rep = "Report6.rdlc"
                Else
                    ' Any visibility combination not listed above lands here: Report303 when
                    ' bas653 is "1", otherwise Report39.
                    If bas653 = "1" Then
                        lode_rep = "Report303.rdlc"
                    Else
                        lode_rep = "Report39.rdlc"
                    End If
                End If
                ' Form76 is shown modelessly and the handler continues at once. lode_rep is
                ' cleared right after Show returns, so Form76 has to read the layout name while
                ' Show runs; its Load event fires during Show when a form is shown for the first
                ' time.
                Dim frm76 As New Form76
                frm76.Text = "معاينة فاتورة  مرتجع مبيعات"
                frm76.Show()
            ElseIf close_lan = 2 Then
                ' This branch assigns no layout name, so Form76 receives lode_rep as it stood
                ' before the click.
                Dim frm76En As New Form76
                frm76En.Text = "Preview sales invoice"
                frm76En.Show()
            End If
            ' This reset runs only when no exception occurred. If any step throws, the Catch block
            ' skips it and lode_rep keeps any value assigned above.
            lode_rep = ""
        Catch ex As Exception
            ' Any error in the steps above ends up here. Lines already inserted into caltevik stay
            ' there, and no preview opens.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub
End Class
