' Fills in and recalculates one row of DataGridView1 each time a cell edit ends, and the index of
' the edited column decides which step runs. Editing the code or name columns runs a chain of
' parameterised treetable1 queries, with libraa14 and LIKE searches as fallbacks, that loads the
' item's unit lists, names, price, VAT, discount and Column17 date into the row. Editing other
' columns rederives Column3, Column5, Column7, Column9, Column10 and Column24 from one another
' through the factor held in unit_2. Steps pass results to each other through shared fields such
' as unit_2, d_price, con_sfr, mmma, kk1 and basee, and in the lookup steps Get_price is called
' before d_price is read. When a code or name search does not settle on one row, the Panel3 picker
' opens, the row index is kept in mow_data1_row and the handler returns at once; otherwise it ends
' with Refdata and then qr01 or qr02.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO.Ports
Partial Public Class Form176
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs after the user leaves an edited cell of DataGridView1. Every branch works on the
    ''' current row (uu, mirrored in ron) and the current cell's column rather than on e.RowIndex or
    ''' e.ColumnIndex, so the result depends on where the current cell is when the event fires.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' The outer Try catches anything the inner steps let through, such as failed database
        ' calls or cell text that cannot be converted, and reports it in the message box at the
        ' end; an Exit Sub inside it returns before qr01 or qr02 run.
        Try

            ' basee works as a busy flag: the recalculation steps set it to 1 while they write
            ' cells and each Finally puts it back to 0, so a call of this handler that arrives
            ' while it is 1 skips all row work and only reaches the qr01 or qr02 call at the end.
            If basee = Val("0") Then
                ' kk1 and the other kk counters receive the row count minus one after each query,
                ' so 0 means exactly one match, -1 means none and a positive value means several;
                ' most branches below act only on the value 0.
                Dim greencolumn, kk1 As Integer
                Try
                    ' Without a current cell the exception path uses 4, a column number that none
                    ' of the column-specific steps handles, so only the final check for columns
                    ' above 2 can still act in that case.
                    greencolumn = DataGridView1.CurrentCell.ColumnIndex
                Catch ex As Exception
                    greencolumn = 4
                End Try
                Try
                    ' ron and uu both come from the current row; ron is filled from the index's
                    ' text and both fall back to row 0 when there is no current row. The steps
                    ' below use them interchangeably for the same row.
                    ron = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    ron = Val("0")
                End Try
                Try
                    uu = DataGridView1.CurrentRow.Index
                Catch ex As Exception
                    uu = Val("0")
                End Try
                ' A row with nothing in Column1, Column2 and Column15 is left untouched and the
                ' handler returns before qr01 or qr02. In this late-bound string comparison a cell
                ' holding Nothing counts as equal to "", so a freshly added row also returns here.
                If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then
                    Exit Sub
                Else
                    ' Empty or zero cells are normalised before any step runs. Column3 and Column5
                    ' become "1", so the divisions by Column3 below never meet zero, while
                    ' Column7, Column8, Column9, Column10, Column14, Column24 and Column29 become
                    ' the text "0", which is exactly what later tests such as Column7.Value = "0"
                    ' look for before they fill a cell.
                    If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column3").Value = "1"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column14").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column14").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column5").Value = "1"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column7").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column7").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column29").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column8").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column8").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column9").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column9").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column10").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column10").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column5").Value = "1"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column24").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                    End If
                    Dim cell As DataGridViewComboBoxCell
                    ' An empty Column11 combo cell takes the current ComboBox2 text, and Column18
                    ' likewise takes ComboBox13 just below, so an edited row whose cells are blank
                    ' picks up the choices made in those boxes.
                    cell = CType(DataGridView1.Rows(uu).Cells("Column11"), DataGridViewComboBoxCell)
                    If cell.Value = "" Then
                        cell.Dispose()
                        cell.Value = ComboBox2.Text
                    End If
                    Dim cell374 As DataGridViewComboBoxCell
                    cell374 = CType(DataGridView1.Rows(uu).Cells("Column18"), DataGridViewComboBoxCell)
                    If cell374.Value = "" Then
                        cell374.Dispose()
                        cell374.Value = ComboBox13.Text
                    End If
                    Dim p1, p2 As String
                    p1 = ""
                    p2 = ""
                    Try
                        ' p1 is the code text from Column1. When the cell holds Nothing, ToString
                        ' throws and the Catch leaves p1 as the empty string, which the column 0
                        ' step treats as nothing to look up.
                        p1 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                    Catch ex As Exception
                        If p1 = Nothing Then
                            p1 = ""
                        End If
                    End Try

                    Dim ff374 As String
                    Try
                        ff374 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                    Catch ex As Exception
                        If ff374 = Nothing Then
                            ff374 = ""
                        End If
                    End Try
                    Try
                        ' close_lan picks the name column that feeds p2: Column2 for 1 and 3,
                        ' Column15 for 2. Any other value leaves p2 empty, so the name lookup for
                        ' columns 1 and 2 then does nothing. The same setting later chooses
                        ' whether the exact name query matches mname or trem1.
                        If close_lan = 1 Then
                            p2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                        ElseIf close_lan = 2 Then
                            p2 = DataGridView1.Rows(uu).Cells("Column15").Value.ToString
                        ElseIf close_lan = 3 Then
                            p2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                        End If
                    Catch ex As Exception
                        If p2 = Nothing Then
                            p2 = ""
                        End If
                    End Try
                    Try
                        ' Editing column 20 rebuilds Column9 and Column7 from Column10, but only
                        ' when Column10 is positive; basee is raised to 1 while these cells are
                        ' written and lowered again in the Finally.
                        If greencolumn = 20 Then
                            If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then
                                basee = Val("1")
                                Dim unit_1 As Decimal

                                ' Column9 is Column10 divided by Column3, for example 150 / 3 =
                                ' 50. The defaults above set Column3 to 1 when it was empty or
                                ' zero, so this division does not meet a zero divisor in that
                                ' case.
                                unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)


                                ' Formatting with countn and assigning the text back to the
                                ' Decimal rounds unit_1 to the precision that format shows, so
                                ' Column9 and the Column7 derived from it carry the same rounding.
                                unit_1 = unit_1.ToString(countn)

                                DataGridView1.Rows(ron).Cells("Column9").Value = unit_1

                                ' With a positive Column8 the radio buttons choose how it is
                                ' applied to unit_1: RadioButton1 adds it as an amount (80 + 20 =
                                ' 100), RadioButton3 treats it as a percentage of the result (80 ×
                                ' 100 / (100 − 20) = 100) and RadioButton4 uses it as a multiplier
                                ' (80 × 1.25 = 100). Without a positive Column8, Column7 simply
                                ' takes unit_1.
                                If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then

                                    Dim p_1 As Decimal
                                    ' If none of the three buttons is checked, p_1 keeps its
                                    ' initial value of 0 and Column7 is written as 0.
                                    If RadioButton1.Checked = True Then
                                        p_1 = unit_1 + DataGridView1.Rows(ron).Cells("Column8").Value
                                    ElseIf RadioButton3.Checked = True Then
                                        ' A Column8 of exactly 100 makes this divisor zero; the
                                        ' exception raised when the result is stored in the
                                        ' Decimal is swallowed by the empty Catch below, and the
                                        ' Finally still lowers basee, leaving Column9 written and
                                        ' Column7 unchanged.
                                        p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                    ElseIf RadioButton4.Checked = True Then
                                        p_1 = unit_1 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                    End If
                                    p_1 = p_1.ToString(countn)

                                    ' Column7 receives the rounded marked-up figure, e.g. 100 from
                                    ' the examples above, formatted with countn.
                                    DataGridView1.Rows(ron).Cells("Column7").Value = p_1
                                Else

                                    DataGridView1.Rows(ron).Cells("Column7").Value = unit_1

                                End If
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        ' Finally runs whether or not the calculation threw, so basee is returned
                        ' to 0 each time and later edits are not blocked by a failed step.
                        basee = Val("0")
                    End Try
                    Try
                        ' Editing column 22 works the other way round: when Column5 is positive
                        ' and the factor stored in Column28 is positive, Column3 is rederived from
                        ' Column5, and Column10, Column9 and Column7 then follow from it.
                        If greencolumn = 22 Then

                            If Val(DataGridView1.Rows(ron).Cells("Column5").Value) > 0 Then
                                basee = Val(1)
                                Dim unit_1 As Decimal


                                ' unit_2 is read from Column28, which several lookup steps fill
                                ' from the item's trem27; a Column28 that is blank or zero gives 0
                                ' and this step then changes nothing.
                                unit_2 = Val(DataGridView1.Rows(ron).Cells("Column28").Value)
                                If unit_2 > 0 Then

                                    ' bas565 decides the direction of the factor. With bas565
                                    ' empty, Column3 = Column5 / unit_2: Column5 24 and unit_2 12
                                    ' give Column3 2; with Column7 at 5, Column10 becomes 10 and
                                    ' Column9 becomes 10 / 2 = 5.
                                    If bas565 = "" Then

                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value / unit_2, countn)
                                        DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                        ' Because Column10 was just set to Column3 × Column7, this
                                        ' quotient gives back Column7 apart from countn rounding,
                                        ' so Column9 ends up holding the current Column7, and
                                        ' Column7 is then rebuilt from it with Column8 applied by
                                        ' the chosen radio button.
                                        unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)

                                        unit_1 = unit_1.ToString(countn)

                                        DataGridView1.Rows(ron).Cells("Column9").Value = unit_1

                                        If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then

                                            Dim p_1 As Decimal
                                            If RadioButton1.Checked = True Then
                                                p_1 = unit_1 + DataGridView1.Rows(ron).Cells("Column8").Value
                                            ElseIf RadioButton3.Checked = True Then
                                                p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                            ElseIf RadioButton4.Checked = True Then
                                                p_1 = unit_1 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                            End If
                                            p_1 = p_1.ToString(countn)

                                            DataGridView1.Rows(ron).Cells("Column7").Value = p_1
                                        Else

                                            DataGridView1.Rows(ron).Cells("Column7").Value = unit_1

                                        End If
                                    ElseIf bas565 = "1" Then
                                        ' With bas565 = "1" the factor multiplies instead: Column5
                                        ' 2 and unit_2 12 give Column3 24. Any bas565 value other
                                        ' than "" or "1" leaves the row unchanged in this step.
                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value * unit_2, countn)
                                        DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                        unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)

                                        unit_1 = unit_1.ToString(countn)

                                        DataGridView1.Rows(ron).Cells("Column9").Value = unit_1

                                        If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then

                                            Dim p_1 As Decimal
                                            If RadioButton1.Checked = True Then
                                                p_1 = unit_1 + DataGridView1.Rows(ron).Cells("Column8").Value
                                            ElseIf RadioButton3.Checked = True Then
                                                p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                            ElseIf RadioButton4.Checked = True Then
                                                p_1 = unit_1 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                            End If
                                            p_1 = p_1.ToString(countn)

                                            DataGridView1.Rows(ron).Cells("Column7").Value = p_1
                                        Else

                                            DataGridView1.Rows(ron).Cells("Column7").Value = unit_1

                                        End If

                                        ' Only in the bas565 = "1" case is Column24 set to Column9
                                        ' times the factor, for example 5 × 12 = 60, formatted
                                        ' with countn.
                                        DataGridView1.Rows(ron).Cells("Column24").Value = Format(DataGridView1.Rows(ron).Cells("Column9").Value * unit_2, countn)

                                    End If
                                End If


                            End If

                        End If

                    Catch ex As Exception

                    Finally
                        ' Reset in Finally for the same reason as the column 20 step, so an
                        ' exception in the division chain cannot leave basee at 1.
                        basee = Val("0")
                    End Try
                    Try
                        ' Editing column 20 also repeats the Column9 and Column7 derivation on the
                        ' row above (ron − 1) under the same markup rules, but only when that
                        ' row's Column10 is positive.
                        If greencolumn = 20 Then

                            ' On row 0 the index −1 throws; the empty Catch swallows it and the
                            ' Finally still resets basee, so editing column 20 on the first row
                            ' only recalculates that row.
                            If Val(DataGridView1.Rows(ron - 1).Cells("Column10").Value) > 0 Then

                                basee = Val("1")
                                Dim unit_1 As Decimal



                                ' The row above has not passed through the defaults at the top of
                                ' this call, so a Column3 of zero there makes the division fail
                                ' and the Catch ends the step without writing Column9 or Column7.
                                unit_1 = Val(DataGridView1.Rows(ron - 1).Cells("Column10").Value) / Val(DataGridView1.Rows(ron - 1).Cells("Column3").Value)
                                unit_1 = unit_1.ToString(countn)
                                DataGridView1.Rows(ron - 1).Cells("Column9").Value = unit_1
                                If Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value) > 0 Then

                                    Dim p_1 As Decimal
                                    If RadioButton1.Checked = True Then
                                        p_1 = unit_1 + DataGridView1.Rows(ron - 1).Cells("Column8").Value
                                    ElseIf RadioButton3.Checked = True Then
                                        p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value))
                                    ElseIf RadioButton4.Checked = True Then
                                        p_1 = unit_1 * Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value)
                                    End If
                                    p_1 = p_1.ToString(countn)

                                    DataGridView1.Rows(ron - 1).Cells("Column7").Value = p_1
                                Else

                                    DataGridView1.Rows(ron - 1).Cells("Column7").Value = unit_1

                                End If

                            End If


                        End If
                    Catch ex As Exception

                    Finally
                        basee = Val("0")
                    End Try
                    ' Editing column 8 or 9 reloads the item whose code is in Column1 and rebuilds
                    ' Column5, Column3, Column10, Column24 and Column28 from the item's factor; a
                    ' blank code, after trimming, skips the step.
                    If greencolumn = 8 Or greencolumn = 9 Then
                        rd1 = (DataGridView1.Rows(uu).Cells("Column1").Value.ToString.Trim)
                        If rd1 <> "" Then

                            ' In SQL AND binds tighter than OR, so this WHERE clause means mnumber
                            ' = @p with mchek equal to 1, 4, 5 or 6; the same pattern is used by
                            ' every treetable1 query in this handler, with only the matched column
                            ' changing.
                            strSQL37 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter37 = New SqlDataAdapter(strSQL37, Global.Drarador.Module1.CSUD)
                            data_adapter37.SelectCommand.Parameters.AddWithValue("@p", rd1)
                            data_set37 = New System.Data.DataSet
                            data_adapter37.Fill(data_set37)
                            ' Only a single exact match (row count 1, so kk37 = 0) is used; no
                            ' match or several matches leave the row as it is and fall through to
                            ' the later column checks.
                            kk37 = data_set37.Tables(0).Rows.Count - 1
                            If kk37 = Val("0") Then
                                data_row37 = data_set37.Tables(0).Rows(kk37)
                                ' Get_price is given the item number and the TextBox2 and
                                ' ComboBox6 text; this call comes before the Column24 step below,
                                ' which reads d_price.
                                Get_price(data_row37.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                unit_2 = Val(data_row37.Item("trem27"))
                                ' A factor of zero or less only raises an information box; the
                                ' code carries on, and the divisions by unit_2 that follow are
                                ' guarded only where unit_2 is compared with Nothing (zero).
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                ' trem32 sets the decimals of the count columns: a value of 0 to 4
                                ' maps to the standard numeric formats "n0" to "n4" and anything 5
                                ' or above to "n5", so trem32 = 2 makes Format(25.456, "n2") give
                                ' "25.46". A value matching no branch, such as a negative one,
                                ' leaves con_sfr holding the plain number text.
                                con_sfr = Val(data_row37.Item("trem32"))
                                If con_sfr = "0" Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = "1" Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = "2" Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = "3" Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If


                                ' bas565 fixes how Column3 and Column5 relate: with it empty
                                ' Column5 = unit_2 × Column3, with "1" Column5 = Column3 / unit_2.
                                ' bas566 = "1" additionally rounds Column5 up to a whole number
                                ' and pushes the change back into Column3.
                                If bas565 = "" Then

                                    ' Example with bas565 and bas566 both empty: unit_2 12 and
                                    ' Column3 3 give mmma 36, written to Column5 as "36" under
                                    ' "n0".
                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                    End If
                                    ' Column3 is then taken back from Column5 whenever the factor
                                    ' is positive, so under bas566 = "1" it ends up following the
                                    ' rounded-up Column5: 26 / 12 shown with countn, replacing the
                                    ' 2.1 written just above.
                                    If unit_2 > 0 Then
                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value / unit_2, countn)
                                    End If

                                    ' Column10 is the product of Column3 and Column7, so it
                                    ' follows whichever Column3 the lines above settled on;
                                    ' Column3 3 and Column7 5 give 15.
                                    DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                    ' Column6 and Column20 are copied from the item's trem8 and
                                    ' trem26 so they match the item just reloaded.
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")

                                    ' Column24 is d_price divided by the factor, for example 120 /
                                    ' 12 = 10, shown with countn. A d_price equal to Nothing (zero
                                    ' for a number) writes 0, and a zero factor skips the division
                                    ' and uses d_price itself.
                                    If d_price <> Nothing Then
                                        If unit_2 <> Nothing Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                    End If

                                    ' The raw trem27 factor is kept in Column28; the column 22
                                    ' step reads it back from there, so edits to column 22 only
                                    ' act on rows that a lookup writing Column28 has already
                                    ' processed.
                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row37.Item("trem27")
                                ElseIf bas565 = "1" Then
                                    ' With bas565 = "1" the factor divides: Column3 36 and unit_2
                                    ' 12 give Column5 3, and with bas566 = "1" a result such as
                                    ' 2.5 becomes 3 in Column5 while Column3 becomes 2.5 × 12 =
                                    ' 30.
                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                    End If


                                    ' Column3 is rebuilt as Column5 × unit_2 only while Column5 is
                                    ' visible; with Column5 hidden, Column3 keeps the value
                                    ' entered or set just above.
                                    If Column5.Visible = True Then

                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value * unit_2, countn)

                                    End If

                                    DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")
                                    If d_price <> Nothing Then
                                        If unit_2 <> Nothing Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row37.Item("trem27")
                                End If
                            End If
                        End If
                    End If
                    ' Editing column 12 reloads the item by Column1 like the column 8/9 step, but
                    ' it always sets Column5 = unit_2 × Column3 without the bas565 or bas566
                    ' choices, does not call Get_price and writes no Column28 or Column10.
                    If greencolumn = 12 Then
                        rd1 = (DataGridView1.Rows(uu).Cells("Column1").Value.ToString.Trim)
                        If rd1 <> "" Then

                            strSQL37 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter37 = New SqlDataAdapter(strSQL37, Global.Drarador.Module1.CSUD)
                            data_adapter37.SelectCommand.Parameters.AddWithValue("@p", rd1)
                            data_set37 = New System.Data.DataSet
                            data_adapter37.Fill(data_set37)
                            kk37 = data_set37.Tables(0).Rows.Count - 1
                            If kk37 = Val("0") Then
                                data_row37 = data_set37.Tables(0).Rows(kk37)

                                ' The factor warning and the trem32 decimals are handled exactly
                                ' as in the column 8/9 step, so a zero factor here gives Column5 =
                                ' 0.
                                unit_2 = Val(data_row37.Item("trem27"))
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                con_sfr = Val(data_row37.Item("trem32"))
                                If con_sfr = "0" Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = "1" Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = "2" Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = "3" Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If

                                Dim m1 As Decimal


                                ' Example: unit_2 6 and Column3 4 give m1 24, written with the
                                ' item's decimals, e.g. "24.00" under "n2".
                                m1 = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                DataGridView1.Rows(uu).Cells("Column5").Value = Format(m1, con_sfr)


                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")
                                ' Here Column24 comes from Column7 divided by the factor (Column7
                                ' 60 with unit_2 6 gives 10); d_price is only tested for zero, and
                                ' since this step makes no Get_price call it holds whatever the
                                ' previous lookup left.
                                If d_price <> Nothing Then
                                    If unit_2 <> Nothing Then
                                        pr_un1 = DataGridView1.Rows(uu).Cells("Column7").Value / unit_2
                                    Else
                                        pr_un1 = DataGridView1.Rows(uu).Cells("Column7").Value
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                Else
                                    DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                End If


                            End If
                        End If
                    End If
                    Try
                        ' Editing column 10 or 11 hands the row to Get_price_un with the name from
                        ' Column2, TextBox2 without surrounding spaces, ComboBox6, the unit text
                        ' from Column4, the code from Column1, the Column4 value again and the row
                        ' index; basee stays 1 until the Finally.
                        If greencolumn = 10 Or greencolumn = 11 Then

                            basee = Val("1")
                            Dim b1, b2, c As String
                            c = DataGridView1.Rows(ron).Cells("Column1").Value
                            b1 = DataGridView1.Rows(ron).Cells("Column2").Value
                            b2 = DataGridView1.Rows(ron).Cells("Column4").Value
                            Get_price_un(b1, TextBox2.Text.Trim, ComboBox6.Text, b2, c, DataGridView1.Rows(ron).Cells("Column4").Value, ron)
                            ' Column1 is overwritten with br11 right after the call. When l_u_nm1
                            ' differs from the unit text read before the call and Column7 is zero,
                            ' Column7 gets d_price formatted with countn; a non-zero Column7 is
                            ' kept.
                            DataGridView1.Rows(ron).Cells("Column1").Value = br11
                            If l_u_nm1 <> b2 Then
                                If Val(DataGridView1.Rows(ron).Cells("Column7").Value) = 0 Then

                                    DataGridView1.Rows(ron).Cells("Column7").Value = d_price.ToString(countn)
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        basee = Val("0")
                    End Try


                    ' Editing column 0 resolves the text in Column1 through a chain of searches,
                    ' each tried only when the previous one did not return exactly one row: exact
                    ' mnumber, exact trem10, exact trem11, libraa14 from taa03 to taa02, then
                    ' substring searches on mnumber, trem10 and trem11. A blank p1 does nothing.
                    If greencolumn = 0 Then
                        If p1 = "" Then
                        Else
                            ' Column4 and Column19 are combo cells with parallel lists: Column4
                            ' gets unite1 to unite3 and Column19 gets trem25, trem28 and trem29,
                            ' and every branch selects the same position in both.
                            Dim cell5, cell6 As DataGridViewComboBoxCell
                            cell5 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                            cell6 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                            strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                            data_set1 = New System.Data.DataSet
                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            Try
                                ' wd3 keeps the unit the row showed before the lookup, so the same
                                ' unit position can be reselected after the lists are rebuilt; a
                                ' cell that cannot be read gives "".
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch ex As Exception
                                wd3 = ""
                            End Try


                            ' The lists are emptied before the result is checked, so a lookup that
                            ' does not find exactly one row leaves both combo cells with no items
                            ' until a later branch refills them.
                            cell5.Items.Clear()
                            cell6.Items.Clear()
                            If kk1 = Val("0") Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                ' The first entry of each list is always added; the second and
                                ' third only when unite2/trem28 and unite3/trem29 are not empty,
                                ' so an item with a single unit gets one-item lists.
                                cell5.Items.Add(data_row1.Item("unite1"))
                                If data_row1.Item("unite2") <> "" Then
                                    cell5.Items.Add(data_row1.Item("unite2"))
                                End If
                                If data_row1.Item("unite3") <> "" Then
                                    cell5.Items.Add(data_row1.Item("unite3"))
                                End If
                                cell6.Items.Add(data_row1.Item("trem25"))
                                If data_row1.Item("trem28") <> "" Then
                                    cell6.Items.Add(data_row1.Item("trem28"))
                                End If
                                If data_row1.Item("trem29") <> "" Then
                                    cell6.Items.Add(data_row1.Item("trem29"))
                                End If


                                cell5.Dispose()
                                cell6.Dispose()

                                ' The previous unit is matched against either list. A match on the
                                ' first entries keeps position 1; a match on the non-empty second
                                ' entries keeps position 2 only when trem10 is empty and otherwise
                                ' falls back to position 1; the third position works the same way
                                ' with trem11. A previous unit matching none of them selects
                                ' position 1.
                                If wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                    cell5.Value = data_row1.Item("unite1")
                                    cell6.Value = data_row1.Item("trem25")
                                ElseIf wd3 = data_row1.Item("unite2") And data_row1.Item("unite2") <> "" Or wd3 = data_row1.Item("trem28") And data_row1.Item("trem28") <> "" Then
                                    If data_row1.Item("trem10") = "" Then
                                        cell5.Value = data_row1.Item("unite2")
                                        cell6.Value = data_row1.Item("trem28")
                                    Else
                                        cell5.Value = data_row1.Item("unite1")
                                        cell6.Value = data_row1.Item("trem25")
                                    End If

                                ElseIf wd3 = data_row1.Item("unite3") And data_row1.Item("unite3") <> "" Or wd3 = data_row1.Item("trem29") And data_row1.Item("trem29") <> "" Then
                                    If data_row1.Item("trem11") = "" Then

                                        cell5.Value = data_row1.Item("unite3")
                                        cell6.Value = data_row1.Item("trem29")
                                    Else


                                        cell5.Value = data_row1.Item("unite1")
                                        cell6.Value = data_row1.Item("trem25")
                                    End If

                                Else
                                    cell5.Value = data_row1.Item("unite1")
                                    cell6.Value = data_row1.Item("trem25")
                                End If

                                ' Column2 takes mname, Column15 takes trem1 and Column25 takes
                                ' trem33, so both name columns are refreshed whichever one
                                ' close_lan uses for searching.
                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                ' When Custom10 equals the fixed text shown, an empty Column12 is
                                ' also filled with the item name; a Column12 that already holds
                                ' text is kept.
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                    End If
                                End If

                                ' Get_price runs with the item number and the TextBox2 and
                                ' ComboBox6 text before the price block below reads d_price.
                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                ' With both bas653 and bas191 = "1" d_price is split into a net
                                ' value for Column7 and the full value for Column44; otherwise
                                ' Column7 receives d_price unchanged. In each case Column7 is
                                ' written only while it still holds the text "0", so a price typed
                                ' earlier survives the lookup.
                                If bas653 = "1" Then
                                    If bas191 = "1" Then
                                        If Pvat = "0" Then
                                            v1per1 = 1
                                        ElseIf Pvat.Length = 1 Then
                                            v1per1 = "1.0" & Pvat
                                        ElseIf Pvat.Length = 2 Then
                                            v1per1 = "1." & Pvat
                                        Else
                                            v1per1 = 1 + Val(Pvat) / 100
                                        End If


                                        ' Dividing by the multiplier takes the VAT share out:
                                        ' d_price 115 with Pvat "15" gives 100, rounded with
                                        ' countn, which goes to Column7 while 115 goes to Column44
                                        ' if that cell is empty or "0".
                                        d_price_i = d_price / v1per1
                                        d_price_i = Format(d_price_i, countn)
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                        End If

                                    Else
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If
                                    End If

                                Else
                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If
                                End If


                                ' vat_k is written to Column55 every time, while Column29 takes
                                ' Pvat only when its value is zero, so a rate already set in the
                                ' row survives.
                                DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                End If
                                ' The item's discount value fills Column8 only while Column8 is
                                ' still the text "0", which the defaults at the top provide for a
                                ' blank cell.
                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                End If
                                ' With bas20 = "1" Chek_date_ex runs for the typed code, and
                                ' Column17 is replaced by now_date_exp only when its date equals
                                ' today's, both compared as yyyy/MM/dd text; otherwise Column17 is
                                ' set to the current date and time.
                                If bas20 = "1" Then
                                    Chek_date_ex(p1)
                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                    End If
                                Else
                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now
                                End If
                                ' The factor and decimal count are read from the item's trem27 and
                                ' trem32 after pricing, and drive the Column5/Column3 rules that
                                ' follow.
                                unit_2 = Val(data_row1.Item("trem27"))
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                con_sfr = Val(data_row1.Item("trem32"))
                                If con_sfr = "0" Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = "1" Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = "2" Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = "3" Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If


                                ' Same bas565/bas566 rules as in the column 8/9 step; this branch
                                ' writes neither Column10 nor Column28, so a column 22 edit sees
                                ' the factor only once another step has stored it.
                                If bas565 = "" Then

                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                    End If
                                ElseIf bas565 = "1" Then
                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                    End If
                                End If
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")

                                ' Column24 again gets the price per factor unit, e.g. d_price 48
                                ' and unit_2 4 give 12.
                                If d_price <> Nothing Then
                                    If unit_2 <> Nothing Then
                                        pr_un1 = d_price / unit_2
                                    Else
                                        pr_un1 = d_price
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                Else
                                    DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                End If

                            Else
                                Dim cell117, cell417 As DataGridViewComboBoxCell
                                cell117 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                cell417 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                ' No single exact code match: the same text is tried as an exact
                                ' trem10 value under the same mchek filter.
                                strSQL1 = "select * from treetable1 where mchek = '1' and trem10 = @p or mchek = 4 and trem10 = @p or mchek = 5 and trem10 = @p or mchek = 6 and trem10 = @p"
                                data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                data_set1 = New System.Data.DataSet
                                data_adapter1.Fill(data_set1)
                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                cell117.Items.Clear()
                                cell417.Items.Clear()
                                ' A single trem10 match fills the row as a code match does, but
                                ' Column1 keeps the typed text, the lists are set to their second
                                ' entries (unite2 and trem28) whatever the previous unit was, and
                                ' no Column17 date step runs.
                                If kk1 = Val("0") Then
                                    data_row1 = data_set1.Tables(0).Rows(kk1)


                                    cell117.Dispose()
                                    cell417.Dispose()

                                    cell117.Items.Add(data_row1.Item("unite1"))


                                    If data_row1.Item("unite2") <> "" Then
                                        cell117.Items.Add(data_row1.Item("unite2"))
                                    End If
                                    If data_row1.Item("unite3") <> "" Then
                                        cell117.Items.Add(data_row1.Item("unite3"))
                                    End If

                                    cell417.Items.Add(data_row1.Item("trem25"))

                                    If data_row1.Item("trem28") <> "" Then
                                        cell417.Items.Add(data_row1.Item("trem28"))
                                    End If
                                    If data_row1.Item("trem29") <> "" Then
                                        cell417.Items.Add(data_row1.Item("trem29"))
                                    End If


                                    cell117.Value = data_row1.Item("unite2")
                                    cell417.Value = data_row1.Item("trem28")


                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                    If Custom10 = "حربه" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                        End If
                                    End If
                                    ' The price lookup always uses the item's mnumber, even though
                                    ' the row was found through trem10.
                                    Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                    If bas653 = "1" Then
                                        If bas191 = "1" Then
                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            ElseIf Pvat.Length = 1 Then
                                                v1per1 = "1.0" & Pvat
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = "1." & Pvat
                                            Else
                                                v1per1 = 1 + Val(Pvat) / 100
                                            End If


                                            d_price_i = d_price / v1per1
                                            d_price_i = Format(d_price_i, countn)
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                            End If
                                            If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                            End If

                                        Else
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                        End If

                                    Else
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If
                                    End If


                                    DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                    If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                    End If
                                    If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                    End If

                                    unit_2 = Val(data_row1.Item("trem27"))
                                    If unit_2 <= 0 Then
                                        MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    End If

                                    con_sfr = Val(data_row1.Item("trem32"))
                                    If con_sfr = "0" Then
                                        con_sfr = "n0"
                                    ElseIf con_sfr = "1" Then
                                        con_sfr = "n1"
                                    ElseIf con_sfr = "2" Then
                                        con_sfr = "n2"
                                    ElseIf con_sfr = "3" Then
                                        con_sfr = "n3"
                                    ElseIf con_sfr = 4 Then
                                        con_sfr = "n4"
                                    ElseIf con_sfr >= 5 Then
                                        con_sfr = "n5"
                                    End If

                                    ' Column5 is unit_2 × Column3 with the item's decimals and no
                                    ' bas565 or bas566 choice; unit_2 12 and Column3 2 give 24,
                                    ' and a zero factor after the warning gives 0.
                                    DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                    If d_price <> Nothing Then
                                        If unit_2 <> Nothing Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                    End If

                                Else

                                    Dim cell118, cell418 As DataGridViewComboBoxCell
                                    cell118 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                    cell418 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                    ' When trem10 also fails, the text is tried as an exact trem11
                                    ' value; a single hit selects the third entries (unite3 and
                                    ' trem29) and otherwise mirrors the trem10 branch, again
                                    ' without the date step.
                                    strSQL1 = "select * from treetable1 where mchek = '1' and trem11 = @p or mchek = 4 and trem11 = @p or mchek = 5 and trem11 = @p or mchek = 6 and trem11 = @p"
                                    data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                    data_set1 = New System.Data.DataSet
                                    data_adapter1.Fill(data_set1)
                                    kk1 = data_set1.Tables(0).Rows.Count - 1
                                    cell118.Items.Clear()
                                    cell418.Items.Clear()
                                    If kk1 = Val("0") Then
                                        data_row1 = data_set1.Tables(0).Rows(kk1)

                                        cell118.Dispose()
                                        cell418.Dispose()

                                        cell118.Items.Add(data_row1.Item("unite1"))
                                        If data_row1.Item("unite2") <> "" Then
                                            cell118.Items.Add(data_row1.Item("unite2"))
                                        End If
                                        If data_row1.Item("unite3") <> "" Then
                                            cell118.Items.Add(data_row1.Item("unite3"))
                                        End If
                                        cell418.Items.Add(data_row1.Item("trem25"))
                                        If data_row1.Item("trem28") <> "" Then
                                            cell418.Items.Add(data_row1.Item("trem28"))
                                        End If
                                        If data_row1.Item("trem29") <> "" Then
                                            cell418.Items.Add(data_row1.Item("trem29"))
                                        End If

                                        ' Position 3 is forced here; for an item whose unite3 is
                                        ' empty, Column4 is set to that empty value.
                                        cell118.Value = data_row1.Item("unite3")
                                        cell418.Value = data_row1.Item("trem29")


                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                        If Custom10 = "حربه" Then
                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                            End If
                                        End If
                                        Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                        If bas653 = "1" Then
                                            If bas191 = "1" Then
                                                If Pvat = "0" Then
                                                    v1per1 = 1
                                                ElseIf Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If


                                                d_price_i = d_price / v1per1
                                                d_price_i = Format(d_price_i, countn)
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                End If

                                            Else
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If
                                            End If

                                        Else
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                        End If

                                        DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                        If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                        End If

                                        unit_2 = Val(data_row1.Item("trem27"))
                                        If unit_2 <= 0 Then
                                            MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                        End If

                                        con_sfr = Val(data_row1.Item("trem32"))
                                        If con_sfr = "0" Then
                                            con_sfr = "n0"
                                        ElseIf con_sfr = "1" Then
                                            con_sfr = "n1"
                                        ElseIf con_sfr = "2" Then
                                            con_sfr = "n2"
                                        ElseIf con_sfr = "3" Then
                                            con_sfr = "n3"
                                        ElseIf con_sfr = 4 Then
                                            con_sfr = "n4"
                                        ElseIf con_sfr >= 5 Then
                                            con_sfr = "n5"
                                        End If

                                        ' Column5 follows unit_2 × Column3 here too, e.g. unit_2
                                        ' 24 and Column3 1 give 24 under the item's format.
                                        DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)

                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                        If d_price <> Nothing Then
                                            If unit_2 <> Nothing Then
                                                pr_un1 = d_price / unit_2
                                            Else
                                                pr_un1 = d_price
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                        End If

                                    Else
                                        Dim cellm7, cellm8 As DataGridViewComboBoxCell
                                        cellm7 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                        cellm8 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                        ' Last exact attempt: libraa14 maps a taa03 value to an
                                        ' item number in taa02. When at least one row comes back,
                                        ' the last row returned is used, unt_us is set to 1 and
                                        ' treetable1 is queried for that number.
                                        strSQL45 = "select * from libraa14 where taa03 = @p"
                                        data_adapter45 = New SqlDataAdapter(strSQL45, Global.Drarador.Module1.CSUD)
                                        data_adapter45.SelectCommand.Parameters.AddWithValue("@p", p1)
                                        data_set45 = New System.Data.DataSet
                                        data_adapter45.Fill(data_set45)
                                        kk45 = data_set45.Tables(0).Rows.Count - 1
                                        If kk45 >= 0 Then
                                            unt_us = Val("1")
                                            data_row45 = data_set45.Tables(0).Rows(kk45)
                                            strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = '4' and mnumber = @p or mchek = '5' and mnumber = @p or mchek = '6' and mnumber = @p"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", data_row45.Item("taa02").ToString)
                                            data_set1 = New System.Data.DataSet
                                            data_adapter1.Fill(data_set1)
                                            ' kk1 now reflects the treetable1 query for the mapped
                                            ' number, and the check at the end of this branch
                                            ' relies on it to decide whether substring searching
                                            ' is still needed.
                                            kk1 = data_set1.Tables(0).Rows.Count - 1

                                            Try
                                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                            Catch ex As Exception
                                                wd3 = ""
                                            End Try

                                            ' cell5 and cell6 still refer to this row's Column4
                                            ' and Column19, assigned when the column 0 branch
                                            ' began, so they are the combo cells rebuilt here.
                                            cell5.Items.Clear()
                                            cell6.Items.Clear()
                                            If kk1 = Val("0") Then
                                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                                cell5.Items.Add(data_row1.Item("unite1"))
                                                If data_row1.Item("unite2") <> "" Then
                                                    cell5.Items.Add(data_row1.Item("unite2"))
                                                End If
                                                If data_row1.Item("unite3") <> "" Then
                                                    cell5.Items.Add(data_row1.Item("unite3"))
                                                End If
                                                cell6.Items.Add(data_row1.Item("trem25"))
                                                If data_row1.Item("trem28") <> "" Then
                                                    cell6.Items.Add(data_row1.Item("trem28"))
                                                End If
                                                If data_row1.Item("trem29") <> "" Then
                                                    cell6.Items.Add(data_row1.Item("trem29"))
                                                End If

                                                cell5.Dispose()
                                                cell6.Dispose()

                                                If wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                                    cell5.Value = data_row1.Item("unite1")
                                                    cell6.Value = data_row1.Item("trem25")
                                                ElseIf wd3 = data_row1.Item("unite2") And data_row1.Item("unite2") <> "" Or wd3 = data_row1.Item("trem28") And data_row1.Item("trem28") <> "" Then
                                                    If data_row1.Item("trem10") = "" Then
                                                        cell5.Value = data_row1.Item("unite2")
                                                        cell6.Value = data_row1.Item("trem28")
                                                    Else
                                                        cell5.Value = data_row1.Item("unite1")
                                                        cell6.Value = data_row1.Item("trem25")
                                                    End If

                                                ElseIf wd3 = data_row1.Item("unite3") And data_row1.Item("unite3") <> "" Or wd3 = data_row1.Item("trem29") And data_row1.Item("trem29") <> "" Then
                                                    If data_row1.Item("trem11") = "" Then

                                                        cell5.Value = data_row1.Item("unite3")
                                                        cell6.Value = data_row1.Item("trem29")
                                                    Else


                                                        cell5.Value = data_row1.Item("unite1")
                                                        cell6.Value = data_row1.Item("trem25")
                                                    End If

                                                Else
                                                    cell5.Value = data_row1.Item("unite1")
                                                    cell6.Value = data_row1.Item("trem25")
                                                End If
                                                ' Unlike the direct code match, this path replaces
                                                ' Column1 with the item's mnumber, so the row shows
                                                ' the item number rather than the taa03 text that
                                                ' was typed.
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                    End If
                                                End If
                                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                If bas653 = "1" Then
                                                    If bas191 = "1" Then
                                                        If Pvat = "0" Then
                                                            v1per1 = 1
                                                        ElseIf Pvat.Length = 1 Then
                                                            v1per1 = "1.0" & Pvat
                                                        ElseIf Pvat.Length = 2 Then
                                                            v1per1 = "1." & Pvat
                                                        Else
                                                            v1per1 = 1 + Val(Pvat) / 100
                                                        End If


                                                        d_price_i = d_price / v1per1
                                                        d_price_i = Format(d_price_i, countn)
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                        End If

                                                    Else
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If
                                                    End If

                                                Else
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                End If

                                                If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                End If

                                                If bas20 = "1" Then
                                                    ' Chek_date_ex receives p1, the text typed, not the
                                                    ' mnumber found through libraa14.
                                                    Chek_date_ex(p1)
                                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                                    End If
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now
                                                End If

                                                unit_2 = Val(data_row1.Item("trem27"))
                                                If unit_2 <= 0 Then
                                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                End If

                                                con_sfr = Val(data_row1.Item("trem32"))
                                                If con_sfr = "0" Then
                                                    con_sfr = "n0"
                                                ElseIf con_sfr = "1" Then
                                                    con_sfr = "n1"
                                                ElseIf con_sfr = "2" Then
                                                    con_sfr = "n2"
                                                ElseIf con_sfr = "3" Then
                                                    con_sfr = "n3"
                                                ElseIf con_sfr = 4 Then
                                                    con_sfr = "n4"
                                                ElseIf con_sfr >= 5 Then
                                                    con_sfr = "n5"
                                                End If


                                                ' The bas565/bas566 rules apply as in the direct
                                                ' code match; for bas565 = "1" with bas566 empty, 6
                                                ' / 4 = 1.5 is formatted and written to Column5
                                                ' through mmmaQ.
                                                If bas565 = "" Then

                                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                                    If bas566 = "" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                                    End If
                                                ElseIf bas565 = "1" Then
                                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                                    If bas566 = "" Then
                                                        mmmaQ = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                                    End If
                                                End If

                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")

                                                If d_price <> Nothing Then
                                                    If unit_2 <> Nothing Then
                                                        pr_un1 = d_price / unit_2
                                                    Else
                                                        pr_un1 = d_price
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                                End If
                                            End If
                                        End If

                                        ' Reached when the libraa14 route did not produce exactly
                                        ' one treetable1 row, including when libraa14 returned
                                        ' nothing and kk1 still holds the non-zero trem11 result.
                                        ' The text is now searched as a substring of mnumber.
                                        If kk1 <> Val("0") Then

                                            Dim cellx7, cellx8 As DataGridViewComboBoxCell
                                            cellx7 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                            cellx8 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                            ' '%' + @p + '%' makes a containment search, so "12"
                                            ' matches "A123" and "912". One match fills the row,
                                            ' several open the picker, and none moves on to a
                                            ' substring search of trem10.
                                            strSQL1 = "select * from treetable1 where mnumber like '%' + @p + '%' and mchek = '1' or mnumber like '%' + @p + '%' and mchek = 4 or mnumber like '%' + @p + '%' and mchek = 5 or mnumber like '%' + @p + '%' and mchek = 6"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                            data_set1 = New System.Data.DataSet
                                            data_adapter1.Fill(data_set1)
                                            kk1 = data_set1.Tables(0).Rows.Count - 1
                                            cellx7.Items.Clear()
                                            cellx8.Items.Clear()
                                            If kk1 = Val("0") Then
                                                data_row1 = data_set1.Tables(0).Rows(kk1)
                                                ' One partial match writes the full mnumber into
                                                ' Column1 and selects the first unit entries,
                                                ' whatever unit the row showed before.
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                    End If
                                                End If


                                                cellx7.Dispose()
                                                cellx8.Dispose()

                                                cellx7.Items.Add(data_row1.Item("unite1"))


                                                If data_row1.Item("unite2") <> "" Then
                                                    cellx7.Items.Add(data_row1.Item("unite2"))
                                                End If
                                                If data_row1.Item("unite3") <> "" Then
                                                    cellx7.Items.Add(data_row1.Item("unite3"))
                                                End If

                                                cellx8.Items.Add(data_row1.Item("trem25"))

                                                If data_row1.Item("trem28") <> "" Then
                                                    cellx8.Items.Add(data_row1.Item("trem28"))
                                                End If
                                                If data_row1.Item("trem29") <> "" Then
                                                    cellx8.Items.Add(data_row1.Item("trem29"))
                                                End If


                                                cellx7.Value = data_row1.Item("unite1")
                                                cellx8.Value = data_row1.Item("trem25")

                                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)


                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                                If bas653 = "1" Then
                                                    If bas191 = "1" Then
                                                        If Pvat = "0" Then
                                                            v1per1 = 1
                                                        ElseIf Pvat.Length = 1 Then
                                                            v1per1 = "1.0" & Pvat
                                                        ElseIf Pvat.Length = 2 Then
                                                            v1per1 = "1." & Pvat
                                                        Else
                                                            v1per1 = 1 + Val(Pvat) / 100
                                                        End If


                                                        d_price_i = d_price / v1per1
                                                        d_price_i = Format(d_price_i, countn)
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                        End If

                                                    Else
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If
                                                    End If

                                                Else
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                                ' The defaults at the top turn a zero Column29 into
                                                ' the text "0", so this text comparison normally
                                                ' matches the same cells as the Val test used in the
                                                ' other branches.
                                                If DataGridView1.Rows(uu).Cells("Column29").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                End If

                                                unit_2 = Val(data_row1.Item("trem27"))
                                                If unit_2 <= 0 Then
                                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                End If

                                                con_sfr = Val(data_row1.Item("trem32"))
                                                If con_sfr = "0" Then
                                                    con_sfr = "n0"
                                                ElseIf con_sfr = "1" Then
                                                    con_sfr = "n1"
                                                ElseIf con_sfr = "2" Then
                                                    con_sfr = "n2"
                                                ElseIf con_sfr = "3" Then
                                                    con_sfr = "n3"
                                                ElseIf con_sfr = 4 Then
                                                    con_sfr = "n4"
                                                ElseIf con_sfr >= 5 Then
                                                    con_sfr = "n5"
                                                End If


                                                ' Both bas565 cases here also refresh Column6,
                                                ' Column20, Column25 and Column24 and store trem27
                                                ' in Column28, so a later column 22 edit on this row
                                                ' has a factor to work with.
                                                If bas565 = "" Then

                                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                                    If bas566 = "" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                    If d_price <> Nothing Then
                                                        If unit_2 <> Nothing Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                                ElseIf bas565 = "1" Then
                                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                                    If bas566 = "" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                    If d_price <> Nothing Then
                                                        If unit_2 <> Nothing Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                                End If
                                                ' Column26 is filled from Location_i with the item
                                                ' number and the ComboBox2 text; among the lookups
                                                ' in this handler only this partial-code branch
                                                ' fills it.
                                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1.Item("mnumber"), ComboBox2.Text)

                                            ElseIf kk1 > 0 Then

                                                ' Several partial matches: the row index is saved in
                                                ' mow_data1_row, DataGridView1 is disabled and
                                                ' Panel3 is shown on top with TextBox10 holding the
                                                ' search text and focus in DataGridView2.
                                                mow_data1_row = ron
                                                DataGridView1.Enabled = False
                                                Panel3.Visible = True
                                                Panel3.BringToFront()
                                                ' Panel3 is centred on the form: a form 600 high
                                                ' with a panel 200 high gives Top = 300 − 100 = 200;
                                                ' Left is worked out the same way from the widths.
                                                Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                Panel3.Select()
                                                ' drd is set to 1 along with the picker; the Exit
                                                ' Sub that follows skips Refdata and qr01/qr02, and
                                                ' DataGridView1 stays disabled after this handler
                                                ' returns.
                                                drd = 1
                                                TextBox10.Text = p1
                                                DataGridView2.Select()
                                                DataGridView2.Focus()
                                                Exit Sub
                                            ElseIf kk1 < 0 Then
                                                Dim cellt10u, cellt10n As DataGridViewComboBoxCell
                                                cellt10u = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                cellt10n = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                                strSQL1 = "select * from treetable1 where trem10 like '%' + @p + '%' and mchek = '1' or trem10 like '%' + @p + '%' and mchek = 4 or trem10 like '%' + @p + '%' and mchek = 5 or trem10 like '%' + @p + '%' and mchek = 6"
                                                data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                                data_set1 = New System.Data.DataSet
                                                data_adapter1.Fill(data_set1)
                                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                                cellt10u.Items.Clear()
                                                cellt10n.Items.Clear()
                                                If kk1 = Val("0") Then
                                                    data_row1 = data_set1.Tables(0).Rows(kk1)
                                                    ' A single trem10 hit writes the full trem10 value
                                                    ' into Column1 and selects the second unit entries,
                                                    ' as the exact trem10 branch does.
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem10")
                                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                    If Custom10 = "حربه" Then
                                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                        End If
                                                    End If
                                                    cellt10u.Dispose()
                                                    cellt10n.Dispose()

                                                    cellt10u.Items.Add(data_row1.Item("unite1"))


                                                    If data_row1.Item("unite2") <> "" Then
                                                        cellt10u.Items.Add(data_row1.Item("unite2"))
                                                    End If
                                                    If data_row1.Item("unite3") <> "" Then
                                                        cellt10u.Items.Add(data_row1.Item("unite3"))
                                                    End If

                                                    cellt10n.Items.Add(data_row1.Item("trem25"))

                                                    If data_row1.Item("trem28") <> "" Then
                                                        cellt10n.Items.Add(data_row1.Item("trem28"))
                                                    End If
                                                    If data_row1.Item("trem29") <> "" Then
                                                        cellt10n.Items.Add(data_row1.Item("trem29"))
                                                    End If


                                                    cellt10u.Value = data_row1.Item("unite2")
                                                    cellt10n.Value = data_row1.Item("trem28")

                                                    Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)

                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                                    If bas653 = "1" Then
                                                        If bas191 = "1" Then
                                                            If Pvat = "0" Then
                                                                v1per1 = 1
                                                            ElseIf Pvat.Length = 1 Then
                                                                v1per1 = "1.0" & Pvat
                                                            ElseIf Pvat.Length = 2 Then
                                                                v1per1 = "1." & Pvat
                                                            Else
                                                                v1per1 = 1 + Val(Pvat) / 100
                                                            End If


                                                            d_price_i = d_price / v1per1
                                                            d_price_i = Format(d_price_i, countn)
                                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                            End If
                                                            If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                            End If

                                                        Else
                                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                            End If
                                                        End If

                                                    Else
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                                    If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                                        DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                    End If
                                                    If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                    End If

                                                    unit_2 = Val(data_row1.Item("trem27"))
                                                    If unit_2 <= 0 Then
                                                        MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                    End If

                                                    con_sfr = Val(data_row1.Item("trem32"))
                                                    If con_sfr = "0" Then
                                                        con_sfr = "n0"
                                                    ElseIf con_sfr = "1" Then
                                                        con_sfr = "n1"
                                                    ElseIf con_sfr = "2" Then
                                                        con_sfr = "n2"
                                                    ElseIf con_sfr = "3" Then
                                                        con_sfr = "n3"
                                                    ElseIf con_sfr = 4 Then
                                                        con_sfr = "n4"
                                                    ElseIf con_sfr >= 5 Then
                                                        con_sfr = "n5"
                                                    End If

                                                    ' Column5 follows unit_2 × Column3 with no
                                                    ' bas565/bas566 handling in this branch, and no
                                                    ' Column28 is written.
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                    If d_price <> Nothing Then
                                                        If unit_2 <> Nothing Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                                    End If

                                                ElseIf kk1 > 0 Then

                                                    ' Several trem10 matches open the same picker as the
                                                    ' mnumber search, keyed to the edited row through
                                                    ' mow_data1_row.
                                                    mow_data1_row = ron
                                                    DataGridView1.Enabled = False
                                                    Panel3.Visible = True
                                                    Panel3.BringToFront()
                                                    Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                    Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                    Panel3.Select()
                                                    drd = 1
                                                    TextBox10.Text = p1
                                                    DataGridView2.Select()
                                                    DataGridView2.Focus()
                                                    Exit Sub
                                                ElseIf kk1 <> Val("0") Then
                                                    ' kk1 is negative here, meaning no trem10 match; the
                                                    ' substring search on trem11 is the final attempt,
                                                    ' using p12, a plain copy of p1.
                                                    Dim p12 As String
                                                    p12 = p1
                                                    Dim cellt11u, cellt11n As DataGridViewComboBoxCell
                                                    cellt11u = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                    cellt11n = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                                    strSQL1 = "select * from treetable1 where trem11 like '%' + @p + '%' and mchek = '1' or trem11 like '%' + @p + '%' and mchek = 4 or trem11 like '%' + @p + '%' and mchek = 5 or trem11 like '%' + @p + '%' and mchek = 6"
                                                    data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p12)
                                                    data_set1 = New System.Data.DataSet
                                                    data_adapter1.Fill(data_set1)
                                                    kk1 = data_set1.Tables(0).Rows.Count - 1
                                                    cellt11u.Items.Clear()
                                                    cellt11n.Items.Clear()
                                                    If kk1 = Val("0") Then
                                                        data_row1 = data_set1.Tables(0).Rows(kk1)
                                                        ' A single trem11 hit writes the full trem11 into
                                                        ' Column1 and selects the third unit entries (unite3
                                                        ' and trem29).
                                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem11")
                                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                        If Custom10 = "حربه" Then
                                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                            End If
                                                        End If
                                                        cellt11u.Dispose()
                                                        cellt11n.Dispose()

                                                        cellt11u.Items.Add(data_row1.Item("unite1"))


                                                        If data_row1.Item("unite2") <> "" Then
                                                            cellt11u.Items.Add(data_row1.Item("unite2"))
                                                        End If
                                                        If data_row1.Item("unite3") <> "" Then
                                                            cellt11u.Items.Add(data_row1.Item("unite3"))
                                                        End If

                                                        cellt11n.Items.Add(data_row1.Item("trem25"))

                                                        If data_row1.Item("trem28") <> "" Then
                                                            cellt11n.Items.Add(data_row1.Item("trem28"))
                                                        End If
                                                        If data_row1.Item("trem29") <> "" Then
                                                            cellt11n.Items.Add(data_row1.Item("trem29"))
                                                        End If


                                                        cellt11u.Value = data_row1.Item("unite3")
                                                        cellt11n.Value = data_row1.Item("trem29")

                                                        Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)

                                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                                        If bas653 = "1" Then
                                                            If bas191 = "1" Then
                                                                If Pvat = "0" Then
                                                                    v1per1 = 1
                                                                ElseIf Pvat.Length = 1 Then
                                                                    v1per1 = "1.0" & Pvat
                                                                ElseIf Pvat.Length = 2 Then
                                                                    v1per1 = "1." & Pvat
                                                                Else
                                                                    v1per1 = 1 + Val(Pvat) / 100
                                                                End If


                                                                d_price_i = d_price / v1per1
                                                                d_price_i = Format(d_price_i, countn)
                                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                                End If
                                                                If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                                    DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                                End If

                                                            Else
                                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                                End If
                                                            End If

                                                        Else
                                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                            End If
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                                        If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                        End If
                                                        unit_2 = Val(data_row1.Item("trem27"))
                                                        If unit_2 <= 0 Then
                                                            MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                        End If

                                                        con_sfr = Val(data_row1.Item("trem32"))
                                                        If con_sfr = "0" Then
                                                            con_sfr = "n0"
                                                        ElseIf con_sfr = "1" Then
                                                            con_sfr = "n1"
                                                        ElseIf con_sfr = "2" Then
                                                            con_sfr = "n2"
                                                        ElseIf con_sfr = "3" Then
                                                            con_sfr = "n3"
                                                        ElseIf con_sfr = 4 Then
                                                            con_sfr = "n4"
                                                        ElseIf con_sfr >= 5 Then
                                                            con_sfr = "n5"
                                                        End If


                                                        DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                        If d_price <> Nothing Then
                                                            If unit_2 <> Nothing Then
                                                                pr_un1 = d_price / unit_2
                                                            Else
                                                                pr_un1 = d_price
                                                            End If
                                                            DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                        Else
                                                            DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                                        End If
                                                    ElseIf kk1 <> Val("0") Then
                                                        ' Any other trem11 outcome, several matches or none,
                                                        ' opens the picker with the typed text, so a code
                                                        ' matching nothing anywhere also ends in Panel3.
                                                        mow_data1_row = ron
                                                        DataGridView1.Enabled = False
                                                        Panel3.Visible = True
                                                        Panel3.BringToFront()
                                                        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                        Panel3.Select()
                                                        drd = 1
                                                        TextBox10.Text = p1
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
                    ElseIf greencolumn = 1 Or greencolumn = 2 Then


                        ' Editing column 1 or 2 looks the item up by name; Column4 and Column19
                        ' are taken as combo cells first so either branch below can rebuild them.
                        Dim cell119, cell419 As DataGridViewComboBoxCell
                        cell119 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                        cell419 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                        ' The name search runs only with a non-empty p2 and a nonzero bnshow; with
                        ' close_lan 2 the text is matched exactly against trem1, with 1 or 3
                        ' against mname, limited to mchek 1, 4, 5 or 6.
                        If p2 <> "" Then
                            If bnshow <> 0 Then
                                If bnshow <> 0 Then
                                    If close_lan = 1 Then
                                        strSQL1 = "select * from treetable1 where mchek = '1' and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p or mchek = 6 and mname = @p "
                                    ElseIf close_lan = 2 Then
                                        strSQL1 = "select * from treetable1 where mchek = '1' and trem1 = @p or mchek = 4 and trem1 = @p or mchek = 5 and trem1 = @p or mchek = 6 and trem1 = @p"
                                    ElseIf close_lan = 3 Then
                                        strSQL1 = "select * from treetable1 where mchek = '1' and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p or mchek = 6 and mname = @p"
                                    End If
                                    data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p2)
                                    data_set1 = New System.Data.DataSet
                                    data_adapter1.Fill(data_set1)
                                    kk1 = data_set1.Tables(0).Rows.Count - 1
                                    Try
                                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                    Catch ex As Exception
                                        wd3 = ""
                                    End Try


                                    cell119.Items.Clear()
                                    cell419.Items.Clear()
                                    ' A single exact name match fills the row; here the code
                                    ' written into Column1 follows the chosen unit position, as
                                    ' set out below.
                                    If kk1 = Val("0") Then

                                        data_row1 = data_set1.Tables(0).Rows(kk1)

                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                        If Custom10 = "حربه" Then
                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                            End If
                                        End If


                                        cell119.Dispose()
                                        cell419.Dispose()

                                        cell119.Items.Add(data_row1.Item("unite1"))


                                        If data_row1.Item("unite2") <> "" Then
                                            cell119.Items.Add(data_row1.Item("unite2"))
                                        End If
                                        If data_row1.Item("unite3") <> "" Then
                                            cell119.Items.Add(data_row1.Item("unite3"))
                                        End If

                                        cell419.Items.Add(data_row1.Item("trem25"))

                                        If data_row1.Item("trem28") <> "" Then
                                            cell419.Items.Add(data_row1.Item("trem28"))
                                        End If
                                        If data_row1.Item("trem29") <> "" Then
                                            cell419.Items.Add(data_row1.Item("trem29"))
                                        End If

                                        ' The previous unit picks both the list position and the
                                        ' code: position 1 writes mnumber; position 2 writes
                                        ' trem10 when it is not empty, else mnumber; position 3
                                        ' writes trem11 in the same way. A previous unit matching
                                        ' none of the three positions falls back to position 1
                                        ' with mnumber.
                                        If wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            cell119.Value = data_row1.Item("unite1")
                                            cell419.Value = data_row1.Item("trem25")
                                        ElseIf wd3 = data_row1.Item("unite2").ToString.Trim Or wd3 = data_row1.Item("trem28").ToString.Trim Then
                                            If data_row1.Item("trem10") <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem10")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            End If
                                            cell119.Value = data_row1.Item("unite2")
                                            cell419.Value = data_row1.Item("trem28")
                                        ElseIf wd3 = data_row1.Item("unite3") Or wd3 = data_row1.Item("trem29").ToString.Trim Then
                                            If data_row1.Item("trem11").ToString.Trim <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem11")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            End If
                                            cell119.Value = data_row1.Item("unite3")
                                            cell419.Value = data_row1.Item("trem29")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            cell119.Value = data_row1.Item("unite1")
                                            cell419.Value = data_row1.Item("trem25")
                                        End If
                                        ' Price, VAT split, discount and Column29 follow the same
                                        ' rules as the code lookup; the name path has no Column17
                                        ' date step.
                                        Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                        If bas653 = "1" Then
                                            If bas191 = "1" Then
                                                If Pvat = "0" Then
                                                    v1per1 = 1
                                                ElseIf Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If


                                                d_price_i = d_price / v1per1
                                                d_price_i = Format(d_price_i, countn)
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                End If

                                            Else
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If
                                            End If

                                        Else
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                        If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                        End If
                                        unit_2 = Val(data_row1.Item("trem27"))
                                        If unit_2 <= 0 Then
                                            MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                        End If
                                        con_sfr = Val(data_row1.Item("trem32"))
                                        If con_sfr = "0" Then
                                            con_sfr = "n0"
                                        ElseIf con_sfr = "1" Then
                                            con_sfr = "n1"
                                        ElseIf con_sfr = "2" Then
                                            con_sfr = "n2"
                                        ElseIf con_sfr = "3" Then
                                            con_sfr = "n3"
                                        ElseIf con_sfr = 4 Then
                                            con_sfr = "n4"
                                        ElseIf con_sfr >= 5 Then
                                            con_sfr = "n5"
                                        End If


                                        ' Column5/Column3 use the bas565 and bas566 rules, and
                                        ' both cases store trem27 in Column28.
                                        If bas565 = "" Then

                                            mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                            If bas566 = "" Then
                                                mmma = Format(mmma, con_sfr)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                            ElseIf bas566 = "1" Then
                                                mmma = Format(mmma, con_sfr)
                                                mmmaQ = Math.Ceiling(mmma)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                            If d_price <> Nothing Then
                                                If unit_2 <> Nothing Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                        ElseIf bas565 = "1" Then
                                            mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                            If bas566 = "" Then
                                                mmma = Format(mmma, con_sfr)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                            ElseIf bas566 = "1" Then
                                                mmma = Format(mmma, con_sfr)
                                                mmmaQ = Math.Ceiling(mmma)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                            If d_price <> Nothing Then
                                                If unit_2 <> Nothing Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                        End If
                                    Else
                                        ' No single exact name: the text is searched as a
                                        ' substring of trem2, whichever column close_lan chose for
                                        ' the exact search.
                                        strSQL1 = "select * from treetable1 where trem2 like '%' + @p + '%' and mchek = '1' or trem2 like '%' + @p + '%' and mchek = 4 or trem2 like '%' + @p + '%' and mchek = 5 or trem2 like '%' + @p + '%' and mchek = 6"
                                        data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p2)
                                        data_set1 = New System.Data.DataSet
                                        data_adapter1.Fill(data_set1)
                                        kk1 = data_set1.Tables(0).Rows.Count - 1
                                        Try
                                            wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                        Catch ex As Exception
                                            wd3 = ""
                                        End Try

                                        cell119.Items.Clear()
                                        cell419.Items.Clear()
                                        If kk1 = Val("0") Then
                                            data_row1 = data_set1.Tables(0).Rows(kk1)
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                            DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                            If Custom10 = "حربه" Then
                                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                End If
                                            End If

                                            cell119.Dispose()
                                            cell419.Dispose()

                                            cell119.Items.Add(data_row1.Item("unite1"))
                                            If data_row1.Item("unite2") <> "" Then
                                                cell119.Items.Add(data_row1.Item("unite2"))
                                            End If
                                            If data_row1.Item("unite3") <> "" Then
                                                cell119.Items.Add(data_row1.Item("unite3"))
                                            End If

                                            cell419.Items.Add(data_row1.Item("trem25"))
                                            If data_row1.Item("trem28") <> "" Then
                                                cell419.Items.Add(data_row1.Item("trem28"))
                                            End If
                                            If data_row1.Item("trem29") <> "" Then
                                                cell419.Items.Add(data_row1.Item("trem29"))
                                            End If

                                            ' An empty previous unit selects position 1 with
                                            ' mnumber; a previous unit matching no position leaves
                                            ' both combo cells without a value and Column1 holding
                                            ' the mnumber written above.
                                            If wd3 = "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                cell119.Value = data_row1.Item("unite1")
                                                cell419.Value = data_row1.Item("trem25")
                                            ElseIf wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                cell119.Value = data_row1.Item("unite1")
                                                cell419.Value = data_row1.Item("trem25")
                                            ElseIf wd3 = data_row1.Item("unite2") Or wd3 = data_row1.Item("trem28") Then
                                                If data_row1.Item("trem10").ToString.Trim <> "" Then
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem10")
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                End If
                                                cell119.Value = data_row1.Item("unite2")
                                                cell419.Value = data_row1.Item("trem28")
                                            ElseIf wd3 = data_row1.Item("unite3") Or wd3 = data_row1.Item("trem29") Then
                                                If data_row1.Item("trem11").ToString.Trim <> "" Then
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem11")
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                End If
                                                cell119.Value = data_row1.Item("unite3")
                                                cell419.Value = data_row1.Item("trem29")
                                            End If
                                            ' As in the exact branch, pricing uses the item's
                                            ' mnumber, and Column7 and Column8 are filled only
                                            ' while they still hold "0".
                                            Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                            If bas653 = "1" Then
                                                If bas191 = "1" Then
                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    ElseIf Pvat.Length = 1 Then
                                                        v1per1 = "1.0" & Pvat
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = "1." & Pvat
                                                    Else
                                                        v1per1 = 1 + Val(Pvat) / 100
                                                    End If


                                                    d_price_i = d_price / v1per1
                                                    d_price_i = Format(d_price_i, countn)
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                    End If
                                                    If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                    End If

                                                Else
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                End If

                                            Else
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                            If DataGridView1.Rows(uu).Cells("Column29").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                            End If
                                            If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                            End If
                                            unit_2 = Val(data_row1.Item("trem27"))
                                            If unit_2 <= 0 Then
                                                MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                            End If
                                            con_sfr = Val(data_row1.Item("trem32"))
                                            If con_sfr = "0" Then
                                                con_sfr = "n0"
                                            ElseIf con_sfr = "1" Then
                                                con_sfr = "n1"
                                            ElseIf con_sfr = "2" Then
                                                con_sfr = "n2"
                                            ElseIf con_sfr = "3" Then
                                                con_sfr = "n3"
                                            ElseIf con_sfr = 4 Then
                                                con_sfr = "n4"
                                            ElseIf con_sfr >= 5 Then
                                                con_sfr = "n5"
                                            End If


                                            ' The bas565 = "" case stores trem27 in Column28; the
                                            ' bas565 = "1" case below rebuilds Column5, Column3
                                            ' and Column24 only.
                                            If bas565 = "" Then

                                                mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                                If bas566 = "" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                ElseIf bas566 = "1" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    mmmaQ = Math.Ceiling(mmma)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                    DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                If d_price <> Nothing Then
                                                    If unit_2 <> Nothing Then
                                                        pr_un1 = d_price / unit_2
                                                    Else
                                                        pr_un1 = d_price
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                End If

                                                DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                            ElseIf bas565 = "1" Then
                                                mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                                If bas566 = "" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                ElseIf bas566 = "1" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    mmmaQ = Math.Ceiling(mmma)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                    DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                If d_price <> Nothing Then
                                                    If unit_2 <> Nothing Then
                                                        pr_un1 = d_price / unit_2
                                                    Else
                                                        pr_un1 = d_price
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                End If
                                            End If
                                        ElseIf kk1 <> Val("0") Then
                                            ' Several partial names, or none, open the picker with
                                            ' the name text in TextBox10; this branch does not
                                            ' move focus to DataGridView2.
                                            mow_data1_row = ron
                                            DataGridView1.Enabled = False
                                            Panel3.Visible = True
                                            Panel3.BringToFront()
                                            Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                            Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                            Panel3.Select()
                                            drd = 1
                                            TextBox10.Text = p2
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ElseIf greencolumn > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Or greencolumn > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = "" Or greencolumn > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = "" And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Then
                        ' The edited row becomes mow_data1_row and the current cell moves to row
                        ' 0, in Column1 when it is visible and in Column2 otherwise, so the user
                        ' is sent back to the start of the grid.
                        mow_data1_row = ron

                        DataGridView1.Select()
                        If Column1.Visible = True Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                        Else
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                        End If
                        ' Returning here skips the Refdata call that follows the column steps and
                        ' the qr01/qr02 call after it.
                        Exit Sub
                    End If

11:                 Refdata()

                End If

            End If
            ' Runs for each edit that did not return early, including those skipped by a raised
            ' basee: bas764 = "0" calls qr02 and any other value calls qr01. Refdata, just above,
            ' runs only on the basee = 0 path.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
        Catch ex As Exception
            ' Errors that escape the inner handlers end here as an exclamation box with the
            ' exception text and a fixed code in its title; cells already written before the
            ' failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2126")
        End Try
    End Sub

End Class
