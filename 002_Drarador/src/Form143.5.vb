' Recalculates and fills one row of an item grid after a cell edit ends, choosing the work by the
' index of the current column. Columns 0, 1 and 2 look the typed code or name up in treetable1 and
' copy the matching record's fields into the row. When no single record matches, they open Panel3
' with the search text in TextBox10. Columns 8, 12, 15 and 19 redo quantity and price arithmetic,
' and columns 10 and 11 reprice through get_price_un. Form-level fields carry state between steps:
' basee, MOW_DATA1_ROW, unit_2, con_sfr and d_price. The handler ends with refdata unless it
' returns early.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Metro
Imports System.Management

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once for each finished cell edit. After the guard and the empty-row check, the setup
    ''' steps run: default the numeric cells, fill empty combo cells, and read the row's code and
    ''' name. Several independent If blocks on col then run in turn (15, 19, 15 again for the row
    ''' above, 8, 12, 10/11). After them comes one If/ElseIf chain for 0, 1 or 2 and the final row
    ''' check. A column index therefore passes through every block that tests its value, and 15 is
    ''' tested twice. Most arithmetic blocks absorb their own exceptions; anything else reaches the
    ''' outer Catch.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        Try

            ' basee works as a guard. Each block below that writes computed values sets it to 1
            ' and clears it in Finally, and any call of this handler made while it is 1 returns
            ' here without doing anything.
            If basee <> 0 Then
                Exit Sub
            End If

            Dim col As Integer
            Dim kk1 As Integer

            ' The position comes from CurrentCell and CurrentRow, not from e. With no current
            ' cell, col falls back to 4. No column block below tests 4, but 4 is greater than 1,
            ' so the final row check at the end of the If chain can still act on it.
            Try
                col = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
                col = 4
            End Try
            ' ron and uu both end up holding the current row index, or 0 when there is no current
            ' row. The arithmetic blocks and the column 10/11 block index rows with ron. The
            ' lookup blocks for columns 0, 1, 2, 8 and 12 use uu.
            Try
                ron = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                ron = 0
            End Try
            Try
                uu = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                uu = 0

            End Try

            ' A row whose code cell and both name cells are all empty is left alone and refdata is
            ' not called. In this late-bound comparison a cell whose Value is Nothing counts as
            ' equal to an empty string, so a fresh row also exits here. All three cells are read,
            ' because And does not short-circuit.
            If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then
                Exit Sub
            End If

            ' Defaults for the numeric cells. Val turns an empty or non-numeric entry into 0, so
            ' Column3 and Column5 get 1 and the others get a literal 0. A value such as "3x" reads
            ' as 3 and is left unchanged. Column3 is a divisor in the column 15 blocks, so this
            ' default keeps it nonzero there.
            If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then

                DataGridView1.Rows(uu).Cells("Column3").Value = 1
            End If

            ' Writing 0 over a value that Val already reads as 0 replaces empty or text entries
            ' with a real number. The later Value = 0 tests on Column7 and Column8 and the
            ' multiplications then work on numbers.
            If Val(DataGridView1.Rows(uu).Cells("Column14").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column14").Value = 0
            End If
            If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then

                DataGridView1.Rows(uu).Cells("Column5").Value = 1
            End If
            If Val(DataGridView1.Rows(uu).Cells("Column7").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column7").Value = 0
            End If
            If Val(DataGridView1.Rows(uu).Cells("Column8").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column8").Value = 0
            End If

            If Val(DataGridView1.Rows(uu).Cells("Column9").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column9").Value = 0
            End If
            If Val(DataGridView1.Rows(uu).Cells("Column10").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column10").Value = 0
            End If
            If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then

                DataGridView1.Rows(uu).Cells("Column5").Value = 1
            End If
            If Val(DataGridView1.Rows(uu).Cells("Column24").Value) = 0 Then
                DataGridView1.Rows(uu).Cells("Column24").Value = 0
            End If

            ' When the Column11 combo cell has no value it takes ComboBox2's current text, and
            ' Column18 below does the same from ComboBox13. A cell that already has a value keeps
            ' it.
            Dim cell_wadlookup As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column11"), DataGridViewComboBoxCell)

            If CStr(cell_wadlookup.Value) = "" Then
                cell_wadlookup.Dispose()
                cell_wadlookup.Value = ComboBox2.Text

            End If

            Dim cell_talowaddif As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column18"), DataGridViewComboBoxCell)

            If CStr(cell_talowaddif.Value) = "" Then
                cell_talowaddif.Dispose()
                cell_talowaddif.Value = ComboBox13.Text

            End If

            ' nams holds the text of Column1. When the cell's Value is Nothing, ToString throws
            ' and the Catch leaves the initial empty string. The column 0 search chain and its
            ' search panel use nams.
            Dim nams As String = ""
            Try
                nams = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
            Catch ex As Exception
                If nams = Nothing Then
                    nams = ""
                End If

            End Try
            Dim namee As String = ""
            Try
                namee = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
            Catch ex As Exception
                If namee = Nothing Then
                    namee = ""
                End If

            End Try
            ' nam takes the name cell that matches close_lan: Column2 for "1" and "3", Column15
            ' for "2". Any other close_lan value, or a cell holding Nothing, leaves it empty. The
            ' column 19 lookup and the column 1/2 lookup both search by nam.
            Dim nam As String = ""

            Try

                If close_lan = "1" Then
                    nam = DataGridView1.Rows(uu).Cells("Column2").Value.ToString

                ElseIf close_lan = "2" Then
                    nam = DataGridView1.Rows(uu).Cells("Column15").Value.ToString

                ElseIf close_lan = "3" Then
                    nam = DataGridView1.Rows(uu).Cells("Column2").Value.ToString

                End If

            Catch ex As Exception
                If nam = Nothing Then
                    nam = ""
                End If

            End Try

            ' Editing column 15 recomputes Column9 and Column7 from Column10 and Column3, but only
            ' when Column10 is positive. d3 is Column10 / Column3 rounded through countn; Column10
            ' = 200 with Column3 = 4 gives 50. Column9 gets d3. Column7 gets d3 unchanged when
            ' Column8 is 0 or less; otherwise it gets d3 adjusted by Column8 under the
            ' radio-button rule.
            If col = 15 Then
                Try
                    If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then
                        basee = 1

                        Dim d3 As Decimal = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)
                        ' Formatting with countn and parsing back with CDbl rounds d3 to that
                        ' format's decimals. With a countn of n2, 200 / 12 = 16.666… becomes
                        ' 16.67.
                        d3 = CDbl(d3.ToString(countn))

                        If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then
                            Dim dl3 As Decimal
                            ' The three radio buttons choose how Column8 modifies d3. With d3 = 80
                            ' and Column8 = 20: RadioButton1 adds, giving 100. RadioButton3 treats
                            ' Column8 as a percentage of the result, 80 × 100 / 80 = 100.
                            ' RadioButton4 multiplies, giving 1600. If none of the three is
                            ' checked, dl3 keeps its initial 0 and Column7 is set to 0.
                            If RadioButton1.Checked Then
                                dl3 = d3 + DataGridView1.Rows(ron).Cells("Column8").Value
                            ElseIf RadioButton3.Checked Then
                                ' With Column8 = 100 the divisor is zero. The division throws
                                ' before Column9 or Column7 is written, and the Catch passes the
                                ' error on to the outer handler.
                                dl3 = (d3 * 100) / (100 - (Val(DataGridView1.Rows(ron).Cells("Column8").Value)))
                            ElseIf RadioButton4.Checked Then
                                dl3 = d3 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)

                            End If
                            ' dl3 goes through the same countn rounding as d3 before it is written
                            ' to Column7.
                            dl3 = CDbl(dl3.ToString(countn))
                            DataGridView1.Rows(ron).Cells("Column7").Value = dl3

                        Else
                            DataGridView1.Rows(ron).Cells("Column7").Value = d3

                        End If
                        DataGridView1.Rows(ron).Cells("Column9").Value = d3

                    End If
                Catch ex As Exception
                    ' Only this arithmetic block passes its exception on; the others swallow
                    ' theirs. A failure here therefore skips every later step of the handler,
                    ' including refdata, and the cells already written stay as they are.
                    Throw
                Finally
                    ' Finally clears the guard even when the Catch passes an error on, so basee
                    ' never stays at 1 and later edits are not blocked.
                    basee = 0
                End Try

            End If

            ' Editing column 19 works from Column5 back to Column3. It needs a positive Column5
            ' and exactly one treetable1 record for nam. The record is searched by mname or by
            ' trem1, following the same close_lan choice used for nam. Any failure in this block,
            ' including a query error, ends in the empty Catch, and only basee is reset.
            If col = 19 Then
                Try
                    If Val(DataGridView1.Rows(ron).Cells("Column5").Value) > 0 Then
                        basee = 1

                        If close_lan = "1" Then
                            ' AND binds tighter than OR in SQL, so this reads as mname = @p with
                            ' mchek equal to 1, 4 or 5. The same @p parameter serves all three
                            ' places. Every lookup query below follows this pattern.
                            strSQL1 = "select * from treetable1 where mchek = 1 and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p "
                        ElseIf close_lan = "2" Then
                            strSQL1 = "select * from treetable1 where mchek = 1 and trem1 = @p or mchek = 4 and trem1 = @p or mchek = 5 and trem1 = @p "

                        ElseIf close_lan = "3" Then
                            strSQL1 = "select * from treetable1 where mchek = 1 and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p "

                        End If

                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        ' AddWithValue takes the parameter's type from nam, a String, so the name
                        ' is compared as a string value.
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@p", nam)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        ' kk1 is the index of the last returned row: -1 for no match, 0 for
                        ' exactly one, and higher for several. Only the single-match case changes
                        ' the row; with none or several the row is left as it was.
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)

                            ' A zero or non-numeric trem27 is treated as 1 here, so the division
                            ' into Column3 below never divides by zero.
                            unit_2 = Val(data_row1("trem27"))
                            If unit_2 = 0 Then
                                unit_2 = 1

                            End If
                            ' Column3 becomes Column5 / unit_2 rounded by countn, and Column10
                            ' then becomes Column3 × Column7. With Column5 = 24, unit_2 = 12 and
                            ' Column7 = 5: Column3 = 2, Column10 = 10, and d3 = 10 / 2 = 5, which
                            ' is Column7 again up to rounding. If Column3 rounds to 0, the
                            ' quotient cannot become a Decimal, and the exception goes to the
                            ' empty Catch.
                            DataGridView1.Rows(ron).Cells("Column3").Value = CDbl(Format(DataGridView1.Rows(ron).Cells("Column5").Value / unit_2, countn))
                            DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value
                            Dim d3 As Decimal = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)
                            d3 = CDbl(d3.ToString(countn))
                            DataGridView1.Rows(ron).Cells("Column9").Value = d3

                            ' Column7 is rebuilt from d3 by the same Column8 rule as the column 15
                            ' block, on top of the Column7 value d3 came from. With RadioButton3
                            ' and Column8 = 100 the division fails. The empty Catch drops the
                            ' error, Column7 keeps its old value, and Column9 already holds d3.
                            If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then
                                Dim dl3 As Decimal
                                If RadioButton1.Checked Then
                                    dl3 = d3 + DataGridView1.Rows(ron).Cells("Column8").Value
                                ElseIf RadioButton3.Checked Then
                                    dl3 = (d3 * 100) / (100 - (Val(DataGridView1.Rows(ron).Cells("Column8").Value)))
                                ElseIf RadioButton4.Checked Then
                                    dl3 = d3 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)

                                End If
                                dl3 = CDbl(dl3.ToString(countn))
                                DataGridView1.Rows(ron).Cells("Column7").Value = dl3
                            Else
                                DataGridView1.Rows(ron).Cells("Column7").Value = d3
                            End If

                        End If

                    End If

                Catch ex As Exception

                Finally
                    basee = 0
                End Try

            End If

            ' This second column-15 block repeats the calculation for the row above the current
            ' one (ron - 1), writing Column9 before Column7. When the edited row is row 0,
            ' Rows(-1) throws and the empty Catch ends the block without a message.
            If col = 15 Then
                Try
                    If Val(DataGridView1.Rows(ron - 1).Cells("Column10").Value) > 0 Then
                        basee = 1

                        Dim d3 As Decimal = Val(DataGridView1.Rows(ron - 1).Cells("Column10").Value) / Val(DataGridView1.Rows(ron - 1).Cells("Column3").Value)

                        d3 = CDbl(d3.ToString(countn))
                        DataGridView1.Rows(ron - 1).Cells("Column9").Value = d3

                        If Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value) > 0 Then
                            Dim dl3 As Decimal
                            If RadioButton1.Checked Then
                                dl3 = d3 + DataGridView1.Rows(ron - 1).Cells("Column8").Value
                            ElseIf RadioButton3.Checked Then
                                dl3 = (d3 * 100) / (100 - (Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value)))
                            ElseIf RadioButton4.Checked Then
                                dl3 = d3 * Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value)

                            End If
                            dl3 = CDbl(dl3.ToString(countn))
                            DataGridView1.Rows(ron - 1).Cells("Column7").Value = dl3
                        Else
                            DataGridView1.Rows(ron - 1).Cells("Column7").Value = d3

                        End If

                    End If
                Catch ex As Exception

                Finally
                    basee = 0
                End Try
            End If

            ' Editing column 8 reloads record data for the row's code. Column1 is trimmed and
            ' matched exactly against mnumber for mchek 1, 4 or 5, and only a single match is
            ' used. If Column1 holds Nothing, ToString throws here and the outer handler shows the
            ' message.
            If col = 8 Then

                rd1 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString.Trim

                If rd1 <> "" Then

                    strSQL37 = "select * from treetable1 where mchek = 1 and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p"
                    data_adapter37 = New SqlDataAdapter(strSQL37, CSUD)
                    data_adapter37.SelectCommand.Parameters.AddWithValue("@p", rd1)
                    data_set37 = New DataSet
                    data_adapter37.Fill(data_set37)
                    kk37 = data_set37.Tables(0).Rows.Count - 1
                    If kk37 = 0 Then
                        data_row37 = data_set37.Tables(0).Rows(kk37)
                        ' d_price is read after this call to decide Column24. The column 12 block
                        ' below makes no such call and reads whatever d_price holds then.
                        Call get_price(data_row37("mname"), TextBox2.Text, ComboBox6.Text)

                        unit_2 = Val(data_row37("trem27"))

                        ' trem32 picks the numeric format for Column5. Values 0 to 4 map to n0 to
                        ' n4, and 5 or more maps to n5, so trem32 = 2 gives n2 and 8 gives n5. A
                        ' value that matches no branch, such as -1 or 2.5, stays in con_sfr as a
                        ' number and is passed to Format as it is.
                        con_sfr = Val(data_row37("trem32"))
                        If con_sfr = 0 Then
                            con_sfr = "n0"
                        ElseIf con_sfr = 1 Then
                            con_sfr = "n1"
                        ElseIf con_sfr = 2 Then
                            con_sfr = "n2"
                        ElseIf con_sfr = 3 Then
                            con_sfr = "n3"
                        ElseIf con_sfr = 4 Then
                            con_sfr = "n4"
                        ElseIf con_sfr >= 5 Then
                            con_sfr = "n5"
                        End If

                        Dim px2 As Decimal
                        ' Column5 = unit_2 × Column3, rounded to con_sfr's decimals; trem27 = 12,
                        ' Column3 = 2 and trem32 = 0 give 24. Here a zero trem27 makes Column5 0,
                        ' whereas the column 19 block treats a zero trem27 as 1.
                        px2 = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                        px2 = CDbl(Format(px2, con_sfr))
                        DataGridView1.Rows(uu).Cells("Column5").Value = px2
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row37("trem8")
                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row37("trem26")
                        ' Column24 is d_price / unit_2 rounded by countn, or d_price itself when
                        ' unit_2 is 0; d_price = 60 with unit_2 = 12 gives 5. A zero d_price
                        ' writes 0.
                        If d_price <> 0 Then
                            If unit_2 <> 0 Then

                                pr_un1 = d_price / unit_2
                            Else
                                pr_un1 = d_price
                            End If
                            DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                        Else
                            DataGridView1.Rows(uu).Cells("Column24").Value = 0
                        End If

                    End If
                End If

            End If

            ' Editing column 12 repeats the column 8 reload without calling get_price. Column24 is
            ' computed from the row's own Column7, but whether it is computed at all still depends
            ' on d_price being nonzero.
            If col = 12 Then

                rd1 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString.Trim

                If rd1 <> "" Then

                    strSQL37 = "select * from treetable1 where mchek = 1 and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p"
                    data_adapter37 = New SqlDataAdapter(strSQL37, CSUD)
                    data_adapter37.SelectCommand.Parameters.AddWithValue("@p", rd1)
                    data_set37 = New DataSet
                    data_adapter37.Fill(data_set37)
                    kk37 = data_set37.Tables(0).Rows.Count - 1
                    ' As in the other lookups, no match or several matches leave the row
                    ' untouched.
                    If kk37 = 0 Then
                        data_row37 = data_set37.Tables(0).Rows(kk37)
                        unit_2 = Val(data_row37("trem27"))

                        con_sfr = Val(data_row37("trem32"))
                        If con_sfr = 0 Then
                            con_sfr = "n0"
                        ElseIf con_sfr = 1 Then
                            con_sfr = "n1"
                        ElseIf con_sfr = 2 Then
                            con_sfr = "n2"
                        ElseIf con_sfr = 3 Then
                            con_sfr = "n3"
                        ElseIf con_sfr = 4 Then
                            con_sfr = "n4"
                        ElseIf con_sfr >= 5 Then
                            con_sfr = "n5"
                        End If

                        Dim px2 As Decimal
                        px2 = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                        DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(px2, con_sfr))
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row37("trem8")
                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row37("trem26")
                        If d_price <> 0 Then
                            If unit_2 <> 0 Then
                                ' Column7 / unit_2: a Column7 of 60 with unit_2 = 12 writes 5
                                ' before countn rounding.
                                pr_un1 = DataGridView1.Rows(uu).Cells("Column7").Value / unit_2
                            Else
                                pr_un1 = DataGridView1.Rows(uu).Cells("Column7").Value
                            End If
                            DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                        Else
                            DataGridView1.Rows(uu).Cells("Column24").Value = 0
                        End If

                    End If
                End If

            End If

            ' Editing column 10 or 11 reprices the row through get_price_un. The call gets the
            ' name in Column2, TextBox2's trimmed text, ComboBox6's text and the unit in Column4.
            ' Column1 then takes br11. Any exception, including a cell value that cannot be
            ' assigned to the String locals, is absorbed, and basee is reset.
            Try
                If col = 10 Or col = 11 Then
                    basee = 1
                    Dim n12 As String = DataGridView1.Rows(ron).Cells("Column2").Value
                    Dim mow1 As String = DataGridView1.Rows(ron).Cells("Column4").Value

                    Call get_price_un(n12, TextBox2.Text.Trim, ComboBox6.Text, mow1)

                    DataGridView1.Rows(ron).Cells("Column1").Value = br11

                    ' Column7 is replaced by d_price rounded with countn only when l_u_nm1 differs
                    ' from the unit read from Column4; when they are equal, Column7 keeps its
                    ' value.
                    If l_u_nm1 <> mow1 Then
                        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                    End If
                End If
            Catch ex As Exception

            Finally
                basee = 0
            End Try

            ' Column 0 resolves a typed code through a chain of searches and stops at the first
            ' search that finds exactly one record. The order is: exact mnumber, exact trem10,
            ' exact trem11, then mnumber, trem10 and trem11 with LIKE. The exact searches pass on
            ' to the next one when they find none or several. The LIKE searches open the search
            ' panel as soon as they find several, and the last one also opens it when it finds
            ' none.
            If col = 0 Then

                ' An empty Column1 skips the whole chain and goes straight to refdata.
                If nams <> "" Then

                    Dim cell_unit_unit As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                    Dim cell_unit_price As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", nams)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1

                    Try
                        ' wd3 holds the unit currently chosen in Column4, and below it decides
                        ' which of the record's three unite/price pairs is selected. If the read
                        ' fails, wd3 is empty.
                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                    Catch ex As Exception
                        wd3 = ""

                    End Try

                    ' Both combo lists are emptied before the match count is checked. A lookup
                    ' without a single match leaves them empty unless a later search refills them.
                    cell_unit_unit.Items.Clear()
                    cell_unit_price.Items.Clear()
                    If kk1 = 0 Then

                        data_row1 = data_set1.Tables(0).Rows(kk1)

                        ' The unit list always starts with unite1 and the price list with trem25.
                        ' The second and third entries are added only when they are non-empty, so
                        ' each list holds one to three items.
                        cell_unit_unit.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            cell_unit_unit.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            cell_unit_unit.Items.Add(data_row1("unite3"))
                        End If
                        cell_unit_price.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then
                            cell_unit_price.Items.Add(data_row1("trem28"))
                        End If
                        If data_row1("trem29") <> "" Then
                            cell_unit_price.Items.Add(data_row1("trem29"))
                        End If

                        cell_unit_unit.Dispose()
                        cell_unit_price.Dispose()

                        ' wd3 selects the pair. A match on unite1 or trem25 keeps pair 1. A match
                        ' on a non-empty unite2 or trem28 selects pair 2 only when trem10 is
                        ' empty, and pair 1 otherwise; unite3/trem29 work the same way, depending
                        ' on trem11. Anything else, including an empty wd3, selects pair 1.
                        If wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then

                            cell_unit_unit.Value = data_row1("unite1")
                            cell_unit_price.Value = data_row1("trem25")

                        ElseIf wd3 = data_row1("unite2") And data_row1("unite2") <> "" _
                            Or wd3 = data_row1("trem28") And data_row1("trem28") <> "" Then
                            If data_row1("trem10") = "" Then

                                cell_unit_unit.Value = data_row1("unite2")
                                cell_unit_price.Value = data_row1("trem28")
                            Else
                                cell_unit_unit.Value = data_row1("unite1")
                                cell_unit_price.Value = data_row1("trem25")
                            End If

                        ElseIf wd3 = data_row1("unite3") And data_row1("unite3") <> "" Or
                            wd3 = data_row1("trem29") And data_row1("trem29") <> "" Then
                            If data_row1("trem11") = "" Then
                                cell_unit_unit.Value = data_row1("unite3")
                                cell_unit_price.Value = data_row1("trem29")
                            Else
                                cell_unit_unit.Value = data_row1("unite1")
                                cell_unit_price.Value = data_row1("trem25")
                            End If

                        Else

                            cell_unit_unit.Value = data_row1("unite1")
                            cell_unit_price.Value = data_row1("trem25")
                        End If
                        ' Column2 and Column15 get mname and trem1, so both name cells are filled
                        ' whatever close_lan is.
                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                        'only visual menu english french arabic
                        If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                            End If
                        End If

                        ' d_price is read after this call. Column7 takes it only while Column7 is
                        ' still 0, and Column8 takes the record's discount only while Column8 is
                        ' 0. A price or discount the user already entered is therefore kept.
                        Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                        End If
                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then

                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                        End If

                        ' With bas20 = 1, chek_date_ex runs for the code, and Column17 is replaced
                        ' by now_date_exp only if it currently shows today's date; a different
                        ' date is kept. Otherwise Column17 gets the current date and time. Only
                        ' this exact-mnumber path writes Column17.
                        If bas20 = 1 Then
                            Call chek_date_ex(nams)
                            If (Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd")) = Format(Date.Now, "yyyy/MM/dd") Then
                                DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp

                            End If

                        Else
                            DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                        End If

                        ' The Column5, Column20 and Column24 arithmetic matches the column 8
                        ' block, using this record's trem27 and trem32.
                        unit_2 = Val(data_row1("trem27"))

                        con_sfr = Val(data_row1("trem32"))
                        If con_sfr = 0 Then
                            con_sfr = "n0"
                        ElseIf con_sfr = 1 Then
                            con_sfr = "n1"
                        ElseIf con_sfr = 2 Then
                            con_sfr = "n2"
                        ElseIf con_sfr = 3 Then
                            con_sfr = "n3"
                        ElseIf con_sfr = 4 Then
                            con_sfr = "n4"
                        ElseIf con_sfr >= 5 Then
                            con_sfr = "n5"
                        End If

                        DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")
                        If d_price <> 0 Then
                            If unit_2 <> 0 Then
                                pr_un1 = d_price / unit_2
                            Else
                                pr_un1 = d_price
                            End If
                            DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                        Else
                            DataGridView1.Rows(uu).Cells("Column24").Value = 0
                        End If

                    Else

                        ' With no single exact mnumber match, the code is tried as an exact
                        ' trem10. A single hit selects pair 2 (unite2 and trem28) without looking
                        ' at wd3, and Column1 keeps the code as typed.
                        Dim cell_unit_unit3 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim cell_unit_price3 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                        strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @p or mchek = 4 and trem10 = @p or mchek = 5 and trem10 = @p"
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@p", nams)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1

                        cell_unit_unit3.Items.Clear()
                        cell_unit_price3.Items.Clear()

                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            cell_unit_unit3.Dispose()
                            cell_unit_price3.Dispose()

                            cell_unit_unit3.Items.Add(data_row1("unite1"))
                            If data_row1("unite2") <> "" Then
                                cell_unit_unit3.Items.Add(data_row1("unite2"))
                            End If
                            If data_row1("unite3") <> "" Then
                                cell_unit_unit3.Items.Add(data_row1("unite3"))
                            End If
                            cell_unit_price3.Items.Add(data_row1("trem25"))
                            If data_row1("trem28") <> "" Then
                                cell_unit_price3.Items.Add(data_row1("trem28"))
                            End If
                            If data_row1("trem29") <> "" Then
                                cell_unit_price3.Items.Add(data_row1("trem29"))
                            End If
                            cell_unit_unit3.Value = data_row1("unite2")
                            cell_unit_price3.Value = data_row1("trem28")

                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                            'only visual menu english french arabic
                            If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                End If
                            End If
                            Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                            ' As in the mnumber path, only zero Column7 and Column8 values are
                            ' replaced.
                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                            End If
                            If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                            End If

                            unit_2 = Val(data_row1("trem27"))

                            con_sfr = Val(data_row1("trem32"))
                            If con_sfr = 0 Then
                                con_sfr = "n0"
                            ElseIf con_sfr = 1 Then
                                con_sfr = "n1"
                            ElseIf con_sfr = 2 Then
                                con_sfr = "n2"
                            ElseIf con_sfr = 3 Then
                                con_sfr = "n3"
                            ElseIf con_sfr = 4 Then
                                con_sfr = "n4"
                            ElseIf con_sfr >= 5 Then
                                con_sfr = "n5"
                            End If

                            DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))

                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")
                            If d_price <> 0 Then
                                If unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If
                                DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                            Else
                                DataGridView1.Rows(uu).Cells("Column24").Value = 0
                            End If

                        Else

                            ' Next the code is tried as an exact trem11. A single hit selects pair
                            ' 3 (unite3 and trem29) and fills the rest of the row as the trem10
                            ' search does.
                            Dim cell_unit_unit4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                            Dim cell_unit_price4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                            strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @p or mchek = 4 and trem11 = @p or mchek = 5 and trem11 = @p"
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", nams)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            cell_unit_unit4.Items.Clear()
                            cell_unit_price4.Items.Clear()
                            If kk1 = 0 Then

                                data_row1 = data_set1.Tables(0).Rows(kk1)
                                cell_unit_unit4.Dispose()
                                cell_unit_price4.Dispose()
                                cell_unit_unit4.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    cell_unit_unit4.Items.Add(data_row1("unite2"))
                                End If
                                If data_row1("unite3") <> "" Then
                                    cell_unit_unit4.Items.Add(data_row1("unite3"))
                                End If
                                cell_unit_price4.Items.Add(data_row1("trem25"))
                                If data_row1("trem28") <> "" Then
                                    cell_unit_price4.Items.Add(data_row1("trem28"))
                                End If
                                If data_row1("trem29") <> "" Then
                                    cell_unit_price4.Items.Add(data_row1("trem29"))
                                End If
                                ' Pair 3 is set directly, whatever unit Column4 held before.
                                cell_unit_unit4.Value = data_row1("unite3")
                                cell_unit_price4.Value = data_row1("trem29")

                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                'only visual menu english french arabic
                                If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                    End If
                                End If
                                Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                                If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                End If
                                If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                                End If

                                unit_2 = Val(data_row1("trem27"))

                                con_sfr = Val(data_row1("trem32"))
                                If con_sfr = 0 Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = 1 Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = 2 Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = 3 Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If

                                DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")
                                If d_price <> 0 Then
                                    If unit_2 <> 0 Then
                                        pr_un1 = d_price / unit_2
                                    Else
                                        pr_un1 = d_price
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                                Else
                                    DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                End If

                            Else
                                Dim cell_unit_unit5 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                Dim cell_unit_price5 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                                ' Then mnumber is searched with LIKE and the code wrapped in %, so
                                ' any mnumber containing the code matches. A % or _ typed in the
                                ' code acts as a wildcard. On a single hit, Column1 is replaced by
                                ' the full mnumber and pair 1 is selected.
                                strSQL1 = "select * from treetable1 where mnumber like @p" _
                              & " and mchek = 1 or mnumber like @p and mchek = 4 " _
                              & "or mnumber like @p and mchek = 5"
                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@p", "%" & nams & "%")
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                kk1 = data_set1.Tables(0).Rows.Count - 1

                                cell_unit_unit5.Items.Clear()
                                cell_unit_price5.Items.Clear()

                                If kk1 = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(kk1)

                                    ' Column1 is overwritten with the record's full mnumber, so a
                                    ' partial code typed by the user is completed.
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                    'only visual menu english french arabic
                                    If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                        End If
                                    End If

                                    cell_unit_unit5.Dispose()
                                    cell_unit_price5.Dispose()

                                    cell_unit_unit5.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        cell_unit_unit5.Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        cell_unit_unit5.Items.Add(data_row1("unite3"))
                                    End If
                                    cell_unit_price5.Items.Add(data_row1("trem25"))
                                    If data_row1("trem28") <> "" Then
                                        cell_unit_price5.Items.Add(data_row1("trem28"))
                                    End If
                                    If data_row1("trem29") <> "" Then
                                        cell_unit_price5.Items.Add(data_row1("trem29"))
                                    End If
                                    cell_unit_unit5.Value = data_row1("unite1")
                                    cell_unit_price5.Value = data_row1("trem25")
                                    Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If
                                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                                    End If

                                    unit_2 = Val(data_row1("trem27"))

                                    con_sfr = Val(data_row1("trem32"))
                                    If con_sfr = 0 Then
                                        con_sfr = "n0"
                                    ElseIf con_sfr = 1 Then
                                        con_sfr = "n1"
                                    ElseIf con_sfr = 2 Then
                                        con_sfr = "n2"
                                    ElseIf con_sfr = 3 Then
                                        con_sfr = "n3"
                                    ElseIf con_sfr = 4 Then
                                        con_sfr = "n4"
                                    ElseIf con_sfr >= 5 Then
                                        con_sfr = "n5"
                                    End If

                                    DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")

                                    If d_price <> 0 Then
                                        If unit_2 <> 0 Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                    End If

                                Else
                                    ' Several LIKE matches hand over to the search panel. The row
                                    ' index is stored in MOW_DATA1_ROW, the grid is disabled,
                                    ' Panel3 is centred and shown, and TextBox10 receives the
                                    ' code. The handler then returns without calling refdata. No
                                    ' match falls through to the trem10 LIKE search.
                                    If kk1 > 0 Then
                                        MOW_DATA1_ROW = ron

                                        DataGridView1.Enabled = False
                                        Panel3.Visible = True
                                        Panel3.BringToFront()
                                        ' The panel is centred on the form: a form height of 600
                                        ' and a panel height of 200 give a top of 200, and the
                                        ' left edge is worked out the same way from the widths.
                                        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                        Panel3.Select()
                                        drd = 1

                                        TextBox10.Select()
                                        TextBox10.Text = nams

                                        Exit Sub
                                    ElseIf kk1 < 0 Then

                                        ' LIKE search on trem10. A single hit writes that trem10
                                        ' into Column1 and selects pair 2.
                                        Dim cell_unit_unit1 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                        Dim cell_unit_price1 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                        '' multi search
                                        strSQL1 = "select * from treetable1 where trem10 like @p" _
                        & " and mchek = 1 or trem10 like @p" _
                        & " and mchek = 4 or trem10 like @p" _
                        & " and mchek = 5"
                                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@p", "%" & nams & "%")
                                        data_set1 = New DataSet
                                        data_adapter1.Fill(data_set1)
                                        kk1 = data_set1.Tables(0).Rows.Count - 1

                                        cell_unit_unit1.Items.Clear()
                                        cell_unit_price1.Items.Clear()

                                        If kk1 = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(kk1)

                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                            'only visual menu english french arabic
                                            If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                End If
                                            End If

                                            cell_unit_unit1.Dispose()
                                            cell_unit_price1.Dispose()

                                            cell_unit_unit1.Items.Add(data_row1("unite1"))
                                            If data_row1("unite2") <> "" Then
                                                cell_unit_unit1.Items.Add(data_row1("unite2"))
                                            End If
                                            If data_row1("unite3") <> "" Then
                                                cell_unit_unit1.Items.Add(data_row1("unite3"))
                                            End If
                                            cell_unit_price1.Items.Add(data_row1("trem25"))
                                            If data_row1("trem28") <> "" Then
                                                cell_unit_price1.Items.Add(data_row1("trem28"))
                                            End If
                                            If data_row1("trem29") <> "" Then
                                                cell_unit_price1.Items.Add(data_row1("trem29"))
                                            End If
                                            cell_unit_unit1.Value = data_row1("unite2")
                                            cell_unit_price1.Value = data_row1("trem28")
                                            Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                            If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                                            End If

                                            unit_2 = Val(data_row1("trem27"))

                                            con_sfr = Val(data_row1("trem32"))
                                            If con_sfr = 0 Then
                                                con_sfr = "n0"
                                            ElseIf con_sfr = 1 Then
                                                con_sfr = "n1"
                                            ElseIf con_sfr = 2 Then
                                                con_sfr = "n2"
                                            ElseIf con_sfr = 3 Then
                                                con_sfr = "n3"
                                            ElseIf con_sfr = 4 Then
                                                con_sfr = "n4"
                                            ElseIf con_sfr >= 5 Then
                                                con_sfr = "n5"
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))

                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")

                                            If d_price <> 0 Then
                                                If unit_2 <> 0 Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                                            Else
                                                DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                            End If

                                        Else
                                            ' Several trem10 matches open the search panel in the
                                            ' same way; none continues to the trem11 LIKE search.
                                            If kk1 > 0 Then
                                                MOW_DATA1_ROW = ron

                                                DataGridView1.Enabled = False
                                                Panel3.Visible = True
                                                Panel3.BringToFront()
                                                Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                Panel3.Select()
                                                drd = 1

                                                TextBox10.Select()
                                                TextBox10.Text = nams

                                                Exit Sub
                                            ElseIf kk1 < 0 Then

                                                Dim cell_unit_unit2 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                Dim cell_unit_price2 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                                                ' The last search uses LIKE on trem11. A single hit
                                                ' writes that trem11 into Column1 and selects pair
                                                ' 3.
                                                strSQL1 = "select * from treetable1 where trem11 like @p" _
                                & " and mchek = 1 or trem11 like @p" _
                                & " and mchek = 4 or trem11 like @p" _
                                & " and mchek = 5"
                                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@p", "%" & nams & "%")
                                                data_set1 = New DataSet
                                                data_adapter1.Fill(data_set1)
                                                kk1 = data_set1.Tables(0).Rows.Count - 1

                                                cell_unit_unit2.Items.Clear()
                                                cell_unit_price2.Items.Clear()

                                                If kk1 = 0 Then
                                                    data_row1 = data_set1.Tables(0).Rows(kk1)

                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                    'only visual menu english french arabic
                                                    If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                        End If
                                                    End If

                                                    cell_unit_unit2.Dispose()
                                                    cell_unit_price2.Dispose()

                                                    cell_unit_unit2.Items.Add(data_row1("unite1"))
                                                    If data_row1("unite2") <> "" Then
                                                        cell_unit_unit2.Items.Add(data_row1("unite2"))
                                                    End If
                                                    If data_row1("unite3") <> "" Then
                                                        cell_unit_unit2.Items.Add(data_row1("unite3"))
                                                    End If
                                                    cell_unit_price2.Items.Add(data_row1("trem25"))
                                                    If data_row1("trem28") <> "" Then
                                                        cell_unit_price2.Items.Add(data_row1("trem28"))
                                                    End If
                                                    If data_row1("trem29") <> "" Then
                                                        cell_unit_price2.Items.Add(data_row1("trem29"))
                                                    End If
                                                    cell_unit_unit2.Value = data_row1("unite3")
                                                    cell_unit_price2.Value = data_row1("trem29")
                                                    Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                    If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                                                    End If

                                                    unit_2 = Val(data_row1("trem27"))

                                                    con_sfr = Val(data_row1("trem32"))
                                                    If con_sfr = 0 Then
                                                        con_sfr = "n0"
                                                    ElseIf con_sfr = 1 Then
                                                        con_sfr = "n1"
                                                    ElseIf con_sfr = 2 Then
                                                        con_sfr = "n2"
                                                    ElseIf con_sfr = 3 Then
                                                        con_sfr = "n3"
                                                    ElseIf con_sfr = 4 Then
                                                        con_sfr = "n4"
                                                    ElseIf con_sfr >= 5 Then
                                                        con_sfr = "n5"
                                                    End If

                                                    DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))

                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")
                                                    If d_price <> 0 Then
                                                        If unit_2 <> 0 Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                    End If

                                                Else
                                                    ' kk1 is already known not to be 0 here, so both no
                                                    ' match and several matches open the search panel
                                                    ' with the typed code.
                                                    If kk1 <> 0 Then
                                                        MOW_DATA1_ROW = ron

                                                        DataGridView1.Enabled = False
                                                        Panel3.Visible = True
                                                        Panel3.BringToFront()
                                                        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                        Panel3.Select()
                                                        drd = 1

                                                        TextBox10.Select()
                                                        TextBox10.Text = nams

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

            ElseIf col = 1 Or col = 2 Then

                ' Editing column 1 or 2 resolves the row from nam: first an exact match on mname
                ' or trem1, then LIKE on trem2. Unlike the column 0 chain, each hit writes the
                ' code cell Column1. Column1 gets trem10 or trem11 when pair 2 or 3 is selected
                ' and that field is non-empty, and mnumber otherwise.
                Dim cell_unit_unit As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                Dim cell_unit_price As DataGridViewComboBoxCell = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                ' With an empty nam, this branch does nothing more and the handler goes on to
                ' refdata.
                If nam <> "" Then

                    If close_lan = "1" Then
                        strSQL1 = "select * from treetable1 where mchek = 1 and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p "
                    ElseIf close_lan = "2" Then
                        strSQL1 = "select * from treetable1 where mchek = 1 and trem1 = @p or mchek = 4 and trem1 = @p or mchek = 5 and trem1 = @p "

                    ElseIf close_lan = "3" Then
                        strSQL1 = "select * from treetable1 where mchek = 1 and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p "

                    End If

                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", nam)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1

                    Try
                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                    Catch ex As Exception
                        wd3 = ""

                    End Try

                    cell_unit_unit.Items.Clear()
                    cell_unit_price.Items.Clear()
                    ' Exactly one record matches the name. The pair follows wd3; the pair 2 and
                    ' pair 3 tests require a non-empty wd3 and trim the record fields, except
                    ' unite3. An empty Column4 therefore always lands on pair 1 with Column1 =
                    ' mnumber.
                    If kk1 = 0 Then

                        data_row1 = data_set1.Tables(0).Rows(kk1)

                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                        'only visual menu english french arabic
                        If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                            End If
                        End If

                        cell_unit_unit.Dispose()
                        cell_unit_price.Dispose()

                        cell_unit_unit.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            cell_unit_unit.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            cell_unit_unit.Items.Add(data_row1("unite3"))
                        End If
                        cell_unit_price.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then
                            cell_unit_price.Items.Add(data_row1("trem28"))
                        End If
                        If data_row1("trem29") <> "" Then
                            cell_unit_price.Items.Add(data_row1("trem29"))
                        End If

                        ' Unlike column 0, a match on pair 2 or 3 selects that pair even when
                        ' trem10 or trem11 is filled; those fields only decide what goes into
                        ' Column1.
                        If wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                            cell_unit_unit.Value = data_row1("unite1")
                            cell_unit_price.Value = data_row1("trem25")

                        ElseIf wd3 <> "" And (wd3 = data_row1("unite2").ToString.Trim Or wd3 = data_row1("trem28").ToString.Trim) Then
                            If data_row1("trem10") <> "" Then
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                            Else
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                            End If
                            cell_unit_unit.Value = data_row1("unite2")
                            cell_unit_price.Value = data_row1("trem28")

                        ElseIf wd3 <> "" And (wd3 = data_row1("unite3") Or wd3 = data_row1("trem29").ToString.Trim) Then
                            If data_row1("trem11").ToString.Trim <> "" Then
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                            Else
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                            End If
                            cell_unit_unit.Value = data_row1("unite3")
                            cell_unit_price.Value = data_row1("trem29")
                        Else
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                            cell_unit_unit.Value = data_row1("unite1")
                            cell_unit_price.Value = data_row1("trem25")
                        End If
                        ' As in the other paths, Column7 and Column8 are filled from d_price and
                        ' the discount only while they are 0.
                        Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                        If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                        End If
                        If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                            DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                        End If

                        unit_2 = Val(data_row1("trem27"))

                        con_sfr = Val(data_row1("trem32"))
                        If con_sfr = 0 Then
                            con_sfr = "n0"
                        ElseIf con_sfr = 1 Then
                            con_sfr = "n1"
                        ElseIf con_sfr = 2 Then
                            con_sfr = "n2"
                        ElseIf con_sfr = 3 Then
                            con_sfr = "n3"
                        ElseIf con_sfr = 4 Then
                            con_sfr = "n4"
                        ElseIf con_sfr >= 5 Then
                            con_sfr = "n5"
                        End If

                        DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))

                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")
                        If d_price <> 0 Then
                            If unit_2 <> 0 Then
                                pr_un1 = d_price / unit_2
                            Else
                                pr_un1 = d_price
                            End If
                            DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                        Else
                            DataGridView1.Rows(uu).Cells("Column24").Value = 0
                        End If

                    Else

                        ' With no single exact name match, trem2 is searched with LIKE and nam
                        ' wrapped in %, so any trem2 containing the name matches. wd3 is read from
                        ' Column4 again before the pair selection.
                        strSQL1 = "select * from treetable1 where trem2 like @p" _
                          & " and mchek = 1 or trem2 like @p and mchek = 4 " _
                          & "or trem2 like @p and mchek = 5"
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@p", "%" & nam & "%")
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1

                        Try
                            wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                        Catch ex As Exception
                            wd3 = ""

                        End Try

                        '' multi search
                        cell_unit_unit.Items.Clear()
                        cell_unit_price.Items.Clear()

                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)

                            ' A single trem2 hit first writes mnumber to Column1. The pair
                            ' selection below may then replace it with trem10 or trem11.
                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                            'only visual menu english french arabic
                            If tarkhname = "عميل تجريبي1" Or tarkhname = "عميل تجريبي2" Then
                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                End If
                            End If
                            cell_unit_unit.Dispose()
                            cell_unit_price.Dispose()

                            cell_unit_unit.Items.Add(data_row1("unite1"))
                            If data_row1("unite2") <> "" Then
                                cell_unit_unit.Items.Add(data_row1("unite2"))
                            End If
                            If data_row1("unite3") <> "" Then
                                cell_unit_unit.Items.Add(data_row1("unite3"))
                            End If
                            cell_unit_price.Items.Add(data_row1("trem25"))
                            If data_row1("trem28") <> "" Then
                                cell_unit_price.Items.Add(data_row1("trem28"))
                            End If
                            If data_row1("trem29") <> "" Then
                                cell_unit_price.Items.Add(data_row1("trem29"))
                            End If
                            ' An empty wd3 selects unit 1. A wd3 that matches none of the three
                            ' units also selects unit 1.
                            If wd3 = "" Then
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")

                                cell_unit_unit.Value = data_row1("unite1")
                                cell_unit_price.Value = data_row1("trem25")
                            ElseIf wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")

                                cell_unit_unit.Value = data_row1("unite1")
                                cell_unit_price.Value = data_row1("trem25")

                            ElseIf wd3 = data_row1("unite2") Or wd3 = data_row1("trem28") Then
                                If data_row1("trem10").ToString.Trim <> "" Then
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                Else
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                End If

                                cell_unit_unit.Value = data_row1("unite2")
                                cell_unit_price.Value = data_row1("trem28")

                            ElseIf wd3 = data_row1("unite3") Or wd3 = data_row1("trem29") Then
                                If data_row1("trem11").ToString.Trim <> "" Then
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                Else
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                End If

                                cell_unit_unit.Value = data_row1("unite3")
                                cell_unit_price.Value = data_row1("trem29")
                            Else
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")

                                cell_unit_unit.Value = data_row1("unite1")
                                cell_unit_price.Value = data_row1("trem25")
                            End If
                            Call get_price(data_row1("mname"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")

                            If DataGridView1.Rows(uu).Cells("Column7").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                            End If
                            If DataGridView1.Rows(uu).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(uu).Cells("Column8").Value = data_row1("discount")
                            End If

                            unit_2 = Val(data_row1("trem27"))

                            con_sfr = Val(data_row1("trem32"))
                            If con_sfr = 0 Then
                                con_sfr = "n0"
                            ElseIf con_sfr = 1 Then
                                con_sfr = "n1"
                            ElseIf con_sfr = 2 Then
                                con_sfr = "n2"
                            ElseIf con_sfr = 3 Then
                                con_sfr = "n3"
                            ElseIf con_sfr = 4 Then
                                con_sfr = "n4"
                            ElseIf con_sfr >= 5 Then
                                con_sfr = "n5"
                            End If

                            DataGridView1.Rows(uu).Cells("Column5").Value = CDbl(Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr))

                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1("trem8")
                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1("trem26")
                            If d_price <> 0 Then
                                If unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If
                                DataGridView1.Rows(uu).Cells("Column24").Value = CDbl(Format(pr_un1, countn))

                            Else
                                DataGridView1.Rows(uu).Cells("Column24").Value = 0
                            End If

                        Else

                            ' kk1 is not 0 here, so both no trem2 match and several matches open
                            ' the search panel, this time with nam in TextBox10.
                            If kk1 <> 0 Then
                                MOW_DATA1_ROW = ron

                                DataGridView1.Enabled = False
                                Panel3.Visible = True
                                Panel3.BringToFront()
                                Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                Panel3.Select()
                                drd = 1

                                TextBox10.Select()
                                TextBox10.Text = nam

                                Exit Sub
                            End If

                        End If

                    End If

                End If

            ElseIf col > 1 And DataGridView1.Rows(MOW_DATA1_ROW).Cells("Column1").Value = "" Or
                col > 1 And DataGridView1.Rows(MOW_DATA1_ROW).Cells("Column2").Value = "" Or
                col > 1 And DataGridView1.Rows(MOW_DATA1_ROW).Cells("Column15").Value = "" _
                And DataGridView1.Rows(MOW_DATA1_ROW).Cells("Column1").Value = "" Then

                ' This branch handles a column index above 2, after that column's own blocks have
                ' already run. VB evaluates And before Or, so the test is whether Column1 or
                ' Column2 of row MOW_DATA1_ROW is empty; the third clause is covered by the first.
                ' That row is the one stored when the search panel last opened, not necessarily
                ' the edited row. An out-of-range MOW_DATA1_ROW throws and ends in the outer
                ' message box.
                MOW_DATA1_ROW = ron
                DataGridView1.Select()
                ' Focus goes to Column1 of row 0 when that column is visible, else to Column2 of
                ' row 0, and refdata is skipped.
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                End If

                Exit Sub

            End If

            ' refdata runs after every path that did not return early. The early returns are the
            ' basee guard, the empty-row check, the search panel openings and the focus reset
            ' above.
            Call refdata()

        Catch ex As Exception
            ' Every exception not absorbed by an inner Catch ends here as an exclamation message
            ' box, including the one passed on by the first column-15 block. Cells already written
            ' before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2126")
        End Try

    End Sub

End Class
