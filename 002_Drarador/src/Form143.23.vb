' Prepares a sales-order invoice for preview in a single button handler. It clears earlier rows
' for the current tarkhname, then loads one template row from hamzatt for this invoice label and
' user. When use_kind is 0 it writes one caltevik row per grid row, combining template fields,
' header values from the form's controls and that row's cells. Last, it picks an .rdlc report name
' from which grid columns are visible, stores it in the shared lode_rep field and opens Form76.
' The steps share module-level state (cr11, tarkhname, lode_rep, the bas and mtt values, the
' query3/data_adapter3/data_set3 fields), so their order matters.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Form143
    Inherits Form

    ''' <summary>
    ''' Runs the whole print flow on one click: delete, template lookup, totals, per-row inserts,
    ''' report choice, preview. Everything is inside one Try, so the first exception skips every
    ''' later step. Rows already inserted into caltevik before the failure are not undone by this
    ''' handler.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.ButtonClick
        Try
            ' CurrentCell and CurrentRow are Nothing when the grid has no current cell. Reading
            ' their indexes then throws, and the Catch shows the message before anything is
            ' deleted or inserted.
            Dim cur As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim cur2 As Integer = DataGridView1.CurrentRow.Index
            Dim bvbv As Integer = cur2.ToString
            ' Runs before the date formatting, the delete and the loops below, so any grid or
            ' shared state it sets up is already in place when cr11 and the cells are read.
            lap_datagridveiw1()
            ' The "/" in this custom format is replaced by the current culture's date separator,
            ' so the string depends on regional settings. ize is written unchanged into every
            ' inserted row.
            Dim ize As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Receives the caltevik table, the hamza40 column name and tarkhname. Every row
            ' inserted below carries tarkhname in the hamza40 position, so this call has to run
            ' before the insert loop.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)


            ' The Arabic label is used twice: as the hamza1 key when looking up the template row,
            ' and as the argument to r_print_photo after the inserts.
            Dim name_hesab8 As String = "فاتورة طلبيات بيع"

            ' Both values are bound as parameters, not concatenated into the SQL, so quotes in the
            ' label or user name do not change the statement.
            query3 = "select * from hamzatt where hamza1 = @name_hesab and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.Add("@name_hesab", SqlDbType.VarChar).Value = name_hesab8
            ' A Nothing user_name is sent as an empty string, so the query then matches only rows
            ' whose hamza15 is empty.
            data_adapter3.SelectCommand.Parameters.Add("@user_name", SqlDbType.VarChar).Value = If(user_name, "")
            ' A fresh DataSet on each click means data_set3 never holds rows left over from an
            ' earlier lookup.
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index: 0 rows gives -1, 1 row gives 0, 3 rows give 2. Only the
            ' single-match case (0) copies template fields at the insert step. Any other count
            ' falls back to empty template fields.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The totals and inserts happen only when use_kind is 0. For other values the handler
            ' goes straight to r_print_photo and the report choice, leaving caltevik with whatever
            ' the earlier delete left.
            If use_kind = 0 Then
                ' dateh is a shared field, assigned here from DateTimePicker2 with the same
                ' culture-dependent format as ize, and then passed to inse_d.
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                Dim hh As Decimal = 0D

                Dim ff As Decimal = 0D
                ' The bounds are inclusive, so cr11 must be the last row index, not the count. A
                ' cr11 of -1 skips the loop and leaves both totals at 0.
                For im = 0 To cr11
                    ' Val reads the leading number of the cell text and gives 0 for empty or
                    ' non-numeric text. Example: Column10 cells "5" and "7.5" give hh = 12.5. The
                    ' totals are written into every inserted row, not only the last.
                    hh = hh + Val(DataGridView1.Rows(im).Cells("Column10").Value)
                    ff = ff + Val(DataGridView1.Rows(im).Cells("Column3").Value)
                Next

                ' Hour and minute are handed to For_time, and its result is read from Tdatet only
                ' after the call returns. Swapping these steps would pick up a stale time.
                m400 = DateTimePicker2.Value.Minute
                h400 = DateTimePicker2.Value.Hour
                For_time(h400, m400)
                ' tdateg is passed both to inse_d and to each inserted row, so the header and
                ' every line carry the same time text.
                Dim tdateg As String = Tdatet
                Dim mand8 As String
                ' An empty or zero bas63 puts the fixed Arabic caption into mand8; any other value
                ' leaves it empty. The comparison with 0 converts bas63 to a number, so
                ' non-numeric text would throw and end in the Catch.
                If bas63 = "" Then
                    mand8 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    mand8 = "برنامج ليبرا للمحاسبة"
                Else
                    mand8 = ""
                End If
                Dim at7 As String
                Dim dd43 As Decimal
                ' When bas18 is 1, the discount caption and Label23's amount go out; otherwise
                ' both are blanked and the amount is zero.
                If bas18 = 1 Then
                    at7 = "حسم الاقلام"
                    ' Assigning label text to a Decimal converts it implicitly. Text that is not a
                    ' number throws, and the whole handler stops in the Catch before any row is
                    ' inserted.
                    dd43 = Label23.Text
                Else
                    at7 = ""
                    dd43 = "0"
                End If


                ' ben adds the two amounts as numbers, not text: "100" and "25" give 125, and an
                ' empty box counts as 0.
                Dim ben As Decimal = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)
                ' taha8 is Get_String_A's result for TextBox17, then a space, then ComboBox3's
                ' text. It is written into every inserted row.
                Dim taha8 As String = Get_String_A(TextBox17.Text)
                taha8 = taha8 + " " + ComboBox3.Text
                Dim uui As Decimal
                ' Called once per click, before the per-row loop, with ben as the amount and the
                ' shared dateh and tdateg values.
                inse_d(ToolStripLabel3.Text.Trim, ComboBox20.Text, dateh, tdateg, ben)
                Dim wwttyy5 As String
                ' Wraps the text in parentheses with inner spaces: "ABC" becomes "( ABC )". This
                ' value and sbname are passed side by side into each row.
                Dim sbname54 As String = "( " + ToolStripTextBox1.Text + " )"
                For im = 0 To cr11
                    ' uui is Column7 minus Column9 for this row, computed late-bound on the cell
                    ' values: 10 and 3 give 7. Empty or non-numeric cells can throw here.
                    uui = DataGridView1.Rows(im).Cells("Column7").Value - DataGridView1.Rows(im).Cells("Column9").Value
                    ' bas136 decides which grid column fills the item slot in the row: "0" takes
                    ' Column2, anything else takes Column15.
                    If bas136 = "0" Then
                        wwttyy5 = DataGridView1.Rows(im).Cells("Column2").Value

                    Else
                        wwttyy5 = DataGridView1.Rows(im).Cells("Column15").Value
                    End If


                    ' With exactly one template row, fields hamza1 to hamza50 are copied in order,
                    ' except the hamza40 slot. That slot gets tarkhname, so the delete at the
                    ' start finds these rows again next time.
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' After the template fields come nine blanks, uui formatted with countn
                        ' and turned back into a Double (so it carries that format's rounding),
                        ' the header values, the shared mtt fields and this row's cells. The
                        ' argument order must match Insert_record_caltevik's parameters exactly.
                        Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), "", "", "", "", "", "", "", "", "", CType(uui.ToString(countn), Double), bas60, bas59, at7, mand8, CType(dd43, String), CType(ff, String), CType(hh, String), Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, ize, ComboBox1.Text, TextBox3.Text.Trim, sbname54, sbname, TextBox2.Text.Trim, taha8, mtt9, mtt8, tdateg, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(im).Cells("Column11").Value, DataGridView1.Rows(im).Cells("Column10").Value, DataGridView1.Rows(im).Cells("Column9").Value, DataGridView1.Rows(im).Cells("Column8").Value, DataGridView1.Rows(im).Cells("Column7").Value, DataGridView1.Rows(im).Cells("Column5").Value, DataGridView1.Rows(im).Cells("Column19").Value, DataGridView1.Rows(im).Cells("Column4").Value, DataGridView1.Rows(im).Cells("Column14").Value, DataGridView1.Rows(im).Cells("Column3").Value, DataGridView1.Rows(im).Cells("Column13").Value, DataGridView1.Rows(im).Cells("Column12").Value, wwttyy5, DataGridView1.Rows(im).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    Else
                        ' Used when no template row or more than one matched. The template slots
                        ' are blank, but tarkhname still goes in the 40th slot and the header and
                        ' cell values stay the same as in the copy branch.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", CType(uui.ToString(countn), Double), bas60, bas59, at7, mand8, CType(dd43, String), CType(ff, String), CType(hh, String), Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, ize, ComboBox1.Text, TextBox3.Text.Trim, sbname54, sbname, TextBox2.Text.Trim, taha8, mtt9, mtt8, tdateg, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(im).Cells("Column11").Value, DataGridView1.Rows(im).Cells("Column10").Value, DataGridView1.Rows(im).Cells("Column9").Value, DataGridView1.Rows(im).Cells("Column8").Value, DataGridView1.Rows(im).Cells("Column7").Value, DataGridView1.Rows(im).Cells("Column5").Value, DataGridView1.Rows(im).Cells("Column19").Value, DataGridView1.Rows(im).Cells("Column4").Value, DataGridView1.Rows(im).Cells("Column14").Value, DataGridView1.Rows(im).Cells("Column3").Value, DataGridView1.Rows(im).Cells("Column13").Value, DataGridView1.Rows(im).Cells("Column12").Value, wwttyy5, DataGridView1.Rows(im).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                Next
            End If
            ' Runs whether or not rows were inserted, since it sits outside the use_kind check. It
            ' receives the same invoice label used for the template lookup.
            Call r_print_photo(name_hesab8)
            ' Each branch tests the visibility pattern of the grid columns. In every branch
            ' Column3, Column7 and Column10 are visible and Column5 and Column6 hidden, and
            ' Column8 and Column9 are always tested together. The first matching branch wins, so
            ' putting a broader pattern earlier would hide later ones. Example: Column1 and
            ' Column2 visible, Column12/13/14 hidden, 8 and 9 visible, Column11 visible gives
            ' Report39.
            If (Me.Column1.Visible = True And Me.Column2.Visible = True Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report39.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report40.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report41.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report42.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report43.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report44.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report45.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report46.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report47.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report48.rdlc"

            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report49.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                ' Report51 to Report54 need both Column12 and Column13 visible, with Column14
                ' still hidden.
                lode_rep = "Report50.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report51.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report52.rdlc"

            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report53.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report54.rdlc"

            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report56.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report57.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report59.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report60.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report61.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report62.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report63.rdlc"

            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report64.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report65.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report66.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report67.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report68.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report69.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report70.rdlc"


            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report71.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = True And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report72.rdlc"


            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report77.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report78.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report79.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = False And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report93.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report80.rdlc"

            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report81.rdlc"


            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report82.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report83.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report84.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report85.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report86.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report87.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = False And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report88.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                If tarkhname = "الاستاذ كريم نادر سليم1" Or tarkhname = "الاستاذ كريم نادر سليم2" Then
                    lode_rep = "Report112.rdlc"
                Else
                    lode_rep = "Report89.rdlc"
                End If
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report90.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = True Then
                lode_rep = "Report91.rdlc"
            ElseIf ((Me.Column1.Visible = False And Me.Column2.Visible = True) Or (Me.Column15.Visible = True)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = False And Me.Column9.Visible = False And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report92.rdlc"
            ElseIf ((Me.Column1.Visible = True And Me.Column2.Visible = False) Or (Me.Column15.Visible = False)) And Me.Column12.Visible = True And Me.Column13.Visible = True And Me.Column3.Visible = True And Me.Column14.Visible = False And Me.Column4.Visible = True And Me.Column5.Visible = False And Me.Column6.Visible = False And Me.Column7.Visible = True And Me.Column8.Visible = True And Me.Column9.Visible = True And Me.Column10.Visible = True And Me.Column11.Visible = False Then
                lode_rep = "Report6.rdlc"
            End If
            ' A new preview form is created on each click, so several previews can be open at
            ' once.
            Dim tamer As New Form76
            tamer.Text = "معاينة فاتورة طلبيات بيع"
            ' Show returns without waiting for the preview to close, so the steps after it run
            ' right away.
            tamer.Show()

            ' Cleared only after Show returns. Anything the preview form reads from lode_rep while
            ' it loads still sees the chosen name, and the next click starts from an empty value.
            lode_rep = ""
        Catch ex As Exception
            ' Any failure in the chain above ends here with the exception text in a warning box,
            ' and no rethrow.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub

End Class
