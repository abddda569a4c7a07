' Builds the print data for a price-quote preview from the form's item grid and then opens the
' preview. The click handler first clears earlier caltevik rows keyed by tarkhname and loads the
' quote header template for the current user from hamzatt. It then writes one caltevik row per
' grid row, mixing header fields, form text, per-row cell values and flags read from the bas-named
' fields. Next it runs one of two QR routines and the three picture routines, and writes a report
' file name into the shared lode_rep based on which grid columns are visible. Finally it shows
' Form76 and clears lode_rep, all inside one Try block, so a failure at any step ends the handler
' with a message box.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms

Partial Public Class Form167
    Inherits Form

    ''' <summary>
    ''' Runs in a fixed order: clear-out, header lookup, totals, row inserts, QR and picture
    ''' routines, report choice, preview. lode_rep is given its value only in the report choice,
    ''' just before Form76 is created and shown.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            Dim DTPick As New DateTimePicker
            Dim colIndex As Integer
            ' Reading CurrentCell and CurrentRow throws when the grid has no current cell. The
            ' Catch below turns that into a message box, and it happens before anything is deleted
            ' or inserted.
            colIndex = DataGridView1.CurrentCell.ColumnIndex
            Dim rowIndex As Integer = DataGridView1.CurrentRow.Index
            Dim Y As Integer = rowIndex.ToString
            lap_datagridveiw1()
            Dim q As Integer
            Dim ff As Integer
            Dim tnn As Decimal
            Dim tax1n As String
            PRLOG = 1
            ' Date_0 comes from the visible DateTimePicker1. dateh and time7 further down come
            ' from DTPick instead, so the rows can carry two different dates.
            Dim Date_0 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' tarkhname is also passed in the 40th header slot of every insert below, the slot
            ' matching the hamza40 column named here. So the clear-out and the new rows share that
            ' key, and clicking again replaces the rows instead of adding to them.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim name_0 As String
            name_0 = "عرض سعر"
            ' Selects the header template rows whose hamza1 is the quote name and whose hamza15 is
            ' the user name. Both values go in as parameters, so their text is never spliced into
            ' the SQL.
            query3 = "select * from hamzatt where hamza1 = @name and hamza15 = @user"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@name", name_0)
            ' ADO.NET sends no value for a parameter whose Value is Nothing and the query then
            ' fails for a missing parameter. Passing an empty string instead keeps the query valid
            ' and matches rows with an empty hamza15.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index: one template row gives 0, two rows give 1, and none gives
            ' -1. Only the value 0 fills the header fields in the loop below; every other count
            ' writes them blank.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' DTPick is never placed on the form, so its Value is the moment it was created. dateh
            ' and time7 therefore hold the current date and a 12-hour time such as "03:45 PM".
            dateh = Format(DTPick.Value, "yyyy/MM/dd")
            Dim sum10, sumq, sumq1, sumn, tn2, sumallbas342n As Decimal
            ' Both loops run from 0 to cr11 inclusive, so cr11 is read as the index of the last
            ' grid row to print. Val gives 0 for empty or non-numeric text, so Column3 values "2",
            ' "" and "3.5" total 5.5 in sumq. That one total is passed unchanged into every row.
            For q = 0 To cr11
                sum10 = sum10 + Val(DataGridView1.Rows(q).Cells("Column10").Value)
                sumq = sumq + Val(DataGridView1.Rows(q).Cells("Column3").Value)

            Next
            Dim time7 = DTPick.Value.ToString("hh:mm tt")
            Dim txdsc As String
            ' The empty check comes first so the numeric comparison is never reached with empty
            ' text, which Visual Basic cannot convert to a number when bas63 holds text. Empty or
            ' 0 both print the fixed caption; any other value prints nothing.
            If (bas63 = "") Then
                txdsc = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                txdsc = "برنامج ليبرا للمحاسبة"
            Else
                txdsc = ""
            End If
            Dim sumx As Decimal
            Dim jj77 As String
            ' When bas285 is 1, every row carries the line-discount label and the TextBox40
            ' amount. Otherwise both slots carry an empty label and 0.
            If bas285 = 1 Then
                jj77 = "خصم الاسطر"
                ' The text is converted to Decimal here. Non-numeric text throws into the Catch
                ' after the old caltevik rows have already been deleted and before any new ones
                ' are written.
                sumx = TextBox40.Text
            Else
                jj77 = ""
                sumx = "0"
            End If
            Dim n1 As String
            ' n1 joins the Get_String_A result for TextBox17, a space and the ComboBox3 text. The
            ' raw TextBox17 text is still passed separately in each insert.
            n1 = Get_String_A(TextBox17.Text)
            n1 = (n1 & " " & ComboBox3.Text)
            ' Called once per click, before the row loop, with the DTPick date and time rather
            ' than DateTimePicker1.
            inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, time7, tnn)
            Dim mt99 As String, a__m As Decimal
            Dim mt55 As String
            ' Wraps the toolbar text in spaced brackets, so "12" becomes "( 12 )".
            mt99 = "( " & ToolStripTextBox1.Text & " )"
            For ff = 0 To cr11
                ' a__m is Column7 minus Column9, so 100 and 15 give 85. Later it is formatted with
                ' countn and read back by CDbl, so a format such as "0.00" turns 85.456 into 85.46
                ' before it is stored.
                a__m = DataGridView1.Rows(ff).Cells("Column7").Value - DataGridView1.Rows(ff).Cells("Column9").Value
                ' bas342 decides which grid column fills the mt55 slot of the row: Column2 when it
                ' is 1, Column15 otherwise.
                If bas342 = 1 Then
                    mt55 = DataGridView1.Rows(ff).Cells("Column2").Value
                Else
                    mt55 = DataGridView1.Rows(ff).Cells("Column15").Value
                End If
                ' The template fields are copied only when exactly one hamzatt row matched. The
                ' per-row and form values are written the same way in both branches.
                If (kk3 = 0) Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' Arguments are positional, so their order must match the caltevik parameter
                    ' list; a shift of one field moves every later value into the wrong column.
                    ' One print row is written per grid row, and the same header values repeat on
                    ' each.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"),
                                data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"),
                                data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"),
                                data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"),
                                data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"),
                                data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), Me.TextBox9.Text.Trim,
                                Me.TextBox4.Text.Trim, Me.Label26.Text, data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas677,
                                data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), Me.TextBox28.Text.Trim,
                                Me.TextBox15.Text.Trim, Me.Label25.Text, DataGridView1.Rows(ff).Cells("Column43").Value, "", "", Me.ToolStripComboBox2.Text, "", "", "", "",
                                DataGridView1.Rows(ff).Cells("Column21").Value, DataGridView1.Rows(ff).Cells("Column25").Value, CDbl(a__m.ToString(countn)),
                                bas263, bas262, jj77, txdsc, sumx, sumq, Me.Label22.Text, Me.Label48.Text, Me.TextBox6.Text.Trim, Me.TextBox17.Text.Trim, Date_0, "", Me.TextBox3.Text.Trim,
                                mt99, bas349, Me.TextBox2.Text.Trim, n1, mtt9, mtt8, time7, mtt6, mtt5, mtt4, mtt3, mtt2,
                                mtt1, DataGridView1.Rows(ff).Cells("Column11").Value, DataGridView1.Rows(ff).Cells("Column10").Value,
                                DataGridView1.Rows(ff).Cells("Column9").Value, DataGridView1.Rows(ff).Cells("Column8").Value,
                                DataGridView1.Rows(ff).Cells("Column7").Value, DataGridView1.Rows(ff).Cells("Column5").Value,
                                DataGridView1.Rows(ff).Cells("Column19").Value, DataGridView1.Rows(ff).Cells("Column4").Value,
                                DataGridView1.Rows(ff).Cells("Column14").Value, DataGridView1.Rows(ff).Cells("Column3").Value,
                                DataGridView1.Rows(ff).Cells("Column13").Value, DataGridView1.Rows(ff).Cells("Column12").Value,
                                mt55, DataGridView1.Rows(ff).Cells("Column1").Value,
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "")
                Else
                    ' Same argument layout as the branch above, with every template slot written
                    ' as an empty string. Any change to one call has to be mirrored here to keep
                    ' the columns aligned.
                    Insert_record_caltevik("caltevik", "", "", "", "",
                                  "", "", "", "", "",
                                  "", "", "", "", "", "", "",
                                  "", "", "", "", "",
                                  "", "", "", "", "", "",
                                  "", "", "", "", "", Me.TextBox9.Text.Trim,
                                   Me.TextBox4.Text.Trim, Me.Label26.Text, "", "", "", "", tarkhname, bas677,
                                    "", "", "", "", "", Me.TextBox28.Text.Trim,
                                    Me.TextBox15.Text.Trim, Me.Label25.Text, DataGridView1.Rows(ff).Cells("Column43").Value, "", "", Me.ToolStripComboBox2.Text, "", "", "", "",
                                             DataGridView1.Rows(ff).Cells("Column21").Value, DataGridView1.Rows(ff).Cells("Column25").Value, CDbl(a__m.ToString(countn)),
                                               bas263, bas262, jj77, txdsc, sumx, sumq, Me.Label22.Text, Me.Label48.Text, Me.TextBox6.Text.Trim, Me.TextBox17.Text.Trim, Date_0, "", Me.TextBox3.Text.Trim,
                                              mt99, bas349, Me.TextBox2.Text.Trim, n1, mtt9, mtt8, time7, mtt6, mtt5, mtt4, mtt3, mtt2,
                                        mtt1, DataGridView1.Rows(ff).Cells("Column11").Value, DataGridView1.Rows(ff).Cells("Column10").Value,
                                        DataGridView1.Rows(ff).Cells("Column9").Value, DataGridView1.Rows(ff).Cells("Column8").Value,
                                        DataGridView1.Rows(ff).Cells("Column7").Value, DataGridView1.Rows(ff).Cells("Column5").Value,
                                        DataGridView1.Rows(ff).Cells("Column19").Value, DataGridView1.Rows(ff).Cells("Column4").Value,
                                        DataGridView1.Rows(ff).Cells("Column14").Value, DataGridView1.Rows(ff).Cells("Column3").Value,
                                        DataGridView1.Rows(ff).Cells("Column13").Value, DataGridView1.Rows(ff).Cells("Column12").Value,
                                        mt55, DataGridView1.Rows(ff).Cells("Column1").Value,
                                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "")


                End If

            Next
            ' A bas764 of "0" runs qr02 and "1" runs qr01; any other value runs neither QR
            ' routine.
            If bas764 = "0" Then
                qr02()
            ElseIf bas764 = "1" Then
                qr01()

            End If
            ' The three picture routines receive the same quote name used for the hamzatt lookup.
            ' They run after all caltevik rows have been written.
            r_print_photo(name_0)
            R_print_photo1(name_0)
            R_print_photoQR(name_0)
            ' The branches are tried top to bottom and the first match wins, so their order
            ' matters wherever two conditions overlap. VB And evaluates every operand, which is
            ' harmless here because each operand only reads a Visible flag.
            If Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column25.Visible = True And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = True And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = True And
                     Me.Column9.Visible = True And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then

                ' Reached when Column25 is visible, Column12 is hidden and the core columns 1, 2,
                ' 3, 4, 7, 8, 9 and 10 show.
                lode_rep = "Report179.rdlc"

            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column25.Visible = False And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = True And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = True And
                     Me.Column9.Visible = True And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then

                ' bas653 "1" picks a dedicated layout and any other value falls back to Report178.
                ' Several branches below follow the same pattern with their own pair of files.
                If bas653 = "1" Then
                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report178.rdlc"
                End If
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column25.Visible = False And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = True And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = False And
                     Me.Column9.Visible = False And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then

                ' Matches the branch above except that Column8 and Column9 are hidden.
                If bas653 = "1" Then
                    lode_rep = "Report339.rdlc"
                Else
                    lode_rep = "Report178.rdlc"
                End If
            ElseIf Me.Column1.Visible = False And Me.Column2.Visible = True And
              Me.Column25.Visible = False And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = True And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = True And
                     Me.Column9.Visible = True And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then

                ' The layout with Column1 hidden and Column12 shown; the other columns match the
                ' Report301 branch.
                If bas653 = "1" Then
                    lode_rep = "Report259.rdlc"
                Else
                    lode_rep = "Report178.rdlc"
                End If
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column15.Visible = False And Me.Column25.Visible = False And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column57.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = True And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = True And
                     Me.Column9.Visible = True And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False _
             And Me.Column27.Visible = False And Me.Column28.Visible = False _
             And Me.Column60.Visible = False _
             Then

                ' This branch is stricter than the Report180 branch after it, because it also
                ' requires Column15, Column57, Column27, Column28 and Column60 hidden. With all of
                ' those hidden it is reached first and bas653 decides the file.
                If bas653 = "1" Then
                    lode_rep = "Report232.rdlc"
                Else
                    lode_rep = "Report180.rdlc"
                End If
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
             Me.Column25.Visible = False And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column21.Visible = False And
             Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                   Me.Column4.Visible = True And Me.Column19.Visible = False And
             Me.Column7.Visible = True And
                    Me.Column8.Visible = True And
                    Me.Column9.Visible = True And
                    Me.Column10.Visible = True And
                    Me.Column11.Visible = False And Me.Column18.Visible = False And
             Me.Column5.Visible = False And Me.Column6.Visible = False _
            And Me.Column20.Visible = False _
            And Me.Column24.Visible = False And Me.Column26.Visible = False Then
                ' Reached for the same core layout when any of Column15, Column57, Column27,
                ' Column28 or Column60 is visible, and always uses Report180.
                lode_rep = "Report180.rdlc"
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
            Me.Column25.Visible = False And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column21.Visible = False And
            Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                  Me.Column4.Visible = False And Me.Column19.Visible = False And
            Me.Column7.Visible = True And
                   Me.Column8.Visible = True And
                   Me.Column9.Visible = True And
                   Me.Column10.Visible = True And
                   Me.Column11.Visible = False And Me.Column18.Visible = False And
            Me.Column5.Visible = False And Me.Column6.Visible = False _
           And Me.Column20.Visible = False _
           And Me.Column24.Visible = False And Me.Column26.Visible = False Then
                ' The same layout with Column4 hidden, again mapped to Report180.
                lode_rep = "Report180.rdlc"
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column25.Visible = False And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = True And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = False And
                     Me.Column9.Visible = False And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then
                ' Column12 and Column25 are hidden, Column8 and Column9 are hidden, and Column4
                ' shows. bas653 picks Report314, otherwise Report181.
                If bas653 = "1" Then
                    lode_rep = "Report314.rdlc"
                Else
                    lode_rep = "Report181.rdlc"
                End If
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column25.Visible = False And Me.Column12.Visible = False And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = False And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = False And
                     Me.Column9.Visible = False And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then
                ' Like the previous branch but with Column4 hidden as well.
                lode_rep = "Report182.rdlc"
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = True And
              Me.Column25.Visible = True And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column21.Visible = True And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = False And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = False And
                     Me.Column9.Visible = False And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then
                ' Column25, Column12 and Column21 are visible while Column4, Column8 and Column9
                ' are hidden.
                lode_rep = "Report228.rdlc"
            ElseIf Me.Column1.Visible = True And Me.Column2.Visible = False And Me.Column15.Visible = False And
              Me.Column25.Visible = False And Me.Column12.Visible = True And Me.Column13.Visible = False And Me.Column21.Visible = False And
              Me.Column22.Visible = False And Me.Column23.Visible = False And Me.Column57.Visible = False And Me.Column3.Visible = True And Me.Column14.Visible = False And
                    Me.Column4.Visible = False And Me.Column19.Visible = False And
              Me.Column7.Visible = True And
                     Me.Column8.Visible = False And
                     Me.Column9.Visible = False And
                     Me.Column10.Visible = True And
                     Me.Column11.Visible = False And Me.Column18.Visible = False And
              Me.Column5.Visible = False And Me.Column6.Visible = False _
             And Me.Column20.Visible = False _
             And Me.Column24.Visible = False And Me.Column26.Visible = False Then

                ' The only branch that requires Column2 hidden. bas653 picks Report312, otherwise
                ' Report180.
                If bas653 = "1" Then
                    lode_rep = "Report312.rdlc"
                Else
                    lode_rep = "Report180.rdlc"
                End If
            Else
                ' Any visibility combination not listed above, for example Column5 visible, ends
                ' here.
                lode_rep = "Report232.rdlc"


            End If
            ' Show is not modal, so the handler goes on at once. Whatever the preview reads from
            ' lode_rep has to be read by the time Show returns.
            Dim s As New Form76
            s.Text = "معاينة فاتورة عرض سعر"
            s.Show()
            ' lode_rep is emptied right after the preview opens.
            lode_rep = ""

        Catch ex As Exception

            ' Any exception in the steps above lands here and ends the handler with its message.
            ' Nothing here rolls back caltevik rows that were deleted or inserted before the
            ' failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub
End Class
