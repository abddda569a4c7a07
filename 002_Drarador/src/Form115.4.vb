' Completes a line of DataGridView1 after an edit by looking up the text in Column25, Column1 or
' the name column in treetable1, then copying the matched record's units, names, price fields and
' VAT into that row. Every treetable1 query counts exactly one returned row as a hit. Otherwise it
' tries the next stage or hands the text to the Panel3 search. Get_price and Get_price_un report
' back through form fields such as d_price, Pvat, vat_k and br11, and those fields are read only
' after the call. The basee field blocks re-entry while cells are rewritten, and a pass that does
' not exit early ends in Refdata.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when an edit in DataGridView1 ends, and the column index of the current cell decides
    ''' the work. Index 0 looks up the value in Column25, 1 the code in Column1, and 2 or 3 the
    ''' name. Index 12 handles a unit change and 19 splits a bulk price. A single database match
    ''' fills the line; other results open the Panel3 search.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Everything below runs inside this Try, including every query and the Refdata call at
        ' label 11. Any exception that no inner Try catches ends the pass with one message box.
        ' The row keeps whatever had been filled so far, and Refdata is skipped if it had not yet
        ' run.
        Try
            ' basee is set to 1 while the bulk-price split and the unit change rewrite cells, and
            ' each Finally puts it back to 0. Any call of this handler that arrives while it is
            ' nonzero returns at once, so those writes cannot start another lookup on the same
            ' row.
            If basee <> 0 Then
                ' Returning here also skips the cell defaults and Refdata, so a call that arrives
                ' while basee is raised changes nothing on the grid.
                Exit Sub
            End If

            ' aa is taken from CurrentCell rather than from e.ColumnIndex, so the branch follows
            ' whichever cell is current when the event runs. That one index selects the price
            ' split, the unit change and the lookup branches below.
            Dim aa As Integer
            ' ck is reused by every lookup stage and holds the latest query's row count minus one,
            ' so each stage reads it before the next query overwrites it. For example, two
            ' matching rows give 1, and this handler treats that like a miss or sends it to the
            ' search panel.
            Dim ck As Integer
            Dim dx, dx1, dx2 As String
            dx = ""
            dx1 = ""
            dx2 = ""
            ' Reading ColumnIndex through a CurrentCell of Nothing throws. This inner Try turns
            ' that into the fallback value instead of letting the outer Catch end the whole pass.
            Try
                ' With no current cell, aa becomes 4. That matches none of the column-specific
                ' branches below, so only the final ElseIf can still act on it.
                aa = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
                aa = 4
            End Try

            Try
                ' ron and uu both hold the current row index, and both fall back to row 0 when
                ' there is no current row. uu addresses the cells being looked up; ron is used by
                ' the price split, the unit change and as the row stored for the search panel.
                ron = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                ' With no current row, the defaults, lookups and price split below act on the
                ' first row of the grid. If the grid has no rows at all, the first Rows(uu) access
                ' throws and the outer Catch reports it.
                ron = 0
            End Try


            Try
                uu = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                uu = 0
            End Try

            ' Column3, Column5 and Column24 default to 1 when zero or blank. Column3 is the
            ' divisor in the bulk-price split, so 1 keeps that division defined.
            If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then
                ' Example: a blank Column3 with 50 in Column10 becomes 1 here, so the split on
                ' column 19 later leaves 50 as 50 rather than dividing by zero.
                DataGridView1.Rows(uu).Cells("Column3").Value = 1
            End If

            ' Val returns 0 for a blank or non-numeric cell, so these assignments replace such
            ' content with a real 0. The later "= 0" checks that decide whether to fill the price,
            ' Column8 and Column21 then compare numbers rather than blanks.
            If Val(DataGridView1.Rows(uu).Cells("Column14").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column14").Value = 0
            End If

            If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column5").Value = 1
            End If

            ' The fill steps test Column7.Value = 0 on the raw cell object. Storing a real 0 for
            ' blank or non-numeric text means that test compares two numbers and does not have to
            ' convert leftover text.
            If Val(DataGridView1.Rows(uu).Cells("Column7").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column7").Value = 0
            End If

            If Val(DataGridView1.Rows(uu).Cells("Column8").Value) = 0 Then
                ' Column8 feeds the price split, which applies it only when it is above 0. The 0
                ' written here therefore makes the split use the plain unit cost as the selling
                ' price.
                DataGridView1.Rows(uu).Cells("Column8").Value = 0
            End If

            If Val(DataGridView1.Rows(uu).Cells("Column9").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column9").Value = 0
            End If

            ' A negative Column21 is clamped to 0 here; a negative or zero Column24 is raised to 1
            ' instead.
            If Val(DataGridView1.Rows(uu).Cells("Column21").Value) <= 0 Then
                DataGridView1.Rows(uu).Cells("Column21").Value = 0
            End If

            If Val(DataGridView1.Rows(uu).Cells("Column10").Value) = 0 Then
                ' Column10 holds the bulk amount that the split divides. Because the split
                ' requires Column10 > 0, the 0 stored here for a blank or text cell means that
                ' ending an edit on column 19 leaves the line untouched.
                DataGridView1.Rows(uu).Cells("Column10").Value = 0
            End If

            If Val(DataGridView1.Rows(uu).Cells("Column24").Value) <= 0 Then
                ' vat_k overwrites Column24 on every successful lookup, so this default of 1 lasts
                ' only until the line is matched to an item.
                DataGridView1.Rows(uu).Cells("Column24").Value = 1
            End If

            ' A blank Column11 takes the current text of ComboBox2.
            Dim qwer As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column11")
            ' CStr of a cell that was never given a value compares equal to the empty string, so a
            ' brand-new line also takes the ComboBox2 text here.
            If CStr(qwer.Value) = "" Then
                qwer.Dispose()
                qwer.Value = ComboBox2.Text
            End If

            ' s_n holds the code typed in Column1 and s_n1 the name text. Both start empty so that
            ' a failed read leaves a value that the later <> "" tests reject.
            Dim s_n, s_n1 As String
            s_n = ""
            s_n1 = ""

            Try
                s_n = DataGridView1.Rows(uu).Cells("Column1").Value
            Catch ex As Exception
                ' s_n was already "" before the Try, and a failed assignment leaves it unchanged,
                ' so this test passes and s_n stays empty. The code branch then does no lookup for
                ' this edit.
                If s_n = Nothing Then
                    s_n = ""
                End If
            End Try
            Try
                ' bas134 chooses which cell the name lookup reads. 0 reads Column2, later matched
                ' against mname; 1 reads Column15, later matched against trem1. Any other value
                ' leaves s_n1 empty, and the name branch then does nothing.
                If bas134 = 0 Then
                    s_n1 = DataGridView1.Rows(uu).Cells("Column2").Value
                ElseIf bas134 = 1 Then
                    s_n1 = DataGridView1.Rows(uu).Cells("Column15").Value
                    dx = DataGridView1.Rows(uu).Cells("Column1").Value
                End If
            Catch ex As Exception
                ' As with s_n, a failed read leaves s_n1 empty, so the name branch later skips all
                ' of its queries and the pass goes straight on to Refdata.
                If s_n1 = Nothing Then
                    s_n1 = ""
                End If
            End Try
            ' VB compares Nothing as equal to "", so a cell that was never filled fails this test,
            ' and the ToString call below never sees a null value.
            If aa = 0 AndAlso DataGridView1.Rows(uu).Cells("Column25").Value <> "" Then
                ' wq is this row's Column4 cell, which offers the units. Its own Items collection
                ' is rebuilt below, so the unit lists of other rows are not touched.
                Dim wq As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")

                ' The WHERE clause has no parentheses. SQL applies AND before OR, so it reads
                ' (mchek = 1 and trem63 = @code) or (mchek = 5 and trem63 = @code) or (mchek = 6
                ' and trem63 = @code). Only records whose mchek is 1, 5 or 6 can match, and every
                ' treetable1 query in this handler is built the same way.
                strSQL1 = "select * from treetable1 where mchek = 1 and trem63 = @code or mchek = 5 and trem63 = @code or mchek = 6 and trem63 = @code"
                ' Fill opens the connection when it is closed and closes it again afterwards, so
                ' these queries need no explicit Open or Close. Each query builds a fresh adapter
                ' and DataSet, replacing the ones held in the form fields.
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                ' The cell text goes in as a parameter, so quotes or other characters in it are
                ' matched literally as data and never read as part of the SQL text.
                data_adapter1.SelectCommand.Parameters.AddWithValue("@code", DataGridView1.Rows(uu).Cells("Column25").Value.ToString)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' ck is the row count minus one. 0 means exactly one match, -1 means none, and
                ' anything above 0 means several. Only ck = 0 fills the line; both other cases
                ' open the search panel.
                ck = data_set1.Tables(0).Rows.Count - 1

                Try
                    ' wd3 keeps the unit already on the line, because Items.Clear below empties
                    ' the list. It is used to reselect that unit when the item still offers it.
                    wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                Catch ex As Exception
                    ' With wd3 empty, none of the unit comparisons below can select unite2 or
                    ' unite3, so the line ends on unite1.
                    wd3 = ""
                End Try

                ' The list is cleared even when the query finds no row or several rows, so the
                ' unit list stays empty while the search panel is open.
                wq.Items.Clear()
                If ck = 0 Then
                    ' data_row1 is a form field, not a local, so after this handler returns it
                    ' still refers to the matched treetable1 record.
                    data_row1 = data_set1.Tables(0).Rows(ck)
                    wq.Items.Add(data_row1("unite1"))
                    ' unite1 is always offered; unite2 and unite3 are offered only when non-empty.
                    If data_row1("unite2") <> "" Then
                        wq.Items.Add(data_row1("unite2"))
                    End If
                    If data_row1("unite3") <> "" Then
                        wq.Items.Add(data_row1("unite3"))
                    End If

                    wq.Dispose()
                    ' The earlier unit is kept when it equals unite1. unite2 is kept only while
                    ' trem10 is empty, and unite3 only while trem11 is empty. In every other case,
                    ' including a unit this record does not have, the line falls back to unite1.
                    If wd3 = data_row1("unite1") Then
                        wq.Value = data_row1("unite1")
                    ElseIf wd3 = data_row1("unite2") And data_row1("unite2") <> "" Then
                        ' Example: the item has units "piece" and "box" and the line shows "box".
                        ' An empty trem10 keeps "box", while a trem10 such as "B1" resets the line
                        ' to "piece".
                        If data_row1("trem10") = "" Then
                            wq.Value = data_row1("unite2")
                        Else
                            wq.Value = data_row1("unite1")
                        End If
                    ElseIf wd3 = data_row1("unite3") And data_row1("unite3") <> "" Then
                        If data_row1("trem11") = "" Then
                            wq.Value = data_row1("unite3")
                        Else
                            wq.Value = data_row1("unite1")
                        End If
                    Else
                        wq.Value = data_row1("unite1")
                    End If

                    ' Column26 options are reloaded only when trem66 is "1", from libraa18 rows
                    ' whose taa03 equals this item's mnumber. The list belongs to the column, not
                    ' the cell, so it changes for every row. When trem66 is anything else, the
                    ' previous list stays.
                    If data_row1("trem66") = "1" Then
                        Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                        ' Clearing first means the column ends with exactly this item's taa02
                        ' values, in the order the query returns them. With no libraa18 rows, kk46
                        ' is -1, the loop is skipped and the list stays empty.
                        dqw5.Items.Clear()
                        strSQL46 = "select * from libraa18 where taa03 = @code "
                        data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                        ' The item's mnumber is the key even when the match was made on another
                        ' column. Every stage in this handler fills Column26 from the same
                        ' libraa18 rows for a given item.
                        data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                        data_set46 = New DataSet
                        data_adapter46.Fill(data_set46)
                        kk46 = data_set46.Tables(0).Rows.Count - 1
                        If kk46 >= 0 Then
                            For kkf = 0 To kk46
                                data_row46 = data_set46.Tables(0).Rows(kkf)
                                dqw5.Items.Add(data_row46("taa02"))
                            Next
                        End If
                    End If

                    ' In this branch Column1 is replaced by mnumber, so after a Column25 match the
                    ' code cell shows the item's own number rather than anything typed there.
                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                    ' Column15 receives trem1, the same field the name lookup matches when bas134
                    ' is 1. A later edit of the name cell can therefore find this item again.
                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                    ' Only when Custom10 equals this configured value is Column12 filled with the
                    ' item name, and then only if Column12 is still blank.
                    If Custom10 = "حربه" Then
                        ' A Column12 value of Nothing also counts as blank, so a new line takes
                        ' the item name here. Text already typed in Column12 is kept.
                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                        End If
                    End If

                    ' Get_price receives the unit now in Column4, so it must run after the unit is
                    ' chosen. d_price, Pvat and vat_k are read after this call.
                    Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                    ' Unlike the price cells, Column6 and Column18 are overwritten on every match,
                    ' whatever they held before.
                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")


                    ' The price, Column8 and Column21 are filled only while still zero, so values
                    ' the user typed survive a repeated lookup. Column24 is always overwritten
                    ' with vat_k.
                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                        ' d_price is the value Get_price left for the unit now in Column4.
                        ' Example: a line already showing 15 keeps 15, while a line whose Column7
                        ' was blank, and so set to 0 above, takes d_price.
                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                    End If

                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                        ' trem7 seeds Column8. Depending on the checked radio button, the split on
                        ' column 19 adds this value, applies it as a margin or multiplies by it.
                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                    End If

                    ' If Pvat cannot be converted to a number, the exception reaches the outer
                    ' Catch. Column21 and Column24 are then not updated for this line.
                    If Convert.ToDouble(Pvat) = "0" Then
                        Pvat = Pvat
                    End If

                    If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                        ' Because the defaults step turned a negative Column21 into 0, a negative
                        ' entry is replaced by Pvat here just like a blank one.
                        DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                    End If

                    ' Column24 is replaced unconditionally, so both the default of 1 set above and
                    ' any value the user typed give way to vat_k.
                    DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                Else
                    ' Both zero matches and several matches land here. The row index is kept in
                    ' mow_data1_row, the grid is disabled and Panel3 is shown over it. Nothing in
                    ' this handler enables the grid again.
                    mow_data1_row = ron
                    ' Disabling the grid stops further edits on every line while Panel3 is open.
                    DataGridView1.Enabled = False
                    Panel3.Visible = True
                    Panel3.BringToFront()

                    ' Centres the panel on the form. With a form 600 high and a panel 200 high,
                    ' Top becomes 200.
                    Panel3.Top = CInt((Me.Height / 2) - (Panel3.Height / 2))
                    ' Left is centred in the same way. For example, a form 800 wide and a panel
                    ' 300 wide give 250.
                    Panel3.Left = CInt((Me.Width / 2) - (Panel3.Width / 2))
                    Panel3.Select()
                    ' drd is set to 1 on every path in this handler that opens Panel3.
                    drd = 1
                    ' TextBox10 is seeded with the text the user entered, so the panel starts from
                    ' it.
                    TextBox10.Text = DataGridView1.Rows(uu).Cells("Column25").Value
                    ' Focus moves to DataGridView2, so keyboard input lands there rather than on
                    ' the disabled DataGridView1.
                    DataGridView2.Select()
                    DataGridView2.Focus()
                    ' Leaving here skips Refdata.
                    Exit Sub
                End If
            ElseIf DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then
                ' A line with no code, no name and no trem1 text leaves here before the split, the
                ' unit change and Refdata, whichever column was edited. Ending an edit of Column10
                ' on such a line therefore leaves Column10 undivided.
                Exit Sub
            Else
                Try
                    Try

                        ' Only column index 19 runs the split. For any other column this block
                        ' does nothing and basee stays 0.
                        If aa = 19 Then
                            ' The split needs a positive bulk amount. With Column10 at 0 or less,
                            ' both Column7 and Column10 keep their current values.
                            If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then
                                basee = 1

                                ' The quotient comes from Val's Double results and is stored in
                                ' the Decimal pp, then rounded through countn before any further
                                ' use.
                                Dim pp, pp1 As Decimal
                                ' Splits a bulk price per unit: Column10 / Column3, so 120 / 12
                                ' gives 10. Column3 was forced to 1 when zero, so the divisor is
                                ' never zero here. Column10 is overwritten with the result, so
                                ' each pass through this branch divides whatever Column10 holds at
                                ' that moment.
                                pp = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)

                                ' countn is used as a numeric format string. Formatting and then
                                ' parsing back rounds the value to that format before it is
                                ' stored.
                                pp = CDbl(pp.ToString(countn))

                                If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then
                                    ' The checked radio button decides how Column8 turns the unit
                                    ' cost into a selling price. With a cost of 10 and Column8 of
                                    ' 20, RadioButton1 adds it (30). RadioButton3 treats it as a
                                    ' percentage margin on the selling price: 10 * 100 / (100 -
                                    ' 20) = 12.5. RadioButton4 multiplies (200). If none is
                                    ' checked, pp1 stays 0 and Column7 becomes 0.
                                    If RadioButton1.Checked = True Then
                                        pp1 = pp + DataGridView1.Rows(ron).Cells("Column8").Value
                                    ElseIf RadioButton3.Checked = True Then
                                        ' A Column8 of 100 gives no finite result and raises an
                                        ' exception, which the Catch below reports. Column7 and
                                        ' Column10 then keep their old values.
                                        pp1 = (pp * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                    ElseIf RadioButton4.Checked = True Then
                                        ' Example: a unit cost of 2.5 and a Column8 of 1.4 give a
                                        ' selling price of 3.5.
                                        pp1 = pp * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                    End If

                                    ' pp1 is rounded the same way as pp. With a two-place format,
                                    ' 12.5 stays 12.5 and 33.333 becomes 33.33.
                                    pp1 = CDbl(pp1.ToString(countn))
                                    ' Column7 takes the rounded selling price before Column10 is
                                    ' rewritten, so both cells come from the same value of pp.
                                    DataGridView1.Rows(ron).Cells("Column7").Value = pp1
                                Else
                                    ' When Column8 is zero or negative, the selling price is the
                                    ' unit cost itself.
                                    DataGridView1.Rows(ron).Cells("Column7").Value = pp
                                End If
                                ' Example: Column10 120 and Column3 12 leave 10 here. Ending
                                ' another edit on column 19 with Column3 still 12 then divides 10
                                ' by 12, about 0.83 before rounding.
                                DataGridView1.Rows(ron).Cells("Column10").Value = pp

                            End If

                        End If

                    Catch ex As Exception
                        ' Exit Sub inside this Try still runs the Finally below, so basee returns
                        ' to 0. The unit change and Refdata are skipped for this pass.
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1133")
                        Exit Sub
                    End Try
                Finally
                    ' Finally clears the guard even when the arithmetic throws, so the handler is
                    ' never left switched off.
                    basee = 0
                End Try

                Try
                    Try
                        ' Column index 12: Get_price_un receives the name, trimmed TextBox2,
                        ' ComboBox6, the unit and the code. Column1 is then replaced with br11.
                        If aa = 12 Then

                            ' basee is raised before the unit change writes Column1 and Column7,
                            ' matching the guard used by the split.
                            basee = 1


                            Dim dx11, nm11, gr11 As String
                            ' Reading a cell that holds DBNull into these strings throws. The
                            ' empty Catch below absorbs the exception, so the unit change stops
                            ' without a message and the pass goes on.
                            dx11 = DataGridView1.Rows(ron).Cells("Column1").Value
                            nm11 = DataGridView1.Rows(ron).Cells("Column2").Value
                            gr11 = DataGridView1.Rows(ron).Cells("Column4").Value

                            ' Column1 and the price are then taken from the form fields br11,
                            ' l_u_nm1 and d_price, which are read right after this call.
                            Call Get_price_un(nm11, TextBox2.Text.Trim, ComboBox6.Text, gr11, dx11)
                            ' Column1 takes br11 whatever it held, so changing the unit can
                            ' replace the code shown on the line.
                            DataGridView1.Rows(ron).Cells("Column1").Value = br11

                            ' When l_u_nm1 differs from the unit on the line, a zero price is
                            ' filled from d_price rounded with countn. A non-zero price is kept.
                            If l_u_nm1 <> gr11 Then
                                If Val(DataGridView1.Rows(ron).Cells("Column7").Value) = 0 Then
                                    ' Example: if countn formats to two places, a d_price of 7.456
                                    ' is stored as 7.46, but only when Column7 was 0.
                                    DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                                End If
                            End If


                        End If

                    Catch ex As Exception
                    End Try
                Finally
                    ' Resetting basee in Finally also covers the exception the empty Catch
                    ' absorbed, so a failed unit change cannot leave the handler switched off.
                    basee = 0
                End Try

                ' Column index 1: the code in Column1 is resolved in a fixed order. The stages are
                ' exact mnumber, exact trem10, exact trem11, a libraa14 entry whose taa03 equals
                ' the code, then substring matches on mnumber, trem10 and trem11. Each stage runs
                ' only when the one before found no single row. An empty code does nothing.
                If aa = 1 Then
                    ' Every stage below queries with s_n, the Column1 text read before the
                    ' branches. An empty code skips all of them and the pass falls through to
                    ' Refdata.
                    If s_n <> "" Then

                        ' pc1 is this row's Column4 unit cell. pc2 to pc6 below refer to the same
                        ' cell, each taken again before its own stage.
                        Dim pc1 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")

                        ' Several exact mnumber rows count as no hit and fall through to the
                        ' trem10 stage, like zero rows.
                        strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @code or mchek = 5 and mnumber = @code or mchek = 6 and mnumber = @code "
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        ck = data_set1.Tables(0).Rows.Count - 1

                        Try
                            wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                        Catch ex As Exception
                            wd3 = ""
                        End Try

                        ' The unit list is emptied before the result is known. If this stage
                        ' misses, the list stays empty until a later stage fills it, or it is
                        ' still empty when the panel opens.
                        pc1.Items.Clear()
                        If ck = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(ck)

                            pc1.Items.Add(data_row1("unite1"))
                            If data_row1("unite2") <> "" Then
                                pc1.Items.Add(data_row1("unite2"))
                            End If
                            If data_row1("unite3") <> "" Then
                                pc1.Items.Add(data_row1("unite3"))
                            End If

                            pc1.Dispose()
                            ' Example: with a non-empty trem11 and unite3 "carton" on the line,
                            ' the cell is reset to unite1. With trem11 empty, "carton" is kept.
                            If wd3 = data_row1("unite1") Then
                                pc1.Value = data_row1("unite1")
                            ElseIf wd3 = data_row1("unite2") And data_row1("unite2") <> "" Then
                                If data_row1("trem10") = "" Then
                                    pc1.Value = data_row1("unite2")
                                Else
                                    pc1.Value = data_row1("unite1")
                                End If
                            ElseIf wd3 = data_row1("unite3") And data_row1("unite3") <> "" Then
                                If data_row1("trem11") = "" Then
                                    pc1.Value = data_row1("unite3")
                                Else
                                    pc1.Value = data_row1("unite1")
                                End If
                            Else
                                pc1.Value = data_row1("unite1")
                            End If


                            ' An exact mnumber hit fills the same fields as the Column25 branch
                            ' and also writes trem63 back into Column25.
                            DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                            ' Column1 is not written here, because the typed code already equals
                            ' this row's mnumber.
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                            DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                            If Custom10 = "حربه" Then
                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                End If
                            End If

                            If data_row1("trem66") = "1" Then
                                Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                dqw5.Items.Clear()
                                strSQL46 = "select * from libraa18 where taa03 = @code "
                                data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                data_set46 = New DataSet
                                data_adapter46.Fill(data_set46)
                                kk46 = data_set46.Tables(0).Rows.Count - 1
                                If kk46 >= 0 Then
                                    For kkf = 0 To kk46
                                        data_row46 = data_set46.Tables(0).Rows(kkf)
                                        dqw5.Items.Add(data_row46("taa02"))
                                    Next
                                End If
                            End If

                            ' Pricing uses mnumber and the unit just chosen in Column4.
                            Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                            DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                            End If

                            If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                            End If

                            If Convert.ToDouble(Pvat) = "0" Then
                                Pvat = Pvat
                            End If

                            If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                            End If

                            DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                        Else
                            ' This stage is reached when the exact mnumber query did not return
                            ' exactly one row.
                            Dim pc2 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                            ' An exact trem10 hit selects unite2 whatever unit was there before.
                            ' It prices by trem10 rather than mnumber, while Column26 options are
                            ' still keyed by mnumber.
                            strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @code or mchek = 5 and trem10 = @code or mchek = 6 and trem10 = @code "
                            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            ck = data_set1.Tables(0).Rows.Count - 1
                            ' The list is cleared again before this stage's result is known, so a
                            ' miss here leaves it empty for the next stage.
                            pc2.Items.Clear()
                            If ck = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(ck)
                                pc2.Dispose()
                                pc2.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    pc2.Items.Add(data_row1("unite2"))
                                End If
                                If data_row1("unite3") <> "" Then
                                    pc2.Items.Add(data_row1("unite3"))
                                End If
                                ' Example: typing the trem10 code "B1" of an item whose units are
                                ' "piece" and "box" sets Column4 to "box", and Get_price then
                                ' receives "B1" and "box".
                                pc2.Value = data_row1("unite2")
                                ' Column1 is left as typed, which here equals the record's trem10.
                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                    End If
                                End If

                                If data_row1("trem66") = "1" Then
                                    Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                    dqw5.Items.Clear()
                                    strSQL46 = "select * from libraa18 where taa03 = @code "
                                    data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                    data_set46 = New DataSet
                                    data_adapter46.Fill(data_set46)
                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                    If kk46 >= 0 Then
                                        For kkf = 0 To kk46
                                            data_row46 = data_set46.Tables(0).Rows(kkf)
                                            dqw5.Items.Add(data_row46("taa02"))
                                        Next
                                    End If
                                End If

                                Get_price(data_row1("trem10"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                End If

                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                End If

                                If Convert.ToDouble(Pvat) = "0" Then
                                    Pvat = Pvat
                                End If

                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                End If

                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                            Else
                                ' This stage is reached only when both the exact mnumber query and
                                ' the exact trem10 query missed.
                                Dim pc3 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                ' An exact trem11 hit selects unite3 and prices by trem11.
                                strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @code or mchek = 5 and trem11 = @code or mchek = 6 and trem11 = @code "
                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                ck = data_set1.Tables(0).Rows.Count - 1
                                pc3.Items.Clear()
                                If ck = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(ck)
                                    pc3.Dispose()
                                    pc3.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        pc3.Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        pc3.Items.Add(data_row1("unite3"))
                                    End If
                                    ' Column4 becomes unite3 whatever unit was there before.
                                    ' Column1 keeps the typed code, which equals trem11.
                                    pc3.Value = data_row1("unite3")
                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                    If Custom10 = "حربه" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                        End If
                                    End If

                                    If data_row1("trem66") = "1" Then
                                        Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                        dqw5.Items.Clear()
                                        strSQL46 = "select * from libraa18 where taa03 = @code "
                                        data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                        data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                        data_set46 = New DataSet
                                        data_adapter46.Fill(data_set46)
                                        kk46 = data_set46.Tables(0).Rows.Count - 1
                                        If kk46 >= 0 Then
                                            For kkf = 0 To kk46
                                                data_row46 = data_set46.Tables(0).Rows(kkf)
                                                dqw5.Items.Add(data_row46("taa02"))
                                            Next
                                        End If
                                    End If

                                    ' Get_price receives trem11 together with unite3, the unit
                                    ' just placed in Column4.
                                    Get_price(data_row1("trem11"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If

                                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                    End If

                                    If Convert.ToDouble(Pvat) = "0" Then
                                        Pvat = Pvat
                                    End If

                                    If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                    End If

                                    DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                Else
                                    ' libraa14 is consulted only after all three exact treetable1
                                    ' queries missed. Its taa03 column is matched against the
                                    ' typed code.
                                    strSQL45 = "select * from libraa14 where taa03 =@code"
                                    data_adapter45 = New SqlClient.SqlDataAdapter(strSQL45, CSUD)
                                    data_adapter45.SelectCommand.Parameters.AddWithValue("@code", s_n)
                                    data_set45 = New DataSet
                                    data_adapter45.Fill(data_set45)
                                    ' kk45 >= 0 means at least one libraa14 row was found. The
                                    ' last row returned is the one used. The query has no ORDER
                                    ' BY, so with several rows the server decides which comes
                                    ' last. Its taa02 is then looked up as an mnumber.
                                    kk45 = data_set45.Tables(0).Rows.Count - 1
                                    If kk45 >= 0 Then
                                        ' unt_us is set to "1" as soon as a libraa14 row exists,
                                        ' before it is known whether its taa02 leads to a single
                                        ' item.
                                        unt_us = "1"
                                        ' Index kk45 picks the last row of the result, so with
                                        ' several libraa14 rows only that one is followed.
                                        data_row45 = data_set45.Tables(0).Rows(kk45)
                                        ' This lookup accepts mchek 1, 4 or 6, a different set
                                        ' from the other treetable1 queries in this handler.
                                        strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @code or mchek = '4' and mnumber = @code or mchek = '6' and mnumber = @code"
                                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                        ' The libraa14 row's taa02 becomes the mnumber searched
                                        ' for, so the typed code can lead to an item with a
                                        ' different number.
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@code", data_row45("taa02").ToString)
                                        data_set1 = New DataSet
                                        data_adapter1.Fill(data_set1)
                                        ck = data_set1.Tables(0).Rows.Count - 1

                                        Try
                                            wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                        Catch ex As Exception
                                            wd3 = ""
                                        End Try

                                        ' pc1 is this row's Column4 cell, taken when the code
                                        ' branch began.
                                        pc1.Items.Clear()
                                        ' Only a single mnumber match for taa02 fills the line.
                                        ' Otherwise control goes on to the substring searches with
                                        ' the unit list still empty.
                                        If ck = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(ck)
                                            pc1.Items.Add(data_row1("unite1"))
                                            If data_row1("unite2") <> "" Then
                                                pc1.Items.Add(data_row1("unite2"))
                                            End If
                                            If data_row1("unite3") <> "" Then
                                                pc1.Items.Add(data_row1("unite3"))
                                            End If

                                            pc1.Dispose()
                                            If wd3 = data_row1("unite1") Then
                                                pc1.Value = data_row1("unite1")
                                            ElseIf wd3 = data_row1("unite2") And data_row1("unite2") <> "" Then
                                                If data_row1("trem10") = "" Then
                                                    pc1.Value = data_row1("unite2")
                                                Else
                                                    pc1.Value = data_row1("unite1")
                                                End If
                                            ElseIf wd3 = data_row1("unite3") And data_row1("unite3") <> "" Then
                                                If data_row1("trem11") = "" Then
                                                    pc1.Value = data_row1("unite3")
                                                Else
                                                    pc1.Value = data_row1("unite1")
                                                End If
                                            Else
                                                pc1.Value = data_row1("unite1")
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                            ' Column1 is replaced by the item's mnumber, so the
                                            ' code that was typed gives way to the number of the
                                            ' item it led to.
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                            DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                            If Custom10 = "حربه" Then
                                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                End If
                                            End If

                                            If data_row1("trem66") = "1" Then
                                                Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                                dqw5.Items.Clear()
                                                strSQL46 = "select * from libraa18 where taa03 = @code "
                                                data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                                data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                                data_set46 = New DataSet
                                                data_adapter46.Fill(data_set46)
                                                kk46 = data_set46.Tables(0).Rows.Count - 1
                                                If kk46 >= 0 Then
                                                    For kkf = 0 To kk46
                                                        data_row46 = data_set46.Tables(0).Rows(kkf)
                                                        dqw5.Items.Add(data_row46("taa02"))
                                                    Next
                                                End If
                                            End If

                                            ' Pricing uses the item's mnumber with the unit just
                                            ' chosen, not the code that was typed.
                                            Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                            DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If

                                            If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                            End If

                                            If Convert.ToDouble(Pvat) = "0" Then
                                                Pvat = Pvat
                                            End If

                                            If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                            ' A single match here jumps straight to Refdata and
                                            ' skips the substring searches that follow. If
                                            ' libraa14 gives no single treetable1 row, those
                                            ' searches still run.
                                            GoTo 11
                                        End If
                                    End If

                                    ' The substring searches start here. They run when no libraa14
                                    ' row matched, or when its taa02 did not give exactly one
                                    ' treetable1 item.
                                    Dim pc4 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                    ' The code goes into the LIKE pattern as a parameter, so it
                                    ' cannot change the SQL text. Any % or _ it contains still
                                    ' acts as a wildcard, and with code 12, items 123 and 512 both
                                    ' match.
                                    strSQL1 = "select * from treetable1 where mnumber like'%' + @code + '%' and mchek = 1 or mnumber like'%' + @code + '%' and mchek = 5 or mnumber like'%' + @code + '%' and mchek = 6"
                                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n)
                                    data_set1 = New DataSet
                                    data_adapter1.Fill(data_set1)
                                    ck = data_set1.Tables(0).Rows.Count - 1
                                    pc4.Items.Clear()
                                    ' Example: code "123" matching both "A123" and "X123" gives ck
                                    ' of 1 and opens the panel. If only "A123" contains it, that
                                    ' item fills the line.
                                    If ck = 0 Then
                                        ' This stage writes mnumber into Column1, replacing the
                                        ' typed fragment with the full item number.
                                        data_row1 = data_set1.Tables(0).Rows(ck)
                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                        If Custom10 = "حربه" Then
                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                            End If
                                        End If

                                        pc4.Dispose()
                                        pc4.Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then
                                            pc4.Items.Add(data_row1("unite2"))
                                        End If
                                        If data_row1("unite3") <> "" Then
                                            pc4.Items.Add(data_row1("unite3"))
                                        End If
                                        ' A single substring match on mnumber always selects
                                        ' unite1, ignoring the earlier unit.
                                        pc4.Value = data_row1("unite1")

                                        If data_row1("trem66") = "1" Then
                                            Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                            dqw5.Items.Clear()
                                            strSQL46 = "select * from libraa18 where taa03 = @code "
                                            data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                            data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                            data_set46 = New DataSet
                                            data_adapter46.Fill(data_set46)
                                            kk46 = data_set46.Tables(0).Rows.Count - 1
                                            If kk46 >= 0 Then
                                                For kkf = 0 To kk46
                                                    data_row46 = data_set46.Tables(0).Rows(kkf)
                                                    dqw5.Items.Add(data_row46("taa02"))
                                                Next
                                            End If
                                        End If

                                        ' Unlike the exact stages, this one does not write
                                        ' Column18 before Get_price. It receives trem33 right
                                        ' after the call.
                                        Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If

                                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                        End If

                                        If Convert.ToDouble(Pvat) = "0" Then
                                            Pvat = Pvat
                                        End If

                                        If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                        End If

                                        DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                    Else
                                        ' Several substring matches hand over to the search panel,
                                        ' as in the Column25 branch.
                                        If ck > 0 Then
                                            mow_data1_row = ron
                                            DataGridView1.Enabled = False
                                            Panel3.Visible = True
                                            Panel3.BringToFront()

                                            Panel3.Top = CInt((Me.Height / 2) - (Panel3.Height / 2))
                                            Panel3.Left = CInt((Me.Width / 2) - (Panel3.Width / 2))
                                            Panel3.Select()
                                            drd = 1
                                            ' TextBox10 starts with the typed code, so the panel
                                            ' opens on the same fragment that matched several
                                            ' items.
                                            TextBox10.Text = s_n
                                            DataGridView2.Select()
                                            DataGridView2.Focus()
                                            Exit Sub
                                        End If

                                        ' The search moves on to trem10 only when no mnumber
                                        ' contains the code.
                                        If ck < 0 Then
                                            Dim pc5 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                            ' trem10 is searched the same way as mnumber, with the
                                            ' same wildcard behaviour and the same mchek values 1,
                                            ' 5 and 6.
                                            strSQL1 = "select * from treetable1 where trem10 like'%' + @code + '%' and mchek = 1 or trem10 like'%' + @code + '%' and mchek = 5 or trem10 like'%' + @code + '%' and mchek = 6"
                                            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n)
                                            data_set1 = New DataSet
                                            data_adapter1.Fill(data_set1)
                                            ck = data_set1.Tables(0).Rows.Count - 1
                                            pc5.Items.Clear()
                                            If ck = 0 Then
                                                data_row1 = data_set1.Tables(0).Rows(ck)
                                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                                ' Here Column1 receives the matching trem10 value
                                                ' rather than mnumber, and unite2 is selected.
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                    End If
                                                End If

                                                pc5.Dispose()
                                                pc5.Items.Add(data_row1("unite1"))
                                                If data_row1("unite2") <> "" Then
                                                    pc5.Items.Add(data_row1("unite2"))
                                                End If
                                                If data_row1("unite3") <> "" Then
                                                    pc5.Items.Add(data_row1("unite3"))
                                                End If
                                                pc5.Value = data_row1("unite2")

                                                If data_row1("trem66") = "1" Then
                                                    Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                                    dqw5.Items.Clear()
                                                    strSQL46 = "select * from libraa18 where taa03 = @code "
                                                    data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                                    data_set46 = New DataSet
                                                    data_adapter46.Fill(data_set46)
                                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                                    If kk46 >= 0 Then
                                                        For kkf = 0 To kk46
                                                            data_row46 = data_set46.Tables(0).Rows(kkf)
                                                            dqw5.Items.Add(data_row46("taa02"))
                                                        Next
                                                    End If
                                                End If

                                                ' Get_price receives the matching trem10 and unite2,
                                                ' the unit just placed in Column4.
                                                Get_price(data_row1("trem10"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If

                                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                                End If

                                                If Convert.ToDouble(Pvat) = "0" Then
                                                    Pvat = Pvat
                                                End If

                                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                                End If

                                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                            Else
                                                ' Several trem10 substring matches open the panel in
                                                ' the same way as several mnumber matches.
                                                If ck > 0 Then
                                                    mow_data1_row = ron
                                                    DataGridView1.Enabled = False
                                                    Panel3.Visible = True
                                                    Panel3.BringToFront()

                                                    Panel3.Top = CInt((Me.Height / 2) - (Panel3.Height / 2))
                                                    Panel3.Left = CInt((Me.Width / 2) - (Panel3.Width / 2))
                                                    Panel3.Select()
                                                    drd = 1
                                                    TextBox10.Text = s_n
                                                    DataGridView2.Select()
                                                    DataGridView2.Focus()
                                                    Exit Sub
                                                End If

                                                ' Only an empty trem10 substring result moves on to
                                                ' trem11, the last stage for a code.
                                                If ck < 0 Then
                                                    Dim pc6 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                                    strSQL1 = "select * from treetable1 where trem11 like'%' + @code + '%' and mchek = 1 or trem11 like'%' + @code + '%' and mchek = 5 or trem11 like'%' + @code + '%' and mchek = 6 "
                                                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n)
                                                    data_set1 = New DataSet
                                                    data_adapter1.Fill(data_set1)
                                                    ck = data_set1.Tables(0).Rows.Count - 1
                                                    pc6.Items.Clear()
                                                    If ck = 0 Then
                                                        data_row1 = data_set1.Tables(0).Rows(ck)
                                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                                        ' Here Column1 receives trem11 and unite3 is
                                                        ' selected.
                                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                        If Custom10 = "حربه" Then
                                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                            End If
                                                        End If

                                                        pc6.Dispose()
                                                        pc6.Items.Add(data_row1("unite1"))
                                                        If data_row1("unite2") <> "" Then
                                                            pc6.Items.Add(data_row1("unite2"))
                                                        End If
                                                        If data_row1("unite3") <> "" Then
                                                            pc6.Items.Add(data_row1("unite3"))
                                                        End If
                                                        pc6.Value = data_row1("unite3")

                                                        If data_row1("trem66") = "1" Then
                                                            Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                                            dqw5.Items.Clear()
                                                            strSQL46 = "select * from libraa18 where taa03 = @code "
                                                            data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                                            data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                                            data_set46 = New DataSet
                                                            data_adapter46.Fill(data_set46)
                                                            kk46 = data_set46.Tables(0).Rows.Count - 1
                                                            If kk46 >= 0 Then
                                                                For kkf = 0 To kk46
                                                                    data_row46 = data_set46.Tables(0).Rows(kkf)
                                                                    dqw5.Items.Add(data_row46("taa02"))
                                                                Next
                                                            End If
                                                        End If

                                                        ' Get_price receives the matching trem11 and unite3,
                                                        ' the unit just placed in Column4.
                                                        Get_price(data_row1("trem11"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If

                                                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                                        End If

                                                        If Convert.ToDouble(Pvat) = "0" Then
                                                            Pvat = Pvat
                                                        End If

                                                        If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                                        End If

                                                        DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                                    ElseIf ck <> 0 Then
                                                        mow_data1_row = ron
                                                        DataGridView1.Enabled = False
                                                        Panel3.Visible = True
                                                        Panel3.BringToFront()

                                                        Panel3.Top = CInt((Me.Height / 2) - (Panel3.Height / 2))
                                                        Panel3.Left = CInt((Me.Width / 2) - (Panel3.Width / 2))
                                                        Panel3.Select()
                                                        drd = 1
                                                        ' TextBox10 receives the typed code whether several
                                                        ' items matched or none did.
                                                        TextBox10.Text = s_n
                                                        DataGridView2.Select()
                                                        DataGridView2.Focus()
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If


                ElseIf aa = 2 Or aa = 3 Then

                    ' Column index 2 or 3: lookup by the name in s_n1. When bnshow is 0 nothing
                    ' happens.
                    Dim pc1 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                    ' An empty name, including one whose read failed, skips every name query, and
                    ' the pass goes on to Refdata.
                    If s_n1 <> "" Then
                        ' Even with bnshow 0, the pass continues past these branches and Refdata
                        ' still runs.
                        If bnshow = 0 Then
                        Else
                            ' The exact match uses the same column s_n1 was read from: mname for
                            ' bas134 = 0, trem1 for 1.
                            If bas134 = 0 Then
                                strSQL1 = "select * from treetable1 where mchek = 1 and mname = @code or mchek = 5 and mname = @code or mchek = 6 and mname = @code "
                            ElseIf bas134 = 1 Then
                                strSQL1 = "select * from treetable1 where mchek = 1 and trem1 = @code or mchek = 5 and trem1 = @code or mchek = 6 and trem1 = @code "
                            End If
                            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n1)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            ' Exactly one row fills the line. Zero rows or several rows go on to
                            ' the trem2 substring search, not straight to the panel.
                            ck = data_set1.Tables(0).Rows.Count - 1

                            Try
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch ex As Exception
                                wd3 = ""
                            End Try

                            pc1.Items.Clear()
                            If ck = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(ck)
                                ' Column25 receives trem63, so the Column25 branch can later find
                                ' this item again from the value the cell shows.
                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")

                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                    End If
                                End If
                                pc1.Dispose()
                                pc1.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    pc1.Items.Add(data_row1("unite2"))
                                End If
                                If data_row1("unite3") <> "" Then
                                    pc1.Items.Add(data_row1("unite3"))
                                End If

                                ' Here the unit also decides the code. unite2 puts trem10 into
                                ' Column1 when trem10 is non-empty, and unite3 puts trem11 when
                                ' non-empty. Every other case puts mnumber with unite1.
                                If wd3 = data_row1("unite1") Then
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    pc1.Value = data_row1("unite1")
                                ElseIf wd3 <> "" And wd3 = data_row1("unite2").ToString.Trim Then
                                    ' Example: the line shows unite2 "box". A trem10 of "B1" puts
                                    ' "B1" into Column1, while an empty trem10 puts mnumber. "box"
                                    ' stays selected either way, unlike the code and Column25
                                    ' branches.
                                    If data_row1("trem10") <> "" Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    End If
                                    pc1.Value = data_row1("unite2")
                                ElseIf wd3 <> "" And wd3 = data_row1("unite3") Then
                                    If data_row1("trem11").ToString.Trim <> "" Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    End If
                                    pc1.Value = data_row1("unite3")
                                Else
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    pc1.Value = data_row1("unite1")
                                End If

                                If data_row1("trem66") = "1" Then
                                    Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                    dqw5.Items.Clear()
                                    strSQL46 = "select * from libraa18 where taa03 = @code "
                                    data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                    data_set46 = New DataSet
                                    data_adapter46.Fill(data_set46)
                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                    If kk46 >= 0 Then
                                        For kkf = 0 To kk46
                                            data_row46 = data_set46.Tables(0).Rows(kkf)
                                            dqw5.Items.Add(data_row46("taa02"))
                                        Next
                                    End If
                                End If

                                ' Pricing here uses mnumber even when Column1 received trem10 or
                                ' trem11 above, with the unit in Column4 passed alongside it.
                                Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                End If

                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                End If

                                If Convert.ToDouble(Pvat) = "0" Then
                                    Pvat = Pvat
                                End If

                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                End If


                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                            Else
                                ' When the exact name gives no single row, the fallback is a
                                ' substring search on trem2, not on the name column just tried.
                                strSQL1 = "select * from treetable1 where trem2 like'%' + @code + '%' and mchek = 1 or trem2 like'%' + @code + '%' and mchek = 5 or trem2 like'%' + @code + '%' and mchek = 6"
                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@code", s_n1)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                ' Example: a name fragment "milk" matching three trem2 values
                                ' gives ck of 2, and the panel opens below.
                                ck = data_set1.Tables(0).Rows.Count - 1

                                Try
                                    wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                Catch ex As Exception
                                    wd3 = ""
                                End Try

                                pc1.Items.Clear()
                                If ck = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(ck)
                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                    If Custom10 = "حربه" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                        End If
                                    End If
                                    pc1.Dispose()
                                    pc1.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        pc1.Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        pc1.Items.Add(data_row1("unite3"))
                                    End If

                                    ' A blank earlier unit, or one matching none of the three,
                                    ' selects unite1.
                                    If wd3 = "" Then
                                        ' A blank earlier unit is handled first, so the unite2 and
                                        ' unite3 tests below only ever compare a non-empty wd3.
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        pc1.Value = data_row1("unite1")
                                    ElseIf wd3 = data_row1("unite1") Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        pc1.Value = data_row1("unite1")
                                    ElseIf wd3 = data_row1("unite2") Then
                                        ' The check trims trem10, but the value written is not
                                        ' trimmed. A trem10 of "B1 " is written as "B1 ", while a
                                        ' trem10 made only of spaces puts mnumber instead.
                                        If data_row1("trem10").ToString.Trim <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If
                                        pc1.Value = data_row1("unite2")
                                    ElseIf wd3 = data_row1("unite3") Then
                                        If data_row1("trem11").ToString.Trim <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If
                                        pc1.Value = data_row1("unite3")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        pc1.Value = data_row1("unite1")
                                    End If

                                    If data_row1("trem66") = "1" Then
                                        Dim dqw5 As DataGridViewComboBoxExColumn = DataGridView1.Columns("Column26")
                                        dqw5.Items.Clear()
                                        strSQL46 = "select * from libraa18 where taa03 = @code "
                                        data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                                        data_adapter46.SelectCommand.Parameters.AddWithValue("@code", data_row1("mnumber").ToString)
                                        data_set46 = New DataSet
                                        data_adapter46.Fill(data_set46)
                                        kk46 = data_set46.Tables(0).Rows.Count - 1
                                        If kk46 >= 0 Then
                                            For kkf = 0 To kk46
                                                data_row46 = data_set46.Tables(0).Rows(kkf)
                                                dqw5.Items.Add(data_row46("taa02"))
                                            Next
                                        End If
                                    End If

                                    ' As in the exact name match, pricing uses mnumber with the
                                    ' unit now in Column4, whatever code went into Column1.
                                    Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")

                                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If

                                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                    End If

                                    If Convert.ToDouble(Pvat) = "0" Then
                                        Pvat = Pvat
                                    End If

                                    If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                    End If

                                    DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                ElseIf ck <> 0 Then
                                    mow_data1_row = ron
                                    DataGridView1.Enabled = False
                                    Panel3.Visible = True
                                    Panel3.BringToFront()

                                    Panel3.Top = CInt((Me.Height / 2) - (Panel3.Height / 2))
                                    Panel3.Left = CInt((Me.Width / 2) - (Panel3.Width / 2))
                                    Panel3.Select()
                                    drd = 1
                                    ' TextBox10 starts from the name text rather than from a code.
                                    TextBox10.Text = s_n1
                                    ' This path leaves focus on Panel3 itself and does not move it
                                    ' to DataGridView2 as the other panel paths do.
                                    Exit Sub
                                End If

                            End If
                        End If

                    End If
                ElseIf aa > 2 And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Or aa > 2 And DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = "" Or aa > 3 And DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = "" And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Then
                    ' Points mow_data1_row at the current row and moves focus to the first row's
                    ' Column1, or to its Column2 when Column1 is hidden. Leaving here skips
                    ' Refdata.
                    mow_data1_row = ron
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    ' Column1 here is the grid's column object, and its Visible flag decides which
                    ' of the first row's cells becomes current.
                    If Column1.Visible Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    Else
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    End If
                    Exit Sub
                End If
            End If
11:         Refdata()

        Catch ex As Exception
            ' Every failure in this handler, including a database error or an unknown column name,
            ' ends here as a message box. Cells written before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1133")
        End Try
    End Sub

End Class
