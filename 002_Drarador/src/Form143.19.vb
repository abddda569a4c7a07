' Handles a menu command that writes the grid's lines into the caltevik table and then opens a
' preview. It refreshes the grid data, calls delet_caltevik_n on caltevik with tarkhname, and
' loads the hamzatt rows that match a fixed label and the current user, to use as a header
' template. When use_kind is 0 it computes totals and, line by line, either merges a grid row into
' a matching caltevik row or inserts a new one that carries the header, the totals and that row's
' cells. Afterwards bas26 and bas32 either choose the report file placed in the shared lode_rep or
' send PrintDocument1 straight to the printer. Form76 is then shown modally, and lode_rep is
' cleared once it closes.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Data.OleDb

Partial Public Class Form143
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' All steps share one Try, so if a call fails partway through, nothing here undoes the earlier
    ''' delet_caltevik_n, inse_d, insert or update calls; the handler only shows the message.
    ''' </summary>
    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click
        Try

            Dim acc As String
            Dim caltevik_aug08 As String

            ' If the grid has no current cell or row, these reads throw, and the Catch ends the
            ' handler before anything is written.
            Dim dataCELL As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim dataROW As Integer = DataGridView1.CurrentRow.Index
            Dim data_row_ind As Integer = CInt(dataROW.ToString())

            'get data in grid
            lap_datagridveiw1()

            ' In a .NET custom date format "/" is the culture's date separator, so the stored text
            ' follows the machine's regional settings.
            caltevik_aug08 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' This runs before the use_kind check, so it happens even when use_kind is not 0 and
            ' nothing is inserted afterwards.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)

            acc = "فاتورة نقطة بيع"

            ' The user parameter falls back to an empty string when user_name is Nothing, so the
            ' query still binds a value.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", acc)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one: no match gives -1, one match gives 0, two matches
            ' give 1. Only kk3 = 0 later copies the template.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Only use_kind 0 writes invoice lines; any other value goes straight to report
            ' selection and the preview.
            If use_kind = 0 Then

                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                Dim nn1, nn2, nn3, nn5 As Decimal

                nn2 = 0
                nn3 = 0

                ' The range is inclusive, so cr11 is treated as the last grid row index; cr11 = -1
                ' processes no rows. Val reads leading digits and gives 0 for empty or non-numeric
                ' cells, so bad cells add nothing instead of throwing.
                For row_index2 = 0 To cr11
                    nn2 = nn2 + (Val(DataGridView1.Rows(row_index2).Cells("Column10").Value()))

                    nn3 = nn3 + (Val(DataGridView1.Rows(row_index2).Cells("Column3").Value()))

                Next

                ' "hh" is a 12-hour clock and "tt" the AM/PM designator, for example "03:05 PM".
                Dim time_r As String = DateTimePicker2.Value.ToString("hh:mm tt")

                Dim bas63A, bas18A As String
                Dim bas18B As Decimal

                ' An empty or zero bas63 selects a fixed caption text; any other value passes an
                ' empty string in its place.
                If bas63 = "" Then
                    bas63A = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = 0 Then
                    bas63A = "برنامج ليبرا للمحاسبة"
                Else
                    bas63A = ""
                End If

                ' Label23's text is converted to Decimal implicitly here; non-numeric text throws,
                ' and the Catch reports it.
                If bas18 = 1 Then
                    bas18A = "حسم الاقلام"
                    bas18B = Label23.Text()
                Else
                    bas18A = ""
                    bas18B = 0
                End If

                ' For example, Label29 "100" and TextBox17 "20" give nn1 = 120, which inse_d
                ' receives as the string "120".
                nn1 = Val(Label29.Text().Trim()) + Val(TextBox17.Text().Trim())


                ' mun_4 joins Get_String_A's result for the TextBox17 amount with ComboBox3's
                ' text; every insert below passes it unchanged.
                Dim mun_3 As String = Get_String_A(TextBox17.Text())
                Dim mun_4 As String = mun_3 & " " & ComboBox3.Text

                ' inse_d is called once per command, before any line rows are written.
                inse_d(ToolStripLabel3.Text().Trim(), ComboBox20.Text(), dateh, time_r, CStr(nn1))

                ' Only the template-copy inserts pass this bracketed form; the blank-template
                ' inserts pass ToolStripTextBox1's raw text.
                Dim okh_name As String = "( " & ToolStripTextBox1.Text & " )"

                Dim bbnn2 As Decimal
                Dim bb2, bb3, ItemNAME As String

                ' Column12's visibility chooses between two modes. When it is hidden, lines are
                ' merged into existing caltevik rows and inserts are counted; when it is visible,
                ' every line is inserted.
                If Column12.Visible = False Then

                    Dim dd As Integer = 0

                    For row_index2 = 0 To cr11

                        ' For example, Column7 = 10 and Column9 = 2 give nn5 = 8, which is later
                        ' formatted with countn and passed to the insert.
                        nn5 = DataGridView1.Rows(row_index2).Cells("Column7").Value() - DataGridView1.Rows(row_index2).Cells("Column9").Value()

                        bb2 = (DataGridView1.Rows(row_index2).Cells("Column4").Value()) & " " & DataGridView1.Rows(row_index2).Cells("Column3").Value()

                        bbnn2 = DataGridView1.Rows(row_index2).Cells("Column7").Value()

                        ItemNAME = DataGridView1.Rows(row_index2).Cells("Column4").Value

                        bb3 = DataGridView1.Rows(row_index2).Cells("Column2").Value()

                        ' A row matches on the Column2 code, the Column4 name and the price as
                        ' text. The price goes through CStr, so "7.5" and "7.50" are different
                        ' keys.
                        strSQL2 = "select * from caltevik where tba49 = @tba49 and tba44= @tba44 and tba39 = @tba39"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba49", If(bb3, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba44", If(ItemNAME, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba39", CStr(bbnn2))
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1

                        ' When several caltevik rows match, the last one returned is the one
                        ' merged into.
                        If kk2 >= 0 Then
                            Dim soro2, soron2 As Decimal

                            data_row2 = CType(data_set2.Tables(0).Rows(kk2), DataRow)

                            ' For example, a stored tba46 of 4 and a grid Column3 of 2 give soro2
                            ' = 6 and bb2 = "name 6", so the quantity accumulates instead of
                            ' adding a duplicate row.
                            soro2 = CDbl(data_row2("tba46")) + CDbl(DataGridView1.Rows(row_index2).Cells("Column3").Value())
                            bb2 = (DataGridView1.Rows(row_index2).Cells("Column4").Value()) & " " & soro2

                            ' The line total is price times the new quantity, rounded by
                            ' formatting it with countn and parsing it back. With countn = "0.00",
                            ' 2.5 × 3.333 = 8.3325 is stored as 8.33.
                            soron2 = bbnn2 * soro2
                            soron2 = CDbl(soron2.ToString(countn))

                            ' update_20 receives the Column2 code, the new quantity, the rebuilt
                            ' text and the rounded total; this path does not increment dd.
                            update_20("caltevik", bb3, soro2, bb2, soron2)

                        ElseIf kk2 < 0 Then

                            Dim nn_row1 As String

                            ' The text "0" in bas136 takes the line key from Column2; any other
                            ' value takes it from Column15.
                            If bas136 = "0" Then
                                nn_row1 = DataGridView1.Rows(row_index2).Cells("Column2").Value()
                            Else
                                nn_row1 = DataGridView1.Rows(row_index2).Cells("Column15").Value()
                            End If


                            ' Only exactly one template row is copied. With none, or with more
                            ' than one, the blank-template insert runs instead.
                            If kk3 = 0 Then
                                data_row = CType(data_set3.Tables(0).Rows(kk3), DataRow)

                                ' The template's hamza fields fill the first fifty positions in
                                ' order, except position 40, which takes tarkhname instead of
                                ' hamza40.
                                Call Insert_record_caltevik("caltevik",
                                data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"),
                                data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"),
                                data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"),
                                data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                                data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"),
                                data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"),
                                data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"),
                                data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname,
                                data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"),
                                data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"),
                                 "", "", "", "", "", "", "", TextBox3.Text().Trim(),
                                bb2, CDbl(nn5.ToString(countn)), bas60, bas59, bas18A, bas63A, CStr(bas18B), CStr(nn3),
                                CStr(nn2), Label48.Text, TextBox6.Text().Trim(), TextBox17.Text().Trim(),
                                caltevik_aug08, ComboBox1.Text, TextBox3.Text().Trim(), okh_name, sbname, TextBox2.Text().Trim(), mun_4,
                                 mtt9, mtt8, time_r, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                                DataGridView1.Rows(row_index2).Cells("Column10").Value(), DataGridView1.Rows(row_index2).Cells("Column10").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column7").Value(), DataGridView1.Rows(row_index2).Cells("Column20").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column7").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column5").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column19").Value(), DataGridView1.Rows(row_index2).Cells("Column4").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column14").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column3").Value(), DataGridView1.Rows(row_index2).Cells("Column13").Value(),
                                   DataGridView1.Rows(row_index2).Cells("Column12").Value(),
                                   nn_row1,
                                   DataGridView1.Rows(row_index2).Cells("Column1").Value(),
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "")

                                ' dd counts only newly inserted lines, not merged ones.
                                dd = dd + 1

                            Else
                                ' Every template position is an empty string except position 40,
                                ' which still gets tarkhname, so the line keeps the same tarkhname
                                ' key as the template-copy case.
                                Call Insert_record_caltevik("caltevik",
                                         "", "", "", "", "",
                                        "", "", "", "", "",
                                         "", "", "", "", "",
                                         "", "", "", "", "",
                                         "", "", "", "", "",
                                         "", "", "", "", "",
                                        "", "", "", "", "",
                                        "", "", "", "",
                                        tarkhname, "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", TextBox3.Text().Trim(),
                                    bb2, CDbl(nn5.ToString(countn)), bas60, bas59, bas18A, bas63A, CStr(bas18B), CStr(nn3),
                                CStr(nn2), Label48.Text, TextBox6.Text().Trim(), TextBox17.Text().Trim(),
                                        caltevik_aug08, ComboBox1.Text, TextBox3.Text().Trim(), ToolStripTextBox1.Text, sbname, TextBox2.Text().Trim(), mun_4,
                                         mtt9, mtt8, time_r, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                                         DataGridView1.Rows(row_index2).Cells("Column10").Value(), DataGridView1.Rows(row_index2).Cells("Column10").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column7").Value(), DataGridView1.Rows(row_index2).Cells("Column20").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column7").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column5").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column19").Value(), DataGridView1.Rows(row_index2).Cells("Column4").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column14").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column3").Value(), DataGridView1.Rows(row_index2).Cells("Column13").Value(),
                                       DataGridView1.Rows(row_index2).Cells("Column12").Value(),
                                       nn_row1,
                                       DataGridView1.Rows(row_index2).Cells("Column1").Value(),
                                         "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "")

                                dd = dd + 1

                            End If

                        End If

                    Next

                    ' After the loop, the count of inserted lines is written to column tba18 of
                    ' caltevik through update_record8.
                    update_record8("caltevik", "tba18", CStr(dd))

                Else

                    ' In this mode there is no lookup and no merge: every grid line becomes a new
                    ' row, and no inserted-line count is written afterwards.
                    For row_index2 = 0 To cr11

                        ' Here the subtracted column is Column8, not Column9; for example, Column7
                        ' = 10 and Column8 = 3 give nn5 = 7.
                        nn5 = DataGridView1.Rows(row_index2).Cells("Column7").Value() - DataGridView1.Rows(row_index2).Cells("Column8").Value()

                        bb2 = (DataGridView1.Rows(row_index2).Cells("Column4").Value()) & " " & DataGridView1.Rows(row_index2).Cells("Column3").Value()


                        Dim nn_row1 As String

                        If bas136 = "0" Then
                            nn_row1 = DataGridView1.Rows(row_index2).Cells("Column2").Value()
                        Else
                            nn_row1 = DataGridView1.Rows(row_index2).Cells("Column15").Value()
                        End If


                        ' The same rule applies: only exactly one hamzatt row is copied.
                        If kk3 = 0 Then
                            data_row = CType(data_set3.Tables(0).Rows(kk3), DataRow)

                            ' In this mode position 40 takes user_name, not tarkhname.
                            Call Insert_record_caltevik("caltevik",
                                data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"),
                                data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"),
                                data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"),
                                data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"),
                                data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"),
                                data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"),
                                data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"),
                                data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), user_name,
                                data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"),
                                data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"),
                                 "", "", "", "", "", "", "", TextBox3.Text().Trim(),
                                bb2, CDbl(nn5.ToString(countn)), bas60, bas59, bas18A, bas63A, CStr(bas18B), CStr(nn3),
                                CStr(nn2), Label48.Text, TextBox6.Text().Trim(), TextBox17.Text().Trim(),
                                caltevik_aug08, ComboBox1.Text, TextBox3.Text().Trim(), okh_name, sbname, TextBox2.Text().Trim(), mun_4,
                                 mtt9, mtt8, time_r, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                                DataGridView1.Rows(row_index2).Cells("Column10").Value(), DataGridView1.Rows(row_index2).Cells("Column10").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column7").Value(), DataGridView1.Rows(row_index2).Cells("Column20").Value(),
                               DataGridView1.Rows(row_index2).Cells("Column7").Value(),
                               DataGridView1.Rows(row_index2).Cells("Column5").Value(),
                               DataGridView1.Rows(row_index2).Cells("Column19").Value(), DataGridView1.Rows(row_index2).Cells("Column4").Value(),
                               DataGridView1.Rows(row_index2).Cells("Column14").Value(),
                               DataGridView1.Rows(row_index2).Cells("Column3").Value(), DataGridView1.Rows(row_index2).Cells("Column13").Value(),
                                DataGridView1.Rows(row_index2).Cells("Column12").Value(),
                                   nn_row1,
                                    DataGridView1.Rows(row_index2).Cells("Column1").Value(),
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", "",
                                         "", "", "", "", "", "", "", "", "", ""
                                 )

                        Else
                            ' In this blank template, position 40 carries user_name as well.
                            Call Insert_record_caltevik("caltevik",
                                         "", "", "", "", "",
                                        "", "", "", "", "",
                                         "", "", "", "", "",
                                         "", "", "", "", "",
                                         "", "", "", "", "",
                                         "", "", "", "", "",
                                        "", "", "", "", "",
                                        "", "", "", "",
                                        user_name, "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", TextBox3.Text().Trim(),
                                    bb2, CDbl(nn5.ToString(countn)), bas60, bas59, bas18A, bas63A, CStr(bas18B), CStr(nn3),
                                CStr(nn2), Label48.Text, TextBox6.Text().Trim(), TextBox17.Text().Trim(),
                                        caltevik_aug08, ComboBox1.Text, TextBox3.Text().Trim(), ToolStripTextBox1.Text, sbname, TextBox2.Text().Trim(), mun_4,
                                         mtt9, mtt8, time_r, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1,
                                         DataGridView1.Rows(row_index2).Cells("Column10").Value(), DataGridView1.Rows(row_index2).Cells("Column10").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column7").Value(), DataGridView1.Rows(row_index2).Cells("Column20").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column7").Value(),
                                       DataGridView1.Rows(row_index2).Cells("Column5").Value(),
                                       DataGridView1.Rows(row_index2).Cells("Column19").Value(), DataGridView1.Rows(row_index2).Cells("Column4").Value(),
                                       DataGridView1.Rows(row_index2).Cells("Column14").Value(),
                                       DataGridView1.Rows(row_index2).Cells("Column3").Value(), DataGridView1.Rows(row_index2).Cells("Column13").Value(),
                                        DataGridView1.Rows(row_index2).Cells("Column12").Value(),
                                   nn_row1,
                                   DataGridView1.Rows(row_index2).Cells("Column1").Value(),
                                         "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", "",
                                                                              "", "", "", "", "", "", "", "", "", ""
                         )

                        End If

                    Next

                End If

            End If

            ' bas26 chooses the output. Values 1, 2 and 4 name a report file in lode_rep, 6 prints
            ' directly, and any other value falls back to Report76.
            If bas26 = 2 Then

                lode_rep = "Report73.rdlc"

            ElseIf bas26 = 1 Then

                ' When bas26 is 1 and bas32 is neither 0 nor 1, lode_rep is left as it already
                ' was.
                If bas32 = 0 Then
                    lode_rep = "Report74.rdlc"

                ElseIf bas32 = 1 Then

                    lode_rep = "Report76.rdlc"
                End If

            ElseIf bas26 = 4 Then
                lode_rep = "Report75.rdlc"
            ElseIf bas26 = 6 Then

                ' from_row and to_row are set before Print() so the print pass starts at the first
                ' row; the page is portrait.
                PrintDocument1.DefaultPageSettings.Landscape = False
                from_row = 0
                to_row = -1

                PrintDocument1.Print()
            Else
                ' The fallback also overwrites bas26 and bas32, so these settings are 1 and 1
                ' afterwards.
                bas26 = 1
                bas32 = 1
                lode_rep = "Report76.rdlc"
            End If


            ' The preview dialog opens in every case, including after direct printing in case 6.
            Dim h76 As New Form76

            h76.Text = "معاينة فاتورة نقطة بيع"
            h76.Width = 350
            h76.ShowDialog()
            ' lode_rep is cleared only after the modal dialog closes, so the report name stays set
            ' while Form76 is open.
            lode_rep = ""

Exit Sub
        Catch ex As Exception

            ' Every failure in the handler, including grid reads, conversions and database calls,
            ' ends here with the exception text in a message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")

        End Try
    End Sub


End Class
