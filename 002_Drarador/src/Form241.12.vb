' Runs when a cell edit ends in DataGridView1. It first gives the edited row's numeric cells
' default values, then uses the index of the edited column to decide what to do. Editing column 0
' looks up the Column25 text, column 1 the code text and columns 2 or 3 the name text in
' treetable1, and a single match copies that record's names, unit list, per-row values, price and
' tax into the row. No match or several matches disable the grid and open the Panel3 search popup,
' seeded through TextBox10, and record the edited row in mow_data1_row. Editing column 19 or 12
' recomputes price cells while the shared basee flag is 1. All queries share module-level fields
' (strSQL1, data_adapter1, data_set1, data_row1 and the 45/46 sets) and the CSUD connection
' string, and every path that does not exit early ends in Refdata.
Imports Drarador.Module5
Imports Drarador.Module1
Imports Drarador.Module4
Imports Drarador.Module3
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The shared basee flag gates the whole body. The current cell gives the column index a_c and
    ''' the current row gives the row index, then one branch runs depending on a_c: 0, 1, 2 or 3 for
    ''' lookups, 19 or 12 for price recalculation, and anything else for the final empty-row check.
    ''' Early exits skip Refdata. Any exception not caught inside a branch reaches the outer Catch,
    ''' which shows the message and also skips Refdata.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Edited column index. When CurrentCell cannot be read it falls back to 4, which matches
        ' none of the lookup or price branches, so control reaches the final Else check.
        Dim a_c As Integer
        ' Result of the column 19 price rule. It starts at the Decimal default of 0, so if neither
        ' RadioButton1 nor RadioButton3 is checked, Column7 receives 0.
        Dim sto As Decimal
        Try
            ' While basee is nonzero the handler does nothing at all, including Refdata. The
            ' column 19 and column 12 branches set basee to 1 while they write cells and reset it
            ' in their Finally blocks, so any nested call made in that window is ignored.
            If basee = 0 Then
                ' mu, mu1 and a_mb are only filled and passed to Get_price_un in the column 12
                ' branch.
                Dim mu As String
                Dim mu1 As String
                Dim a_mb As String
                'مشكلتي --- بالجريد اما اختار كود اما اختار اسم  يقوم بجلب الاخر 
                Dim d_ccel As DataGridViewComboBoxCell

                ' CurrentCell can be Nothing, for example after the grid loses its selection.
                ' Catching the error keeps the handler running with the fallback column 4 instead
                ' of reporting it.
                Try : a_c = DataGridView1.CurrentCell.ColumnIndex
                Catch ex As Exception
                    a_c = 4
                End Try

                ' ron and uu both hold the current row index. ron is used by the column 19 and 12
                ' branches and stored into mow_data1_row, while uu is used everywhere else, so
                ' both must refer to the same row. Both fall back to row 0 when there is no
                ' current row.
                Try : ron = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    ron = 0
                End Try

                ' uu is the row index used for every cell read and write in the lookup branches
                ' below.
                Try : uu = DataGridView1.CurrentRow.Index
                Catch ex As Exception
                    uu = 0
                End Try

                ' A Column3 that is blank or non-numeric (Val gives 0) becomes 1. This keeps it
                ' nonzero because the column 19 branch divides by it; for example a blank Column3
                ' turns 500 in Column10 into 500 / 1 = 500 rather than a division error.
                If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column3").Value = 1
                End If
                ' Any blank or non-numeric text in Column14 is replaced by the number 0, so the
                ' cell always holds a number after this step.
                If Val(DataGridView1.Rows(uu).Cells("Column14").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column14").Value = 0
                End If
                ' Column5 defaults to 1 instead of 0 when it is blank, zero or non-numeric.
                If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column5").Value = 1
                End If
                ' After this step Column7 holds either 0 or a value with a nonzero Val. The later
                ' "= 0" tests can therefore tell an empty price from a typed one: a blank cell
                ' becomes 0 and is later replaced by d_price, while a typed 12.5 is kept.
                If Val(DataGridView1.Rows(uu).Cells("Column7").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column7").Value = 0
                End If
                ' Column8 is normalised the same way. The column 19 branch tests it with "> 0",
                ' and the lookups replace it with trem7 only when it is still 0.
                If Val(DataGridView1.Rows(uu).Cells("Column8").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column8").Value = 0
                End If

                ' Column9 gets the same normalisation to a numeric 0.
                If Val(DataGridView1.Rows(uu).Cells("Column9").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column9").Value = 0
                End If
                ' The "<= 0" test also clears negative input, so -5 becomes 0 and a successful
                ' lookup can later fill the cell from Pvat.
                If Val(DataGridView1.Rows(uu).Cells("Column21").Value) <= 0 Then
                    DataGridView1.Rows(uu).Cells("Column21").Value = 0
                End If
                ' Column10 gets a numeric 0 when it is blank, so the column 19 branch's "> 0" test
                ' skips rows with no entered value.
                If Val(DataGridView1.Rows(uu).Cells("Column10").Value) = 0 Then
                    DataGridView1.Rows(uu).Cells("Column10").Value = 0
                End If
                ' Column24 falls back to 1 for zero or negative input. Every successful lookup
                ' below overwrites it with vat_k regardless.
                If Val(DataGridView1.Rows(uu).Cells("Column24").Value) <= 0 Then
                    DataGridView1.Rows(uu).Cells("Column24").Value = 1
                End If

                'التأكد من الوحدة الصغرى 
                d_ccel = DataGridView1.Rows(uu).Cells("Column11")
                ' CType of an unset cell value yields Nothing, and VB compares Nothing as equal to
                ' "". A cell that was never set therefore also receives ComboBox2.Text as its
                ' default unit.
                If CType(d_ccel.Value, String) = "" Then
                    d_ccel.Dispose()
                    d_ccel.Value = ComboBox2.Text
                End If

                ' ty holds the code text from Column1 and ty2 the name text. If the cell value
                ' cannot convert to String (for example DBNull), the Catch leaves the variable at
                ' "". A Nothing value converts without error, and later "<> """ tests still treat
                ' it as empty.
                Dim ty As String = ""
                Dim ty2 As String = ""
                Try
                    ty = DataGridView1.Rows(uu).Cells("Column1").Value
                Catch ex As Exception
                    If ty = Nothing Then
                        ty = ""
                    End If
                End Try
                Try
                    ' bas134 chooses which name column feeds the name lookup: 0 reads Column2,
                    ' matching the mname query later, and 1 reads Column15, matching the trem1
                    ' query. Any other value leaves ty2 at "" and the name branch does nothing.
                    If bas134 = 0 Then
                        ty2 = DataGridView1.Rows(uu).Cells("Column2").Value
                    ElseIf bas134 = 1 Then
                        ty2 = DataGridView1.Rows(uu).Cells("Column15").Value
                        Dim ccm As String = DataGridView1.Rows(uu).Cells("Column1").Value
                    End If
                Catch ex As Exception
                    If ty2 = Nothing Then
                        ty2 = ""
                    End If
                End Try
                ' This branch handles column 0 when Column25 has text. If Column25 is empty,
                ' control falls to the Else branch, where the empty-row test and the final check
                ' still apply.
                If a_c = 0 AndAlso DataGridView1.Rows(uu).Cells("Column25").Value <> "" Then

                    'الرقم أو الرمز
                    Dim d_cell As DataGridViewComboBoxCell

                    d_cell = DataGridView1.Rows(uu).Cells("Column4")
                    ' Exact match on trem63. Unlike the code and name lookups, this one accepts
                    ' only records with mchek = 1, not mchek = 6.
                    strSQL1 = "select * from treetable1 where mchek = 1 and trem63 = @v "
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@v", DataGridView1.Rows(uu).Cells("Column25").Value.ToString)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    ' kk is the row count minus one: 0 means exactly one match, -1 means none and
                    ' a positive value means several. Only kk = 0 fills the row; any other value
                    ' opens the search popup.
                    Dim kk As Integer = data_set1.Tables(0).Rows.Count - 1
                    ' The unit currently in Column4 is saved before its item list is cleared, so
                    ' it can be selected again if the matched record still offers it. An
                    ' unreadable value counts as no unit.
                    Try
                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                    Catch
                        wd3 = ""
                    End Try
                    ' The unit list is rebuilt from the matched record. unite1 is always added,
                    ' while unite2 and unite3 are added only when not empty; for example unite1
                    ' "A", unite2 "" and unite3 "C" give the list A, C.
                    d_cell.Items.Clear()
                    If kk = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk)
                        d_cell.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            d_cell.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            d_cell.Items.Add(data_row1("unite3"))
                        End If
                        d_cell.Dispose()
                        ' Keeps the previous unit when it still applies. A previous unite1 stays
                        ' unite1. A previous unite2 (non-empty) stays unite2 only if trem10 is
                        ' empty, otherwise it falls back to unite1; unite3 is handled the same way
                        ' with trem11. Anything else selects unite1. Example: wd3 equals unite2
                        ' and trem10 is "X" gives unite1.
                        If wd3 = data_row1("unite1") Then
                            d_cell.Value = data_row1("unite1")
                        ElseIf (wd3 = data_row1("unite2") And data_row1("unite2") <> "") Then
                            If data_row1("trem10") = "" Then
                                d_cell.Value = data_row1("unite2")
                            Else
                                d_cell.Value = data_row1("unite1")
                            End If
                        ElseIf (wd3 = data_row1("unite3") And data_row1("unite3") <> "") Then
                            If data_row1("trem11") = "" Then
                                d_cell.Value = data_row1("unite3")
                            Else
                                d_cell.Value = data_row1("unite1")
                            End If
                        Else
                            d_cell.Value = data_row1("unite1")
                        End If

                        ' Only records whose trem66 is "1" reload the Column26 choices. For other
                        ' records the list is left as it was before this edit.
                        If data_row1("trem66") = "1" Then
                            Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                            ' The Column26 choices are held on the grid column, not on this row's
                            ' cell, so the list is replaced at column level.
                            d_cell_p = DataGridView1.Columns("Column26")

                            d_cell_p.Items.Clear()
                            ' Loads every libraa18 row whose taa03 equals the matched mnumber and
                            ' adds its taa02 as a choice. With no rows the list stays empty
                            ' because it was cleared first.
                            strSQL46 = "select * from libraa18 where taa03 = @v "
                            data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                            data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                            data_set46 = New DataSet
                            data_adapter46.Fill(data_set46)

                            kk46 = data_set46.Tables(0).Rows.Count - 1
                            If kk46 >= 0 Then
                                For g4 = 0 To kk46
                                    data_row46 = data_set46.Tables(0).Rows(g4)
                                    d_cell_p.Items.Add(data_row46("taa02"))
                                Next
                            End If
                        End If


                        ' Identity cells are copied from the record. Column1 becomes mnumber even
                        ' though the search was on trem63, so the code, both names and the trem63
                        ' text are all brought into line.
                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")


                        ' The record name fills Column12 only when Custom10 equals the fixed text
                        ' compared here and Column12 is still empty, so a value the user already
                        ' typed is kept.
                        If Custom10 = "حربه" Then
                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                            End If
                        End If

                        ' Get_price runs after Column4 has been set, so it receives the unit just
                        ' chosen; d_price is read right after the call. Moving the call above the
                        ' unit selection would pass the previous unit instead.
                        Call Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)
                        ' Column6 and Column18 are written unconditionally, replacing any typed
                        ' value. Column18 was already set above, so the second write stores the
                        ' same trem33.
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                        ' The price replaces Column7 only when it is still the 0 left by the
                        ' normalisation step, so a price the user typed survives the lookup.
                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                        End If

                        ' trem7 fills Column8 only when it is 0, keeping a typed value.
                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                        End If

                        'وضع الضريبة للصنف الجديد 
                        If Convert.ToDouble(Pvat) = "0" Then
                            Pvat = Pvat
                        End If
                        ' Pvat fills Column21 only when it is 0. Negative input was already reset
                        ' to 0 above, so it is filled as well.
                        If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                            DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                        End If
                        ' Column24 always receives vat_k on a successful match, replacing the
                        ' default of 1 set above.
                        DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                    Else

                        ' Reached when the trem63 lookup found no record or more than one. The
                        ' edited row is stored in mow_data1_row; the final Else check of this
                        ' handler later reads that row.
                        mow_data1_row = ron
                        ' The grid is disabled while the popup is shown, so the row cannot be
                        ' edited again until the popup hands control back.
                        DataGridView1.Enabled = False
                        Panel3.Visible = True
                        Panel3.BringToFront()
                        ' Centres the panel on the form. For example, a form height of 600 and a
                        ' panel height of 200 give Top = 300 - 100 = 200; Left is computed the
                        ' same way from the widths.
                        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                        Panel3.Select()
                        drd = 1
                        ' The popup's search box is seeded with the Column25 text that failed to
                        ' resolve to a single record, and focus moves to DataGridView2 inside the
                        ' panel.
                        TextBox10.Text = DataGridView1.Rows(uu).Cells("Column25").Value
                        DataGridView2.Select()
                        DataGridView2.Focus()

                        ' Leaves without calling Refdata while the popup is open.
                        Exit Sub
                    End If
                Else

                    ' A row with no code and no names has nothing to look up or price. VB's And
                    ' evaluates all three comparisons, so every cell is read before the handler
                    ' leaves without calling Refdata.
                    If (DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "") Then
                        Exit Sub
                    End If

                    'الكميه 
                    Try
                        ' Column 19 branch: converts the Column10 value into a per-unit value by
                        ' dividing by Column3, then derives Column7 from it using the rule chosen
                        ' by the radio buttons.
                        If a_c = 19 Then
                            If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then
                                ' basee is set to 1 before any cell is written, so a nested call
                                ' to this handler during the writes does nothing. The Finally
                                ' below resets it even on error.
                                basee = 1
                                ' Example: Column10 = 500 and Column3 = 4 give pg = 125. Column3
                                ' cannot be 0 here because the normalisation step replaced a 0
                                ' with 1.
                                Dim pg As Decimal = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)
                                ' The value is rounded by formatting it with the countn format
                                ' string and parsing it back, so pg carries no more digits than
                                ' that format shows.
                                pg = CDbl(pg.ToString(countn))

                                If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then
                                    ' RadioButton1 adds Column8 as a fixed amount: pg = 125 with
                                    ' Column8 = 20 gives 145.
                                    If RadioButton1.Checked = True Then

                                        sto = pg + DataGridView1.Rows(ron).Cells("Column8").Value
                                    ElseIf RadioButton3.Checked = True Then

                                        ' RadioButton3 treats Column8 as a percentage of the
                                        ' resulting value: 125 * 100 / (100 - 20) = 156.25. A
                                        ' Column8 of exactly 100 divides by zero, and the Catch
                                        ' below reports it.
                                        sto = (pg * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                    End If
                                    sto = CDbl(sto.ToString(countn))
                                    DataGridView1.Rows(ron).Cells("Column7").Value = sto
                                Else
                                    DataGridView1.Rows(ron).Cells("Column7").Value = pg
                                End If
                                ' Column10 is overwritten with the per-unit value, so after the
                                ' example above it shows 125 instead of 500.
                                DataGridView1.Rows(ron).Cells("Column10").Value = pg

                            End If
                        End If

                    Catch ex As Exception
                        ' Shows the error and leaves without Refdata. The Finally still runs, so
                        ' basee returns to 0.
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5259")
                        Exit Sub
                    Finally
                        ' Resetting basee here, for every outcome, keeps the handler from staying
                        ' disabled after an exception or an early exit.
                        basee = 0
                    End Try
                    Try
                        ' Column 12 branch: re-resolves the row by its name, code and current unit
                        ' through Get_price_un, then writes the code it returns (br11) back into
                        ' Column1.
                        If a_c = 12 Then
                            basee = 1
                            mu = DataGridView1.Rows(ron).Cells("Column1").Value
                            mu1 = DataGridView1.Rows(ron).Cells("Column2").Value
                            a_mb = DataGridView1.Rows(ron).Cells("Column4").Value
                            ' Get_price_un receives the name from Column2, the trimmed TextBox2
                            ' text, ComboBox6 text, the unit from Column4 and the code from
                            ' Column1. Its results are read afterwards from the shared fields
                            ' br11, l_u_nm1 and d_price.
                            Call Get_price_un(mu1, TextBox2.Text.Trim, ComboBox6.Text, a_mb, mu)
                            DataGridView1.Rows(ron).Cells("Column1").Value = br11
                            ' Column7 takes the rounded d_price only when l_u_nm1 differs from the
                            ' row's unit and no price has been typed, so a user price is never
                            ' replaced here.
                            If l_u_nm1 <> a_mb Then
                                If Val(DataGridView1.Rows(ron).Cells("Column7").Value) = 0 Then
                                    DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        ' Errors in this branch are swallowed with no message. The Finally resets
                        ' basee, and the handler goes on to the remaining a_c checks and Refdata.
                        basee = 0
                    End Try

                    ' Column 1 branch: resolves the typed code by trying, in order, an exact match
                    ' on mnumber, then trem10, then trem11, then a libraa14 lookup, then partial
                    ' matches on mnumber, trem10 and trem11. The first stage that yields exactly
                    ' one record fills the row.
                    If a_c = 1 Then

                        ' An empty code skips every lookup and the handler goes straight on to
                        ' Refdata.
                        If ty <> "" Then

                            d_ccel = DataGridView1.Rows(uu).Cells("Column4")
                            ' SQL gives AND higher precedence than OR, so this matches mnumber =
                            ' @v for records with mchek 1 or 6. The same pattern is used by every
                            ' later stage.
                            strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @v or mchek = 6 and mnumber = @v "
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)

                            ' This kk is reused: the libraa14 stage reassigns it, and the
                            ' partial-match test further down reads it. Its value here is never 0
                            ' once the exact-code stage has failed.
                            Dim kk As Integer = data_set1.Tables(0).Rows.Count - 1
                            Try
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch
                                wd3 = ""
                            End Try
                            d_ccel.Items.Clear()
                            ' Exactly one exact-code match fills the row; none or several move on
                            ' to the trem10 stage.
                            If kk = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(kk)

                                d_ccel.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    d_ccel.Items.Add(data_row1("unite2"))
                                End If
                                If data_row1("unite3") <> "" Then
                                    d_ccel.Items.Add(data_row1("unite3"))
                                End If
                                d_ccel.Dispose()
                                ' Same unit rules as the column 0 branch. For example, when the
                                ' previous unit equals unite3 and trem11 is empty, unite3 stays
                                ' selected.
                                If wd3 = data_row1("unite1") Then
                                    d_ccel.Value = data_row1("unite1")
                                ElseIf (wd3 = data_row1("unite2") And data_row1("unite2") <> "") Then
                                    If data_row1("trem10") = "" Then
                                        d_ccel.Value = data_row1("unite2")
                                    Else
                                        d_ccel.Value = data_row1("unite1")
                                    End If
                                ElseIf (wd3 = data_row1("unite3") And data_row1("unite3") <> "") Then
                                    If data_row1("trem11") = "" Then
                                        d_ccel.Value = data_row1("unite3")
                                    Else
                                        d_ccel.Value = data_row1("unite1")
                                    End If
                                Else
                                    d_ccel.Value = data_row1("unite1")
                                End If


                                ' Column1 keeps the typed text because it already equals mnumber;
                                ' only the trem63 value and the names are copied in.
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
                                    Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                    d_cell_p = DataGridView1.Columns("Column26")

                                    d_cell_p.Items.Clear()
                                    strSQL46 = "select * from libraa18 where taa03 = @v "
                                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                    data_set46 = New DataSet
                                    data_adapter46.Fill(data_set46)

                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                    If kk46 >= 0 Then
                                        For g4 = 0 To kk46
                                            data_row46 = data_set46.Tables(0).Rows(g4)
                                            d_cell_p.Items.Add(data_row46("taa02"))
                                        Next
                                    End If
                                End If


                                ' The price is looked up by mnumber and by the unit chosen just
                                ' above, so this call must stay after the unit selection.
                                Call Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                End If

                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                End If

                                'وضع الضريبة للصنف الجديد 
                                If Convert.ToDouble(Pvat) = "0" Then
                                    Pvat = Pvat
                                End If
                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                End If
                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                            Else

                                Dim d_ccel2 As DataGridViewComboBoxCell
                                d_ccel2 = DataGridView1.Rows(uu).Cells("Column4")
                                ' Second stage: the typed code is matched exactly against trem10
                                ' instead of mnumber.
                                strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @v or mchek = 6 and trem10 = @v "
                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                Dim kk2 As Integer = data_set1.Tables(0).Rows.Count - 1
                                ' The unit list is cleared even when this stage finds nothing; the
                                ' next stage clears the same cell again before filling it.
                                d_ccel2.Items.Clear()
                                If kk2 = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(kk2)
                                    d_ccel2.Dispose()
                                    d_ccel2.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        d_ccel2.Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        d_ccel2.Items.Add(data_row1("unite3"))
                                    End If

                                    ' A code that matched trem10 always selects unite2, without
                                    ' looking at the unit previously shown.
                                    d_ccel2.Value = data_row1("unite2")


                                    ' Column1 is not rewritten here because it already holds the
                                    ' trem10 value that matched.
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
                                        Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                        d_cell_p = DataGridView1.Columns("Column26")

                                        d_cell_p.Items.Clear()
                                        strSQL46 = "select * from libraa18 where taa03 = @v "
                                        data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                        data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                        data_set46 = New DataSet
                                        data_adapter46.Fill(data_set46)

                                        kk46 = data_set46.Tables(0).Rows.Count - 1
                                        If kk46 >= 0 Then
                                            For g4 = 0 To kk46
                                                data_row46 = data_set46.Tables(0).Rows(g4)
                                                d_cell_p.Items.Add(data_row46("taa02"))
                                            Next
                                        End If
                                    End If

                                    ' The price is requested with trem10 as the key, not mnumber,
                                    ' together with the unite2 unit just selected.
                                    Call Get_price(data_row1("trem10"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If

                                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                    End If

                                    'وضع الضريبة للصنف الجديد 
                                    If Convert.ToDouble(Pvat) = "0" Then
                                        Pvat = Pvat
                                    End If
                                    If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                Else

                                    Dim d_ccel3 As DataGridViewComboBoxCell
                                    d_ccel3 = DataGridView1.Rows(uu).Cells("Column4")
                                    ' Third stage: the typed code is matched exactly against
                                    ' trem11.
                                    strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @v or mchek = 6 and trem11 = @v "
                                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty)
                                    data_set1 = New DataSet
                                    data_adapter1.Fill(data_set1)
                                    Dim kk3 As Integer = data_set1.Tables(0).Rows.Count - 1
                                    d_ccel3.Items.Clear()
                                    If kk3 = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(kk3)
                                        d_ccel3.Dispose()
                                        d_ccel3.Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then
                                            d_ccel3.Items.Add(data_row1("unite2"))
                                        End If
                                        If data_row1("unite3") <> "" Then
                                            d_ccel3.Items.Add(data_row1("unite3"))
                                        End If
                                        ' A code that matched trem11 always selects unite3.
                                        d_ccel3.Value = data_row1("unite3")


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
                                            Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                            d_cell_p = DataGridView1.Columns("Column26")

                                            d_cell_p.Items.Clear()
                                            strSQL46 = "select * from libraa18 where taa03 = @v "
                                            data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                            data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                            data_set46 = New DataSet
                                            data_adapter46.Fill(data_set46)

                                            kk46 = data_set46.Tables(0).Rows.Count - 1
                                            If kk46 >= 0 Then
                                                For g4 = 0 To kk46
                                                    data_row46 = data_set46.Tables(0).Rows(g4)
                                                    d_cell_p.Items.Add(data_row46("taa02"))
                                                Next
                                            End If
                                        End If


                                        ' The price is requested with trem11 as the key and the
                                        ' unite3 unit.
                                        Call Get_price(data_row1("trem11"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If

                                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                        End If

                                        'وضع الضريبة للصنف الجديد 
                                        If Convert.ToDouble(Pvat) = "0" Then
                                            Pvat = Pvat
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                    Else

                                        Dim d_ccel4 As DataGridViewComboBoxCell
                                        d_ccel4 = DataGridView1.Rows(uu).Cells("Column4")
                                        ' Fourth stage: looks the typed code up in libraa14 by
                                        ' taa03. A hit gives, in taa02, an mnumber that is then
                                        ' searched in treetable1.
                                        strSQL45 = "select * from libraa14 where taa03 = @v"
                                        data_adapter45 = New SqlDataAdapter(strSQL45, CSUD)
                                        data_adapter45.SelectCommand.Parameters.AddWithValue("@v", ty)
                                        data_set45 = New DataSet
                                        data_adapter45.Fill(data_set45)
                                        kk45 = data_set45.Tables(0).Rows.Count - 1
                                        ' Any libraa14 row continues the search and sets the
                                        ' shared unt_us to "1". With no row, kk keeps its value
                                        ' from the exact-code stage.
                                        If kk45 >= 0 Then
                                            'بعد التأكد أنه لايوجد يتم البحث عن اسم الجروب
                                            unt_us = "1"
                                            ' The last returned row is used: with 3 libraa14 rows
                                            ' kk45 is 2, so the row at index 2 provides taa02.
                                            data_row45 = data_set45.Tables(0).Rows(kk45)
                                            strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @v or mchek = '6' and mnumber = @v"

                                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@v", data_row45("taa02").ToString)
                                            data_set1 = New DataSet
                                            data_adapter1.Fill(data_set1)
                                            ' Reassigning kk here decides whether the
                                            ' partial-match stages run: 0 (one treetable1 record)
                                            ' skips them, while -1 or more runs them.
                                            kk = data_set1.Tables(0).Rows.Count - 1
                                            Try
                                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                            Catch
                                                wd3 = ""
                                            End Try
                                            d_ccel4.Items.Clear()
                                            ' Exactly one record for the libraa14 mnumber fills
                                            ' the row and keeps the previous unit under the same
                                            ' rules as the exact-code stage.
                                            If kk = 0 Then
                                                data_row1 = data_set1.Tables(0).Rows(kk)

                                                d_ccel4.Items.Add(data_row1("unite1"))
                                                If data_row1("unite2") <> "" Then
                                                    d_ccel4.Items.Add(data_row1("unite2"))
                                                End If
                                                If data_row1("unite3") <> "" Then
                                                    d_ccel4.Items.Add(data_row1("unite3"))
                                                End If
                                                d_ccel4.Dispose()
                                                If wd3 = data_row1("unite1") Then
                                                    d_ccel4.Value = data_row1("unite1")
                                                ElseIf (wd3 = data_row1("unite2") And data_row1("unite2") <> "") Then
                                                    If data_row1("trem10") = "" Then
                                                        d_ccel4.Value = data_row1("unite2")
                                                    Else
                                                        d_ccel4.Value = data_row1("unite1")
                                                    End If
                                                ElseIf (wd3 = data_row1("unite3") And data_row1("unite3") <> "") Then
                                                    If data_row1("trem11") = "" Then
                                                        d_ccel4.Value = data_row1("unite3")
                                                    Else
                                                        d_ccel4.Value = data_row1("unite1")
                                                    End If
                                                Else
                                                    d_ccel4.Value = data_row1("unite1")
                                                End If


                                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                                ' Column1 is replaced by the record's mnumber, so
                                                ' the code the user typed is swapped for the code
                                                ' libraa14 pointed to.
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
                                                    Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                                    d_cell_p = DataGridView1.Columns("Column26")

                                                    d_cell_p.Items.Clear()
                                                    strSQL46 = "select * from libraa18 where taa03 = @v "
                                                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                                    data_set46 = New DataSet
                                                    data_adapter46.Fill(data_set46)

                                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                                    If kk46 >= 0 Then
                                                        For g4 = 0 To kk46
                                                            data_row46 = data_set46.Tables(0).Rows(g4)
                                                            d_cell_p.Items.Add(data_row46("taa02"))
                                                        Next
                                                    End If
                                                End If

                                                ' Priced by mnumber and the unit just selected in
                                                ' Column4.
                                                Call Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If

                                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                                End If

                                                'وضع الضريبة للصنف الجديد 
                                                If Convert.ToDouble(Pvat) = "0" Then
                                                    Pvat = Pvat
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k

                                            End If
                                        End If

                                        ' Runs the partial matches unless the libraa14 stage found
                                        ' exactly one record. For example, no libraa14 row leaves
                                        ' kk nonzero from the exact-code stage, so the partial
                                        ' search runs; one libraa14 row leading to one record sets
                                        ' kk to 0 and skips it.
                                        If kk <> 0 Then

                                            Dim d_ccel5 As DataGridViewComboBoxCell
                                            d_ccel5 = DataGridView1.Rows(uu).Cells("Column4")
                                            ' Partial match: the typed code may appear anywhere in
                                            ' mnumber, so "12" matches "A120". Because the
                                            ' parameter is joined into the LIKE pattern, a % or _
                                            ' in the typed code acts as a wildcard.
                                            strSQL1 = "select * from treetable1 where mnumber like '%' + @v + '%' and mchek = 1 or mnumber like '%' + @v + '%' and mchek = 6"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty)
                                            data_set1 = New DataSet
                                            data_adapter1.Fill(data_set1)
                                            Dim kk5 As Integer = data_set1.Tables(0).Rows.Count - 1
                                            d_ccel5.Items.Clear()
                                            ' One partial match fills the row; several open the
                                            ' popup; none go on to the partial trem10 stage.
                                            If kk5 = 0 Then
                                                data_row1 = data_set1.Tables(0).Rows(kk5)

                                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                    End If
                                                End If

                                                d_ccel5.Dispose()
                                                d_ccel5.Items.Add(data_row1("unite1"))
                                                If data_row1("unite2") <> "" Then
                                                    d_ccel5.Items.Add(data_row1("unite2"))
                                                End If
                                                If data_row1("unite3") <> "" Then
                                                    d_ccel5.Items.Add(data_row1("unite3"))
                                                End If

                                                ' The partial-match stages do not look at the
                                                ' previous unit; a match on mnumber always selects
                                                ' unite1.
                                                d_ccel5.Value = data_row1("unite1")

                                                If data_row1("trem66") = "1" Then
                                                    Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                                    d_cell_p = DataGridView1.Columns("Column26")

                                                    d_cell_p.Items.Clear()
                                                    strSQL46 = "select * from libraa18 where taa03 = @v "
                                                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                                    data_set46 = New DataSet
                                                    data_adapter46.Fill(data_set46)

                                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                                    If kk46 >= 0 Then
                                                        For g4 = 0 To kk46
                                                            data_row46 = data_set46.Tables(0).Rows(g4)
                                                            d_cell_p.Items.Add(data_row46("taa02"))
                                                        Next
                                                    End If
                                                End If


                                                Call Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If

                                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                                End If

                                                'وضع الضريبة للصنف الجديد 
                                                If Convert.ToDouble(Pvat) = "0" Then
                                                    Pvat = Pvat
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                            Else
                                                ' Several partial matches open the search popup
                                                ' seeded with the typed code and leave without
                                                ' Refdata.
                                                If kk5 > 0 Then
                                                    mow_data1_row = ron
                                                    DataGridView1.Enabled = False
                                                    Panel3.Visible = True
                                                    Panel3.BringToFront()
                                                    Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                    Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                    Panel3.Select()
                                                    drd = 1
                                                    TextBox10.Text = ty
                                                    DataGridView2.Select()
                                                    DataGridView2.Focus()

                                                    Exit Sub
                                                End If
                                                If kk5 < 0 Then

                                                    Dim d_ccel6 As DataGridViewComboBoxCell
                                                    d_ccel6 = DataGridView1.Rows(uu).Cells("Column4")
                                                    ' Partial match on trem10 runs only when no mnumber
                                                    ' contained the typed code.
                                                    strSQL1 = "select * from treetable1 where trem10 like '%' + @v + '%' and mchek = 1 or trem10 like '%' + @v + '%' and mchek = 6"
                                                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty)
                                                    data_set1 = New DataSet
                                                    data_adapter1.Fill(data_set1)
                                                    Dim kk6 As Integer = data_set1.Tables(0).Rows.Count - 1
                                                    d_ccel6.Items.Clear()
                                                    If kk6 = 0 Then
                                                        data_row1 = data_set1.Tables(0).Rows(kk6)

                                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                                        ' Column1 receives the matched trem10 in full,
                                                        ' replacing the partial text that was typed.
                                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                        If Custom10 = "حربه" Then
                                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                            End If
                                                        End If
                                                        d_ccel6.Dispose()
                                                        d_ccel6.Items.Add(data_row1("unite1"))
                                                        If data_row1("unite2") <> "" Then
                                                            d_ccel6.Items.Add(data_row1("unite2"))
                                                        End If
                                                        If data_row1("unite3") <> "" Then
                                                            d_ccel6.Items.Add(data_row1("unite3"))
                                                        End If

                                                        ' A trem10 match selects unite2, in line with the
                                                        ' exact trem10 stage.
                                                        d_ccel6.Value = data_row1("unite2")

                                                        If data_row1("trem66") = "1" Then
                                                            Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                                            d_cell_p = DataGridView1.Columns("Column26")

                                                            d_cell_p.Items.Clear()
                                                            strSQL46 = "select * from libraa18 where taa03 = @v "
                                                            data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                                            data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                                            data_set46 = New DataSet
                                                            data_adapter46.Fill(data_set46)

                                                            kk46 = data_set46.Tables(0).Rows.Count - 1
                                                            If kk46 >= 0 Then
                                                                For g4 = 0 To kk46
                                                                    data_row46 = data_set46.Tables(0).Rows(g4)
                                                                    d_cell_p.Items.Add(data_row46("taa02"))
                                                                Next
                                                            End If
                                                        End If

                                                        ' The price is keyed by trem10, with unite2 as the
                                                        ' unit.
                                                        Call Get_price(data_row1("trem10"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If

                                                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                                        End If

                                                        'وضع الضريبة للصنف الجديد 
                                                        If Convert.ToDouble(Pvat) = "0" Then
                                                            Pvat = Pvat
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = vat_k

                                                    Else
                                                        ' Several trem10 matches open the popup and leave
                                                        ' without Refdata.
                                                        If kk6 > 0 Then
                                                            mow_data1_row = ron
                                                            DataGridView1.Enabled = False
                                                            Panel3.Visible = True
                                                            Panel3.BringToFront()
                                                            Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                            Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                            Panel3.Select()
                                                            drd = 1
                                                            TextBox10.Text = ty
                                                            DataGridView2.Select()
                                                            DataGridView2.Focus()
                                                            Exit Sub
                                                        End If
                                                        If kk6 < 0 Then
                                                            Dim d_ccel7 As DataGridViewComboBoxCell
                                                            d_ccel7 = DataGridView1.Rows(uu).Cells("Column4")
                                                            ' Last stage: partial match on trem11, reached only
                                                            ' when neither mnumber nor trem10 contained the
                                                            ' typed code.
                                                            strSQL1 = "select * from treetable1 where trem11 like '%' + @v + '%' and mchek = 1 or trem11 like '%' + @v + '%' and mchek = 6 "
                                                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty)
                                                            data_set1 = New DataSet
                                                            data_adapter1.Fill(data_set1)
                                                            Dim kk7 As Integer = data_set1.Tables(0).Rows.Count - 1
                                                            d_ccel7.Items.Clear()
                                                            If kk7 = 0 Then
                                                                data_row1 = data_set1.Tables(0).Rows(kk7)

                                                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                                                ' Column1 receives the full trem11 value of the
                                                                ' single match.
                                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                                If Custom10 = "حربه" Then
                                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                                    End If
                                                                End If
                                                                d_ccel7.Dispose()
                                                                d_ccel7.Items.Add(data_row1("unite1"))
                                                                If data_row1("unite2") <> "" Then
                                                                    d_ccel7.Items.Add(data_row1("unite2"))
                                                                End If
                                                                If data_row1("unite3") <> "" Then
                                                                    d_ccel7.Items.Add(data_row1("unite3"))
                                                                End If

                                                                ' A trem11 match selects unite3.
                                                                d_ccel7.Value = data_row1("unite3")


                                                                If data_row1("trem66") = "1" Then
                                                                    Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                                                    d_cell_p = DataGridView1.Columns("Column26")

                                                                    d_cell_p.Items.Clear()
                                                                    strSQL46 = "select * from libraa18 where taa03 = @v "
                                                                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                                                    data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                                                    data_set46 = New DataSet
                                                                    data_adapter46.Fill(data_set46)

                                                                    kk46 = data_set46.Tables(0).Rows.Count - 1
                                                                    If kk46 >= 0 Then
                                                                        For g4 = 0 To kk46
                                                                            data_row46 = data_set46.Tables(0).Rows(g4)
                                                                            d_cell_p.Items.Add(data_row46("taa02"))
                                                                        Next
                                                                    End If
                                                                End If

                                                                ' The price is keyed by trem11, with unite3 as the
                                                                ' unit.
                                                                Call Get_price(data_row1("trem11"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                                DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                                End If

                                                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                                                End If

                                                                'وضع الضريبة للصنف الجديد 
                                                                If Convert.ToDouble(Pvat) = "0" Then
                                                                    Pvat = Pvat
                                                                End If
                                                                If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                                                    DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                                                End If

                                                                DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                                            ElseIf kk7 <> 0 Then
                                                                mow_data1_row = ron

                                                                DataGridView1.Enabled = False
                                                                Panel3.Visible = True
                                                                Panel3.BringToFront()
                                                                Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                                Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                                Panel3.Select()
                                                                drd = 1
                                                                TextBox10.Text = ty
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

                        End If
                    ElseIf a_c = 2 Or a_c = 3 Then

                        ' Columns 2 and 3 resolve the row by name, using the name text chosen by
                        ' bas134. The lookup only runs when ty2 is not empty and bnshow is
                        ' nonzero.
                        d_ccel = DataGridView1.Rows(uu).Cells("Column4")
                        If ty2 <> "" Then
                            If bnshow <> 0 Then
                                If bas134 = 0 Then
                                    ' An exact name match against mname when bas134 is 0, or
                                    ' against trem1 when bas134 is 1, for records with mchek 1 or
                                    ' 6.
                                    strSQL1 = "select * from treetable1 where mchek = 1 and mname = @v " _
                                            & "or mchek = 6 and mname = @v "
                                ElseIf bas134 = 1 Then
                                    strSQL1 = "select * from treetable1 where mchek = 1 and trem1 = @v " _
                                            & "or mchek = 6 and trem1 = @v "
                                End If


                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty2)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)

                                ' Exactly one exact name match fills the row; none or several fall
                                ' through to the partial trem2 search.
                                Dim kk As Integer = data_set1.Tables(0).Rows.Count - 1
                                Try
                                    wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                Catch
                                    wd3 = ""
                                End Try
                                d_ccel.Items.Clear()
                                ' The names and trem63 are copied first; Column1 is set together
                                ' with the unit below, because the code depends on which unit is
                                ' kept.
                                If kk = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(kk)
                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")

                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                    If Custom10 = "حربه" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                        End If
                                    End If

                                    d_ccel.Dispose()
                                    d_ccel.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        d_ccel.Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        d_ccel.Items.Add(data_row1("unite3"))
                                    End If
                                    ' The code follows the kept unit. A previous unite1 gives
                                    ' mnumber. A previous unite2 gives trem10 when it is not
                                    ' empty, otherwise mnumber, and unite3 works the same way with
                                    ' trem11. Anything else gives mnumber with unite1. Example:
                                    ' wd3 = unite2 and trem10 = "B7" put "B7" in Column1.
                                    If wd3 = data_row1("unite1") Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        d_ccel.Value = data_row1("unite1")
                                    ElseIf wd3 <> "" And wd3 = data_row1("unite2").ToString.Trim Then
                                        If data_row1("trem10") <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If
                                        d_ccel.Value = data_row1("unite2")
                                    ElseIf wd3 <> "" And wd3 = data_row1("unite3") Then
                                        If data_row1("trem11").ToString.Trim <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If
                                        d_ccel.Value = data_row1("unite3")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        d_ccel.Value = data_row1("unite1")
                                    End If

                                    If data_row1("trem66") = "1" Then
                                        Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                        d_cell_p = DataGridView1.Columns("Column26")

                                        d_cell_p.Items.Clear()
                                        strSQL46 = "select * from libraa18 where taa03 = @v "
                                        data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                        data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                        data_set46 = New DataSet
                                        data_adapter46.Fill(data_set46)

                                        kk46 = data_set46.Tables(0).Rows.Count - 1
                                        If kk46 >= 0 Then
                                            For g4 = 0 To kk46
                                                data_row46 = data_set46.Tables(0).Rows(g4)
                                                d_cell_p.Items.Add(data_row46("taa02"))
                                            Next
                                        End If
                                    End If

                                    ' The price is looked up by mnumber even when Column1 now
                                    ' shows trem10 or trem11; the unit passed is the one just
                                    ' selected.
                                    Call Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If

                                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                    End If

                                    'وضع الضريبة للصنف الجديد 
                                    If Convert.ToDouble(Pvat) = "0" Then
                                        Pvat = Pvat
                                    End If
                                    If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                Else

                                    ' Fallback for names: partial match of the name text anywhere
                                    ' in trem2, for records with mchek 1 or 6.
                                    strSQL1 = "select * from treetable1 where trem2 like '%' + @v + '%' and mchek = 1 or trem2 like '%' + @v + '%' and mchek = 6"
                                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@v", ty2)
                                    data_set1 = New DataSet
                                    data_adapter1.Fill(data_set1)
                                    kk = data_set1.Tables(0).Rows.Count - 1
                                    Try
                                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                    Catch
                                        wd3 = ""
                                    End Try
                                    d_ccel.Items.Clear()
                                    ' A single trem2 match fills the row; any other count opens
                                    ' the popup.
                                    If kk = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(kk)
                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1("trem63")
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                        If Custom10 = "حربه" Then
                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                            End If
                                        End If
                                        d_ccel.Dispose()
                                        d_ccel.Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then
                                            d_ccel.Items.Add(data_row1("unite2"))
                                        End If
                                        If data_row1("unite3") <> "" Then
                                            d_ccel.Items.Add(data_row1("unite3"))
                                        End If

                                        ' An empty previous unit, or one that matches none of
                                        ' the three units, selects unite1.
                                        If wd3 = "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            d_ccel.Value = data_row1("unite1")
                                        ElseIf wd3 = data_row1("unite1") Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            d_ccel.Value = data_row1("unite1")
                                        ElseIf wd3 = data_row1("unite2") Then
                                            ' Values are trimmed here, so a trem10 of spaces
                                            ' counts as empty and Column1 falls back to mnumber.
                                            If data_row1("trem10").ToString.Trim <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            End If
                                            d_ccel.Value = data_row1("unite2")
                                        ElseIf wd3 = data_row1("unite3") Then
                                            If data_row1("trem11").ToString.Trim <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            End If
                                            d_ccel.Value = data_row1("unite3")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            d_ccel.Value = data_row1("unite1")
                                        End If

                                        If data_row1("trem66") = "1" Then
                                            Dim d_cell_p As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
                                            d_cell_p = DataGridView1.Columns("Column26")

                                            d_cell_p.Items.Clear()
                                            strSQL46 = "select * from libraa18 where taa03 = @v "
                                            data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                                            data_adapter46.SelectCommand.Parameters.AddWithValue("@v", data_row1("mnumber").ToString)
                                            data_set46 = New DataSet
                                            data_adapter46.Fill(data_set46)

                                            kk46 = data_set46.Tables(0).Rows.Count - 1
                                            If kk46 >= 0 Then
                                                For g4 = 0 To kk46
                                                    data_row46 = data_set46.Tables(0).Rows(g4)
                                                    d_cell_p.Items.Add(data_row46("taa02"))
                                                Next
                                            End If
                                        End If


                                        ' Priced by mnumber and the unit selected above, as in the
                                        ' exact name stage.
                                        Call Get_price(data_row1("mnumber"), TextBox2.Text, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value)

                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                        DataGridView1.Rows(uu).Cells("Column18").Value = data_row1("trem33")
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If

                                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("trem7")
                                        End If

                                        'وضع الضريبة للصنف الجديد 
                                        If Convert.ToDouble(Pvat) = "0" Then
                                            Pvat = Pvat
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column21").Value = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column21").Value = Pvat
                                        End If

                                        DataGridView1.Rows(uu).Cells("Column24").Value = vat_k
                                    ElseIf kk <> 0 Then

                                        mow_data1_row = ron

                                        DataGridView1.Enabled = False
                                        Panel3.Visible = True
                                        Panel3.BringToFront()
                                        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                        Panel3.Select()
                                        drd = 1
                                        TextBox10.Text = ty2

                                        ' Leaves without Refdata while the popup is open.
                                        Exit Sub
                                    End If
                                End If

                            End If
                        End If

                    Else
                        ' Reached for any column other than 1, 2 or 3, including 0 with an empty
                        ' Column25, 12, 19 and the fallback 4. It checks the row stored in
                        ' mow_data1_row, not the edited row. VB binds And before Or, so column
                        ' indexes above 2 test for an empty code or name, and above 3 also for an
                        ' empty Column15 together with an empty code.
                        If (a_c > 2 And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "") _
                            Or (a_c > 2 And DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = "") _
                            Or (a_c > 3 And DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = "" And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "") Then

                            ' The edited row becomes the new mow_data1_row before focus is moved
                            ' back into the grid.
                            mow_data1_row = ron

                            DataGridView1.Select()
                            DataGridView1.Focus()
                            ' Focus goes to row 0 in Column1 when that column is visible,
                            ' otherwise in Column2, so the current cell is always one the user can
                            ' see.
                            If Column1.Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                            End If
                            ' Leaves without calling Refdata.
                            Exit Sub
                        End If
                    End If
                End If
11:                 Call Refdata()

            End If
        Catch ex As Exception
            ' Any error not handled inside a branch is shown with the same caption as the column
            ' 19 branch, and Refdata is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5259")
        End Try
    End Sub
End Class
