' Prints the current purchase invoice from the form's grid, labels and text boxes. A click on
' ToolStripButton4 refreshes the grid state and logs the print action. When use_kind is 0, it then
' writes one caltevik row per grid line, each combining a per-user hamzatt template row with the
' invoice totals and that line's cells. It then picks an .rdlc report file name by matching which
' grid columns are visible under the layout flag bas653, stores that name in the shared lode_rep,
' and opens Form76 to show it. The steps share module-level values such as tarkhname, user_name,
' cr11, lode_rep and the bas settings, so they only work in the order written.
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.Security
Imports System.Security.Cryptography


Partial Public Class Form115
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the print button inside one Try block, so the first exception anywhere stops every
    ''' later step and is reported by the message box at the end. No step in this method undoes
    ''' records already written by earlier calls. The order is fixed: refresh and handler calls, the
    ''' caltevik call, the audit log, the template query, the optional row inserts, the photo call,
    ''' the report choice, then the preview form.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        Try
            Dim k4 As String
            Dim nnn, xxxx, vv As Integer
            ' Reading CurrentCell and CurrentRow throws a NullReferenceException when the grid has
            ' no current cell, which lands in the Catch before anything is logged or written. xxxx
            ' is nnn passed through its string form, e.g. row index 3 becomes "3" and then 3
            ' again.
            vv = DataGridView1.CurrentCell.ColumnIndex
            nnn = DataGridView1.CurrentRow.Index
            xxxx = CInt(nnn.ToString)

            ' Runs before any cell or label is read, so every value gathered below reflects what
            ' this call and the two handler calls that follow leave in the grid and controls.
            Lap_datagridveiw1()

            ' The Leave and Exited handlers are called directly with this click's sender and e
            ' rather than waiting for their own events.
            ToolStripTextBox1_Leave(sender, e)
            Process6_Exited(sender, e)

            ' k4 is the DateTimePicker1 date. In a .NET custom format the slash is replaced by the
            ' current culture's date separator, so the text follows the machine's regional
            ' settings. It is passed into each caltevik row below.
            k4 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' Receives the caltevik table, the hamza40 column name and tarkhname. Every
            ' Insert_record_caltevik call below writes tarkhname into that same hamza40 position,
            ' and this call runs before any of those inserts.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' Logs the print action with paired Arabic and English labels and the current time in
            ' three forms: a date, a 12-hour "hh:mm tt" string and a 24-hour "HH:mm" string (14:05
            ' gives "02:05 PM" and "14:05"). It also records the user, the machine name and the
            ' IP. The invoice number goes through Val, which reads leading digits and stops at the
            ' first other character, so "12A" logs 12 and a blank box logs 0.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المشتريات", "Purchase invoice", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            Dim bil10b As String

            ' bil10b holds the Arabic caption for a purchase invoice. It is both the hamza1 value
            ' searched in hamzatt and the argument later passed to R_print_photo.
            bil10b = "فاتورة مشتريات"
            ' Selects the hamzatt rows whose hamza1 equals that caption and whose hamza15 equals
            ' the current user name. The user name is bound as a parameter, and If(user_name, "")
            ' sends an empty string rather than a null value when user_name is Nothing.
            query3 = "select * from hamzatt where hamza1 = '" & bil10b & "' and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            data_set3 = New DataSet
            ' Fill opens the connection for the call when needed and places the result in
            ' Tables(0), which the count below reads.
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one: 0 means exactly one template row matched, -1 means
            ' none, and 1 or more means several. Only the value 0 leads to copying a template
            ' below.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Only when use_kind is 0 are the caltevik rows built. For any other value the method
            ' goes straight from the query to R_print_photo and the report choice, and the query
            ' result is not read.
            If use_kind = 0 Then

                ' dateh takes DateTimePicker2's date with the same culture-dependent separator as
                ' k4 and is passed to Inse_d.
                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                Dim pity, pity1 As Decimal
                pity = 0
                pity1 = 0
                ' Loops rows 0 through cr11 inclusive, so with cr11 = 2 three rows are summed.
                ' pity totals Column10 and pity1 totals Column3, e.g. Column10 values 10, 20 and 5
                ' give pity = 35. Val turns text it cannot read as a number into 0, so such cells
                ' add nothing.
                For oo = 0 To cr11
                    pity = CDec(pity) + Val(DataGridView1.Rows(oo).Cells("Column10").Value)
                    pity1 = CDec(pity1) + Val(DataGridView1.Rows(oo).Cells("Column3").Value)
                Next
                ' The hour and minute are passed as plain integer strings with no zero padding,
                ' e.g. 9:05 gives h400 = "9" and m400 = "5". For_time receives them before rte is
                ' read from Tdatet on the next step, so that order must stay.
                m400 = CStr(DateTimePicker2.Value.Minute)
                h400 = CStr(DateTimePicker2.Value.Hour)
                For_time(h400, m400)

                ' rte copies Tdatet right after For_time returns and is then passed both to Inse_d
                ' and into every caltevik row.
                rte = Tdatet

                Dim re As Decimal
                Dim g1g4 As String
                ' g1g4 is a fixed Arabic caption when bas63 is empty or equals 0, and empty for
                ' any other bas63 value. The empty-string test comes first, so an empty bas63
                ' never reaches the numeric comparison.
                If bas63 = "" Then
                    g1g4 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    g1g4 = "برنامج ليبرا للمحاسبة"
                Else
                    g1g4 = ""
                End If

                Dim rr9 As Decimal
                Dim tr9 As String
                ' When bas66 is "1", tr9 gets an Arabic line-discount caption and rr9 the Label23
                ' value; otherwise they are blank and zero. re is computed the same way in both
                ' branches as Label22 minus Label23 plus Label16, e.g. 500 - 20 + 10 = 490.
                If bas66 = "1" Then
                    tr9 = "خصم الاسطر"
                    ' This is an implicit string-to-Decimal conversion rather than Val, so Label23
                    ' text that is not a number throws here and the Catch takes over.
                    rr9 = Label23.Text
                    re = CDec(Val(Label22.Text) - Val(Label23.Text) + Val(Label16.Text))
                Else
                    tr9 = ""
                    rr9 = CDec("0")
                    re = CDec(Val(Label22.Text) - Val(Label23.Text) + Val(Label16.Text))
                End If


                ' net4 is Label29 less TextBox17, e.g. 1000 - 250 = 750, and is the amount passed
                ' to Inse_d. The raw TextBox17 text and its Get_String_A form (gagaga) both go
                ' into each caltevik row.
                Dim net4 As Decimal = CDec(Val(Label29.Text.Trim) - Val(TextBox17.Text.Trim))
                Dim gagaga As String = Get_String_A(TextBox17.Text)

                ' Inse_d runs once per print, before the per-row loop, with the ToolStripLabel3
                ' text, dateh, rte and net4.
                Inse_d(ToolStripLabel3.Text.Trim, dateh, rte, net4)

                Dim yui As String
                Dim re4 As Decimal
                Dim oll4 As String

                ' yui wraps the invoice number in parentheses with inner spaces, e.g. "12" becomes
                ' "( 12 )". Unlike the audit log above, it keeps the raw text rather than Val's
                ' number.
                yui = "( " & ToolStripTextBox1.Text & " )"

                ' Writes one caltevik row per grid row 0 through cr11, the same range summed
                ' above. Every row repeats the invoice-level values (re, pity, pity1, rr9, tr9,
                ' g1g4, k4, yui, rte and the text-box texts), so each stored line carries the
                ' totals alongside its own cells.
                For xx = 0 To cr11
                    ' re4 is the line's Column7 minus Column8, e.g. 120 - 20 = 100. It is then
                    ' formatted with the countn format string and parsed back by CDbl, so the
                    ' stored value carries whatever rounding that format applies.
                    re4 = CDec(DataGridView1.Rows(xx).Cells("Column7").Value - DataGridView1.Rows(xx).Cells("Column8").Value)
                    ' oll4 takes Column2 when bas134 is 0 and Column15 otherwise. Likewise, many
                    ' of the report patterns below accept either of those two columns being
                    ' visible.
                    If bas134 = 0 Then
                        oll4 = DataGridView1.Rows(xx).Cells("Column2").Value
                    Else
                        oll4 = DataGridView1.Rows(xx).Cells("Column15").Value
                    End If
                    ' With exactly one template row, its hamza1 to hamza50 fields fill the first
                    ' fifty data slots in order, except the hamza40 slot, which gets tarkhname.
                    ' With zero or several matches, the other branch fills all those slots with
                    ' empty strings and keeps tarkhname in the same place.
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' After the fifty template slots come two blanks, the line's Column27 and
                        ' Column20, and the invoice values. Next comes a fixed sequence of the
                        ' line's cells ending with oll4 and Column1, then fifty empty strings. The
                        ' argument order must match Insert_record_caltevik's parameter order
                        ' exactly.
                        Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), "", "", DataGridView1.Rows(xx).Cells("Column27").Value, DataGridView1.Rows(xx).Cells("Column20").Value, re, TextBox4.Text.Trim, ToolStripComboBox2.Text.Trim, Label16.Text, TextBox7.Text.Trim, CDbl(re4.ToString(countn)), bas81, bas83, tr9, g1g4, rr9, pity1, pity, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, k4, ComboBox1.Text, TextBox3.Text.Trim, yui, bbname, TextBox2.Text.Trim, gagaga, mtt9, mtt8, rte, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(xx).Cells("Column11").Value, DataGridView1.Rows(xx).Cells("Column10").Value, DataGridView1.Rows(xx).Cells("Column9").Value, DataGridView1.Rows(xx).Cells("Column8").Value, DataGridView1.Rows(xx).Cells("Column7").Value, DataGridView1.Rows(xx).Cells("Column6").Value, DataGridView1.Rows(xx).Cells("Column5").Value, DataGridView1.Rows(xx).Cells("Column4").Value, DataGridView1.Rows(xx).Cells("Column14").Value, DataGridView1.Rows(xx).Cells("Column3").Value, DataGridView1.Rows(xx).Cells("Column13").Value, DataGridView1.Rows(xx).Cells("Column12").Value, oll4, DataGridView1.Rows(xx).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Uses the same argument layout as the template branch, so both paths fill
                        ' the same caltevik positions; only the fifty template slots differ.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(xx).Cells("Column27").Value, DataGridView1.Rows(xx).Cells("Column20").Value, re, TextBox4.Text.Trim, ToolStripComboBox2.Text.Trim, Label16.Text, TextBox7.Text.Trim, CDbl(re4.ToString(countn)), bas81, bas83, tr9, g1g4, rr9, pity1, pity, Label48.Text, TextBox6.Text.Trim, TextBox17.Text.Trim, k4, ComboBox1.Text, TextBox3.Text.Trim, yui, bbname, TextBox2.Text.Trim, gagaga, mtt9, mtt8, rte, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(xx).Cells("Column11").Value, DataGridView1.Rows(xx).Cells("Column10").Value, DataGridView1.Rows(xx).Cells("Column9").Value, DataGridView1.Rows(xx).Cells("Column8").Value, DataGridView1.Rows(xx).Cells("Column7").Value, DataGridView1.Rows(xx).Cells("Column6").Value, DataGridView1.Rows(xx).Cells("Column5").Value, DataGridView1.Rows(xx).Cells("Column4").Value, DataGridView1.Rows(xx).Cells("Column14").Value, DataGridView1.Rows(xx).Cells("Column3").Value, DataGridView1.Rows(xx).Cells("Column13").Value, DataGridView1.Rows(xx).Cells("Column12").Value, oll4, DataGridView1.Rows(xx).Cells("Column1").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            End If

            ' Called with the purchase-invoice caption after any rows are written and before the
            ' report file is chosen. It runs whatever use_kind is.
            R_print_photo(bil10b)

            ' bas653 picks between two tables of layouts: "0" or empty uses the first, "1" uses
            ' the second. Any other value leaves lode_rep unassigned by this method before Form76
            ' is shown.
            If bas653 = "0" Or bas653 = "" Then

                ' Each branch matches one exact pattern of visible grid columns and the first
                ' match wins, so reordering overlapping branches changes the chosen file. In this
                ' first group Column1 and Column2 are visible and Column14, Column15, Column18 and
                ' Column28 hidden. The report varies with Column12, Column13, the Column8 and
                ' Column9 pair (shown or hidden together) and Column11.
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    ' Base layout: neither Column12 nor Column13, with Column8, Column9 and
                    ' Column11 all shown.
                    lode_rep = "Report39.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report40.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    ' Column8 and Column9 hidden together with Column11 shown gives Report41. If
                    ' only one of the pair is hidden with the rest of this group's pattern, no
                    ' branch matches and the group's final Else applies.
                    lode_rep = "Report41.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report42.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' Column12 shown, Column13 hidden, Column8 and Column9 shown and Column11
                    ' hidden gives Report43, the same file the final Else of this group assigns.
                    lode_rep = "Report43.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report44.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report45.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' Report46 is chosen for this pattern and again for the next one, which
                    ' differs only by Column4 being hidden.
                    lode_rep = "Report46.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report46.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' From here Column13 takes Column12's place, and the four Column8/Column9 and
                    ' Column11 combinations repeat as Report47 to Report50.
                    lode_rep = "Report47.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report48.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report49.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report50.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' Both Column12 and Column13 are shown here, again across the four
                    ' Column8/Column9 and Column11 combinations, giving Report51 to Report54.
                    lode_rep = "Report51.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report52.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report53.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' This group requires Column14 visible and does not test Column18 or Column28,
                    ' so those two may be in either state. The same Column12, Column13,
                    ' Column8/Column9 and Column11 combinations map to Report56 through Report72.
                    lode_rep = "Report54.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    ' And binds tighter than Or in VB, so the parentheses group the Column2 and
                    ' Column15 tests: either one visible satisfies that part, and every other
                    ' listed column must still match. The Column1-hidden group below is grouped
                    ' the same way.
                    lode_rep = "Report56.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report57.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report59.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report60.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    ' Example: Column1, Column15, Column3, Column4, Column7 to Column10, Column12
                    ' and Column14 visible, with Column2, Column11 and Column13 hidden. The
                    ' grouping accepts Column15 in place of Column2, so this branch yields
                    ' Report61.
                    lode_rep = "Report61.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report62.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report63.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    ' Column13 takes Column12's place from here within the Column14 group, giving
                    ' Report65 to Report68.
                    lode_rep = "Report64.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report65.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report66.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report67.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report68.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report69.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report70.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report71.rdlc"
                ElseIf Column1.Visible = True And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report72.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    ' In this group Column1 is hidden and either Column2 or Column15 is visible.
                    lode_rep = "Report77.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report78.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report79.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report93.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report80.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report81.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report82.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report83.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report84.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report85.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report86.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report87.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report88.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    ' A Custom10 equal to this fixed Arabic value selects Report112; any other
                    ' value, including an empty one, selects Report89.
                    If Custom10 = "حربه" Then
                        lode_rep = "Report112.rdlc"
                    Else
                        lode_rep = "Report89.rdlc"
                    End If
                ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = True Then
                    lode_rep = "Report90.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                    lode_rep = "Report91.rdlc"
                ElseIf Column1.Visible = False And (Column2.Visible = True Or Column15.Visible = True) And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report92.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = False Or Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                    lode_rep = "Report6.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf bas653 = "1" Then
                ' Under bas653 = "1" only six patterns are tested. All of them have Column1,
                ' Column2, Column3, Column7 and Column10 visible and Column11, Column13 and
                ' Column14 hidden; they vary with Column12, Column4 and the Column8/Column9 pair.
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    ' For this pattern bas166 chooses the file: "0" gives Report245, "1" gives
                    ' Report272, and any other value leaves lode_rep without an assignment here.
                    If bas166 = "0" Then
                        lode_rep = "Report245.rdlc"
                    ElseIf bas166 = "1" Then
                        lode_rep = "Report272.rdlc"
                    End If
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report247.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report244.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And Column9.Visible = True And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report246.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report243.rdlc"
                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column18.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column28.Visible = False And Column11.Visible = False Then
                    lode_rep = "Report243.rdlc"
                Else
                    lode_rep = "Report244.rdlc"
                End If
            End If
            ' A new Form76 is created for each print and shown non-modally, so several previews
            ' can be open at once.
            Dim dd As New Form76
            dd.Text = "معاينة فاتورة مشتريات"
            dd.Show()
            ' Show returns without waiting for the preview to close, so lode_rep is cleared
            ' immediately. Form76 has to take the file name while it is being created and first
            ' shown, because any later read sees the empty string.
            lode_rep = ""
        Catch ex As Exception
            ' Any exception from the steps above is shown with its message, an exclamation icon
            ' and a fixed title code. The method then ends, so the preview is not opened and
            ' lode_rep is not cleared on this path.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1177")
        End Try


    End Sub


End Class
