' Builds a general sales-journal print job from whichever tab of the form is showing and opens it
' in a report window. The click handler clears earlier staging rows from the caltevik table, reads
' one header record from hamzatt for the current user, then writes one caltevik row per grid row.
' Each row mixes header fields, the two date-picker values, grid cells and the form's combo boxes
' and labels. Once the rows are written it calls r_print_photo, leaves a report file name in the
' shared lode_rep field and shows a new Form76. It relies on shared fields such as tarkhname,
' bas63, bas676, user_name, CSUD and the row limits cr12 and cr14.
Imports DevComponents.DotNetBar

Partial Public Class Form165
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Both tab branches run in the same order: refresh the grid, delete old staging rows, load the
    ''' header, insert rows, call r_print_photo, pick the report, then open Form76. If neither
    ''' TabItem1 nor TabItem2 is selected, the handler does nothing.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        Try

            Dim nm1, nm_comp_name, nwe_dat1, nwe_dat2 As String
            ' Format passes the pattern to the date's ToString, so month and day are zero-padded
            ' to two digits and each slash becomes the current culture's date separator. Both
            ' strings go into every staged row as the report period.
            nwe_dat1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            nwe_dat2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            If TabItem1.IsSelected = True Then

                ' Runs before any cell of DataGridView2 or cr12 is read, so whatever it changes in
                ' the grid is what gets staged.
                Call lap_datagridveiw2()

                ' Removes caltevik rows whose hamza40 matches tarkhname. Every insert below passes
                ' tarkhname in place of the header's hamza40, so rows from an earlier click under
                ' the same value do not pile up in the report.
                delet_caltevik_n("caltevik", "hamza40", tarkhname)


                ' An empty bas63, or one equal to zero, puts the fixed program title in
                ' nm_comp_name. Any other value leaves it blank. The name is staged in every row
                ' right after the header fields.
                If bas63 = "" Then
                    nm_comp_name = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    nm_comp_name = "برنامج ليبرا للمحاسبة"


                Else
                    nm_comp_name = ""

                End If


                nm1 = "يومية مبيعات اجمالية"

                ' The title and the user name travel as parameters, so Arabic text or quotes in
                ' either need no escaping in the SQL.
                query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"

                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", nm1)
                ' If(user_name, "") turns a Nothing user name into an empty string. AddWithValue
                ' with Nothing would leave the parameter without a value, and the query would
                ' fail.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so it is 0 only when exactly one header matches. One
                ' row gives 0, none gives -1 and two give 1. Only the one-row case copies header
                ' fields below; any other count stages blanks.
                kk3 = data_set3.Tables(0).Rows.Count - 1


                ' h runs from 0 to cr12 inclusive and indexes DataGridView2 rows directly. cr12
                ' must not exceed the grid's last row index, or the cell lookup throws and the
                ' Catch reports it.
                For h As Integer = 0 To cr12
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Argument order matters. It passes hamza1 to hamza39, then tarkhname in
                        ' place of hamza40 and bas676 in place of hamza41, and the rest of the
                        ' header. After that come the company name, the 1-based row number h + 1,
                        ' the two dates, the grid cells, the filter combos and labels, a run of
                        ' blanks and the summary labels. Grid column 12 is read by index, not by
                        ' name.
                        Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, bas676, data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), nm_comp_name, h + 1, nwe_dat1, nwe_dat2, DataGridView2.Rows.Item(h).Cells("Column8").Value, DataGridView2.Rows.Item(h).Cells("Column5").Value, DataGridView2.Rows.Item(h).Cells("Column14").Value, DataGridView2.Rows.Item(h).Cells("Column11").Value, DataGridView2.Rows.Item(h).Cells("Column1").Value, DataGridView2.Rows.Item(h).Cells("Column13").Value, DataGridView2.Rows.Item(h).Cells("Column18").Value, DataGridView2.Rows.Item(h).Cells("Column23").Value, DataGridView2.Rows.Item(h).Cells("Column19").Value, DataGridView2.Rows.Item(h).Cells("Column6").Value, DataGridView2.Rows.Item(h).Cells("Column10").Value, DataGridView2.Rows.Item(h).Cells("Column16").Value, DataGridView2.Item(12, h).Value, ComboBox3.Text, ComboBox5.Text, ComboBox2.Text, ComboBox4.Text.Trim, TextBox1.Text.Trim, ComboBox19.Text, Label6.Text, ComboBox7.Text, ComboBox6.Text, DataGridView2.Rows.Item(h).Cells("Column23").Value, DataGridView2.Rows.Item(h).Cells("Column18").Value, DataGridView2.Rows.Item(h).Cells("Column6").Value, Label12.Text, Label14.Text, Label17.Text, Label22.Text, Label24.Text, Label26.Text, DataGridView2.Rows.Item(h).Cells("Column12").Value, DataGridView2.Rows.Item(h).Cells("Column26").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Label43.Text, Label37.Text, Label50.Text, Label38.Text, Label39.Text, Label36.Text, Label27.Text, Label51.Text, Label28.Text, Label29.Text, Label6.Text, Label26.Text, Label53.Text, Label24.Text, Label22.Text)

                    Else

                        ' Same layout as the single-header call, but every header field is blank.
                        ' tarkhname, bas676 and the grid, combo and label values are still staged,
                        ' so the report gets its lines even without a stored header.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", nm_comp_name, h + 1, nwe_dat1, nwe_dat2, DataGridView2.Rows.Item(h).Cells("Column8").Value, DataGridView2.Rows.Item(h).Cells("Column5").Value, DataGridView2.Rows.Item(h).Cells("Column14").Value, DataGridView2.Rows.Item(h).Cells("Column11").Value, DataGridView2.Rows.Item(h).Cells("Column1").Value, DataGridView2.Rows.Item(h).Cells("Column13").Value, DataGridView2.Rows.Item(h).Cells("Column18").Value, DataGridView2.Rows.Item(h).Cells("Column23").Value, DataGridView2.Rows.Item(h).Cells("Column19").Value, DataGridView2.Rows.Item(h).Cells("Column6").Value, DataGridView2.Rows.Item(h).Cells("Column10").Value, DataGridView2.Rows.Item(h).Cells("Column16").Value, DataGridView2.Item(12, h).Value, ComboBox3.Text, ComboBox5.Text, ComboBox2.Text, ComboBox4.Text.Trim, TextBox1.Text.Trim, ComboBox19.Text, Label6.Text, ComboBox7.Text, ComboBox6.Text, DataGridView2.Rows.Item(h).Cells("Column23").Value, DataGridView2.Rows.Item(h).Cells("Column19").Value, DataGridView2.Rows.Item(h).Cells("Column6").Value, Label12.Text, Label14.Text, Label17.Text, Label22.Text, Label24.Text, Label26.Text, DataGridView2.Rows.Item(h).Cells("Column12").Value, DataGridView2.Rows.Item(h).Cells("Column26").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Label43.Text, Label37.Text, Label50.Text, Label38.Text, Label39.Text, Label36.Text, Label27.Text, Label51.Text, Label28.Text, Label29.Text, Label6.Text, Label26.Text, Label53.Text, Label24.Text, Label22.Text)

                    End If

                Next

                ' Runs after all rows are inserted and before Form76 opens. It is keyed by the
                ' same title used for the header lookup.
                Call r_print_photo(nm1)
                ' The Button5 caption works as a two-state switch. If it matches neither text,
                ' lode_rep keeps whatever value it already had.
                If Button5.Text = "عرض تحليل المبيعات" Then
                    ' All five patterns need Column8, 14, 11, 18, 23, 19, 6 and 10 shown, and
                    ' Column13, 4, 3, 7, 9 and 2 hidden. They differ only in Column5, Column1 and
                    ' Column12. For example, with Column5 shown, Column1 hidden and Column12
                    ' shown, this test fails on Column12 and the next matches, giving Report277.
                    ' And does not short-circuit, so every Visible property is read.
                    If Column8.Visible = True And Column5.Visible = True And Column14.Visible = True And Column11.Visible = True And Column1.Visible = False And Column13.Visible = False And Column18.Visible = True And Column23.Visible = True And Column19.Visible = True And Column6.Visible = True And Column10.Visible = True And Column4.Visible = False And Column3.Visible = False And Column7.Visible = False And Column9.Visible = False And Column2.Visible = False And Column12.Visible = False Then
                        lode_rep = "Report276.rdlc"
                    ElseIf Column8.Visible = True And Column5.Visible = True And Column14.Visible = True And Column11.Visible = True And Column1.Visible = False And Column13.Visible = False And Column18.Visible = True And Column23.Visible = True And Column19.Visible = True And Column6.Visible = True And Column10.Visible = True And Column4.Visible = False And Column3.Visible = False And Column7.Visible = False And Column9.Visible = False And Column2.Visible = False And Column12.Visible = True Then
                        lode_rep = "Report277.rdlc"
                    ElseIf Column8.Visible = True And Column5.Visible = True And Column14.Visible = True And Column11.Visible = True And Column1.Visible = True And Column13.Visible = False And Column18.Visible = True And Column23.Visible = True And Column19.Visible = True And Column6.Visible = True And Column10.Visible = True And Column4.Visible = False And Column3.Visible = False And Column7.Visible = False And Column9.Visible = False And Column2.Visible = False And Column12.Visible = True Then
                        lode_rep = "Report361.rdlc"
                    ElseIf Column8.Visible = True And Column5.Visible = True And Column14.Visible = True And Column11.Visible = True And Column1.Visible = True And Column13.Visible = False And Column18.Visible = True And Column23.Visible = True And Column19.Visible = True And Column6.Visible = True And Column10.Visible = True And Column4.Visible = False And Column3.Visible = False And Column7.Visible = False And Column9.Visible = False And Column2.Visible = False And Column12.Visible = False Then
                        lode_rep = "Report362.rdlc"
                    ElseIf Column8.Visible = True And Column5.Visible = False And Column14.Visible = True And Column11.Visible = True And Column1.Visible = False And Column13.Visible = False And Column18.Visible = True And Column23.Visible = True And Column19.Visible = True And Column6.Visible = True And Column10.Visible = True And Column4.Visible = False And Column3.Visible = False And Column7.Visible = False And Column9.Visible = False And Column2.Visible = False And Column12.Visible = False Then
                        lode_rep = "Report363.rdlc"
                    Else
                        ' Any other mix of visible columns falls back to this layout. That
                        ' includes a mix where a column outside the three varying ones differs.
                        lode_rep = "Report175.rdlc"
                    End If
                ElseIf Button5.Text = "اخفاء تحليل المبيعات" Then
                    ' With the other caption, column visibility is not checked and one fixed
                    ' report is used.
                    lode_rep = "Report226.rdlc"
                End If

                ' The report name reaches Form76 only through lode_rep, which is assigned before
                ' the form is constructed; no argument carries it.
                Dim frm As New Form76
                frm.Text = "يومية مبيعات اجمالية"
                frm.Show()

            ElseIf TabItem2.IsSelected = True Then


                ' The second tab stages from DataGridView1 and cr14, and this call runs before
                ' either is read.
                Call lap_datagridveiw1_1()

                ' Same cleanup as the first tab, keyed on hamza40 and tarkhname. Rows staged by
                ' either tab under the current tarkhname are cleared before new ones are written.
                delet_caltevik_n("caltevik", "hamza40", tarkhname)


                If bas63 = "" Then
                    nm_comp_name = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    nm_comp_name = "برنامج ليبرا للمحاسبة"
                Else
                    nm_comp_name = ""
                End If


                nm1 = "يومية مبيعات اجمالية"

                query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"

                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", nm1)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' Same single-header rule as the first tab: exactly one matching row makes kk3
                ' zero.
                kk3 = data_set3.Tables(0).Rows.Count - 1


                ' The bound is inclusive again, so cr14 must not exceed DataGridView1's last row
                ' index.
                For h As Integer = 0 To cr14
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Only grid columns 0 to 2 are staged here, by index, and the header's own
                        ' hamza41 is kept instead of bas676. The slots the first tab fills from
                        ' other grid columns and labels are passed as blanks.
                        Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), nm_comp_name, h + 1, nwe_dat1, nwe_dat2, DataGridView1.Item(0, h).Value, DataGridView1.Item(1, h).Value, DataGridView1.Item(2, h).Value, "", "", "", "", "", "", "", "", "", "", ComboBox3.Text, ComboBox5.Text, ComboBox2.Text, ComboBox4.Text.Trim, TextBox1.Text.Trim, ComboBox19.Text, Label6.Text, ComboBox7.Text, ComboBox6.Text, "", "", "", Label12.Text, Label14.Text, Label17.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' With no single header, hamza41 and all header fields are blank. The
                        ' three grid cells, the dates and the filters are still written.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", nm_comp_name, h + 1, nwe_dat1, nwe_dat2, DataGridView1.Item(0, h).Value, DataGridView1.Item(1, h).Value, DataGridView1.Item(2, h).Value, "", "", "", "", "", "", "", "", "", "", ComboBox3.Text, ComboBox5.Text, ComboBox2.Text, ComboBox4.Text.Trim, TextBox1.Text.Trim, ComboBox19.Text, Label6.Text, ComboBox7.Text, ComboBox6.Text, "", "", "", Label12.Text, Label14.Text, Label17.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                Next

                Call r_print_photo(nm1)

                ' This tab always uses one report, whatever the column visibility or Button5
                ' caption.
                lode_rep = "Report240.rdlc"
                Dim frm As New Form76
                frm.Text = "يومية مبيعات اجمالية"
                frm.Show()

            End If

        Catch ex As Exception
            ' Any failure, such as an out-of-range grid row or a database error, ends the click
            ' with only a warning box. Rows inserted before the failure are not removed by this
            ' handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4149")
        End Try
    End Sub


End Class
