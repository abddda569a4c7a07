' Handles the end of a cell edit in Form217's item grid. A typed code or name is looked up in
' treetable1 through SqlDataAdapter queries on CSUD, and a single hit fills the row's names, the
' unit lists in Column4 and Column19, the price, line total, expiry and location before ref()
' runs. Code lookups go from exact matches on mnumber, trem10 and trem11 to contains matches on
' the same three fields. Name lookups try an exact mname match and then a contains match on trem2.
' Every query reuses the fields strSQL1, data_adapter1, data_set1 and data_row1, so each branch
' reads only the result of its own latest query. When no single item is settled on, the row index
' goes to mow_data1_row, drd becomes 1, DataGridView1 is disabled and the Panel3 picker with
' DataGridView2 takes over.
Imports Drarador.Module1
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports JbsaPrintDataGridView
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after any grid cell edit while basee is 0. The edited column picks the work: column 0
    ''' looks up the typed code in treetable1, columns 1 and 2 look up by name, and column 9 only
    ''' recomputes the line total. Any other column sends focus back to row 0 while the remembered
    ''' row is incomplete. A lookup that finds exactly one item fills the row. One that finds
    ''' several opens the Panel3 picker and returns without calling ref().
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit 'عند تغيير بيانات الخلايا

        ' The outer Try covers the whole handler. An exception from a query, a late-bound
        ' comparison or a cell assignment goes to the message box at the end instead of leaving
        ' the event, and cells written before the failure keep their new values.
        Try
            ' basee acts as a gate. With any value other than 0, the edit is ignored completely:
            ' no lookup, no defaults and no call to ref().
            If basee = 0 Then
                ' count_datarw is reused by every query below. Each test of it reads the row count
                ' of the query just before it, not of any earlier one.
                Dim count_datarw, chek_columnindex As Integer
                ' cbb6 is a typed view of the Column11 cell, so assigning it converts the grid
                ' cell to a combo cell. If Column11 were not a combo column, the conversion would
                ' fail and the outer Catch would report it.
                Dim cbb6 As DataGridViewComboBoxCell
                ' barc1 carries the text from the code column and brcd2 the text from the name
                ' cell chosen by close_lan. Both stay empty when their cells cannot be read, and
                ' each branch below runs only when its string is not empty.
                Dim barc1, brcd2, text_mow_t As String
                ' The column comes from CurrentCell, not from the event arguments, so the branch
                ' follows the cell that has focus when the edit ends.
                Try
                    ' With no current cell the index becomes 4, which matches none of the lookup
                    ' branches and ends in the final check.
                    chek_columnindex = DataGridView1.CurrentCell.ColumnIndex

                Catch ex As Exception
                    ' 4 is also greater than 1, so with no current cell the final check can still
                    ' send focus back to row 0 when the remembered row is incomplete.
                    chek_columnindex = 4
                End Try

                ' ron receives the index as text. It is later copied into mow_data1_row, which the
                ' final check uses as a row index, so it must convert back to the same integer.
                Try
                    ' With no current row, both ron and uu fall back to row 0.
                    ron = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    ron = 0
                End Try
                ' uu is the row index used for every cell read and write below. It is read from
                ' the same CurrentRow as ron, so the two agree unless both reads fail and fall
                ' back to 0.
                Try
                    uu = DataGridView1.CurrentRow.Index
                Catch ex As Exception
                    uu = 0
                End Try
                ' The document date in yyyy/MM/dd is passed to every get_mmed call below.
                datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' There is nothing to look up when code, name and Column15 are all empty; leaving
                ' here also skips ref().
                If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then
                    ' Under VB's late-bound comparison, a cell holding Nothing counts as equal to
                    ' "". A freshly added row with nothing typed therefore leaves here as well.
                    Exit Sub

                End If
                ' A blank or non-numeric quantity gives Val 0, so the row gets quantity 1 and the
                ' line total equals the unit price instead of 0.
                If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then
                    ' The 1 is written back into the grid, so the user sees it and the total
                    ' computed later in this handler uses it.
                    DataGridView1.Rows(uu).Cells("Column3").Value = 1
                End If

                ' A blank Column11 takes the store chosen in ComboBox2, the same store passed to
                ' Location_i.
                cbb6 = DataGridView1.Rows(uu).Cells("Column11")
                ' A cell that was never set gives Nothing through CStr, and VB compares a Nothing
                ' string as equal to "", so such a cell counts as blank and receives the store.
                If CStr(cbb6.Value) = "" Then
                    cbb6.Dispose()
                    cbb6.Value = ComboBox2.Text
                End If

                ' Value.ToString throws when the cell is empty, and the preset empty string is
                ' then what remains. Empty means no code lookup.
                barc1 = ""
                ' brcd2 keeps this empty value when close_lan selects no cell, and also when the
                ' chosen cell cannot be read.
                brcd2 = ""
                Try
                    barc1 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                Catch ex As Exception
                    ' vbNullString compares equal to "" in VB, so this test is true for the preset
                    ' value and leaves barc1 as an empty string.
                    If barc1 = vbNullString Then
                        barc1 = ""
                    End If
                End Try
                Try
                    text_mow_t = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                Catch ex As Exception
                    If text_mow_t = vbNullString Then
                        text_mow_t = ""
                    End If
                End Try
                Try
                    ' close_lan picks which cell holds the name to search: "1" and "3" use
                    ' Column2, "2" uses Column15. Any other value leaves brcd2 empty, so the name
                    ' lookup is skipped.
                    If close_lan = "1" Then
                        brcd2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                    ElseIf close_lan = "2" Then
                        brcd2 = DataGridView1.Rows(uu).Cells("Column15").Value.ToString
                    ElseIf close_lan = "3" Then
                        brcd2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                    End If

                Catch ex As Exception
                    ' A failed read, such as Value.ToString on an empty chosen cell, lands here.
                    ' brcd2 then stays empty, and the name branch does nothing.
                    If brcd2 = vbNullString Then
                        brcd2 = ""
                    End If
                End Try
                ' The code branch runs only for focused column index 0. If barc1 is empty, none of
                ' its queries run, and execution continues to ref() with the row otherwise
                ' unchanged apart from the defaults above.
                If chek_columnindex = 0 Then
                    If Not barc1 = "" Then
                        ' colun4 and colun20 are the row's Column4 and Column19 cells. The later
                        ' fallbacks take fresh references to the same two cells under other local
                        ' names.
                        Dim colun4 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                        Dim colun20 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                        ' Only items with mchek 1, 4, 5 or 6 are searched. SQL binds AND tighter
                        ' than OR, so each "mchek = n and mnumber = @code" pair is one
                        ' alternative. A clause added without brackets would attach only to the
                        ' last pair.
                        strSQL1 = "select * from treetable1 where mchek = 1 and " + "mnumber" + " = @code or mchek = 4 and " + "mnumber" + " = @code or mchek = 5 and " + "mnumber" + " = @code or mchek = 6 and " + "mnumber" + " = @code"
                        ' The adapter is built from the SQL text and CSUD. Fill opens the
                        ' connection itself when it is closed, so no explicit Open is needed for
                        ' any of the queries in this handler.
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        ' The typed text is bound as @code and never placed into the SQL text.
                        ' AddWithValue takes its type from barc1, which is a String.
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@code", barc1)
                        ' A new DataSet on each query means Tables(0) holds only this query's
                        ' rows, never rows left over from an earlier edit or an earlier fallback
                        ' step.
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)

                        ' Rows.Count - 1 is used as a three-way result throughout: 0 means exactly
                        ' one match, a positive value means several, and -1 means none. Example: 3
                        ' rows give 2, the picker case; no rows give -1.
                        count_datarw = data_set1.Tables(0).Rows.Count - 1
                        Try
                            ' The unit the row had before this edit is read before the unit lists
                            ' are cleared and rebuilt, so the same unit can be reselected. A
                            ' failed read counts as no previous unit.
                            wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                        Catch ex As Exception
                            wd3 = ""
                        End Try
                        ' Both item lists are cleared before the result is checked. If every
                        ' fallback then fails or the picker opens, the row is left with empty unit
                        ' lists until it is filled again.
                        colun4.Items.Clear()
                        colun20.Items.Clear()

                        ' Only a single exact match fills the row here; none or several fall
                        ' through to the trem10 search.
                        If count_datarw = 0 Then
                            ' With count_datarw at 0, Rows(count_datarw) is Rows(0), the single
                            ' matching item, and data_row1 keeps it for the rest of this branch.
                            data_row1 = data_set1.Tables(0).Rows(count_datarw)
                            ' The unit list always starts with unite1; unite2 and unite3 are added
                            ' only when not empty. Column19 gets trem25, trem28 and trem29 by the
                            ' same rule, so the two lists stay index-aligned.
                            colun4.Items.Add(data_row1("unite1"))
                            ' These tests compare text. A NULL field arrives as DBNull, which VB's
                            ' late-bound comparison with a string does not accept, and the
                            ' resulting error would reach the outer Catch.
                            If data_row1("unite2") <> "" Then
                                colun4.Items.Add(data_row1("unite2"))
                            End If
                            If data_row1("unite3") <> "" Then
                                colun4.Items.Add(data_row1("unite3"))
                            End If
                            colun20.Items.Add(data_row1("trem25"))
                            If data_row1("trem28") <> "" Then
                                colun20.Items.Add(data_row1("trem28"))
                            End If
                            If data_row1("trem29") <> "" Then
                                colun20.Items.Add(data_row1("trem29"))
                            End If
                            colun4.Dispose()
                            colun20.Dispose()
                            ' The earlier unit is kept when wd3 matches it in either list. The
                            ' second unit is kept only when trem10 is empty, and the third only
                            ' when trem11 is empty. Otherwise, and when wd3 matches nothing, the
                            ' first unit is chosen.
                            If wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then

                                colun4.Value = data_row1("unite1")
                                colun20.Value = data_row1("trem25")
                            ElseIf wd3 = data_row1("unite2") And data_row1("unite2") <> "" Or wd3 = data_row1("trem28") And data_row1("trem28") <> "" Then
                                If data_row1("trem10") = "" Then
                                    colun4.Value = data_row1("unite2")
                                    colun20.Value = data_row1("trem28")
                                Else
                                    colun4.Value = data_row1("unite1")
                                    colun20.Value = data_row1("trem25")
                                End If

                            ElseIf wd3 = data_row1("unite3") And data_row1("unite3") <> "" Or wd3 = data_row1("trem29") And data_row1("trem29") <> "" Then
                                If data_row1("trem11") = "" Then
                                    colun4.Value = data_row1("unite3")
                                    colun20.Value = data_row1("trem29")
                                Else
                                    colun4.Value = data_row1("unite1")
                                    colun20.Value = data_row1("trem25")
                                End If
                            Else
                                colun4.Value = data_row1("unite1")
                                colun20.Value = data_row1("trem25")
                            End If

                            ' The name and second name are copied from the matched item, so
                            ' whatever the user typed into Column2 or Column15 is replaced.
                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                            ' The price comes from get_mmed with the code cell, the document date
                            ' and the constant 2. The code cell still holds barc1 here, because
                            ' this branch does not rewrite Column1.
                            DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                            ' The line total is unit price times quantity, for example 7.5 × 4 =
                            ' 30. The quantity is at least 1 because of the default set above.
                            DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                            If BAS614 = 1 Then
                                chek_date_ex(barc1)
                                ' With BAS614 = 1, chek_date_ex runs for the code, and Column17 is
                                ' then replaced by now_date_exp only if it still shows today's
                                ' date. Both sides are formatted as yyyy/MM/dd, so the time of day
                                ' does not count. With any other BAS614 value the expiry becomes
                                ' the current date and time.
                                If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                    DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                End If
                            Else
                                DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                            End If
                            ' The storage location always uses mnumber and the store in ComboBox2,
                            ' whichever code field matched.
                            DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                        Else
                            ' colun5 and colun21 point at the same Column4 and Column19 cells as
                            ' colun4 and colun20.
                            Dim colun5 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                            Dim colun21 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                            ' Reached when the exact mnumber search returned no row or more than
                            ' one. An exact hit on trem10 selects the second unit below. The name
                            ' lookup uses the same pairing when it writes trem10 into the code
                            ' column for the second unit.
                            strSQL1 = "select * from treetable1 where mchek = 1 and " + "trem10" + " = @code or mchek = 4 and " + "trem10" + " = @code or mchek = 5 and " + "trem10" + " = @code or mchek = 6 and " + "trem10" + " = @code"
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", barc1)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)

                            ' count_datarw is overwritten here. The earlier mnumber result, none
                            ' or several, is lost, so several exact mnumber matches also lead to
                            ' this trem10 search rather than to the picker.
                            count_datarw = data_set1.Tables(0).Rows.Count - 1
                            colun5.Items.Clear()
                            colun21.Items.Clear()
                            If count_datarw = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                colun5.Dispose()
                                colun21.Dispose()
                                colun5.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    colun5.Items.Add(data_row1("unite2"))
                                End If

                                If data_row1("unite3") <> "" Then
                                    colun5.Items.Add(data_row1("unite3"))
                                End If

                                colun21.Items.Add(data_row1("trem25"))
                                If data_row1("trem28") <> "" Then
                                    colun21.Items.Add(data_row1("trem28"))
                                End If

                                If data_row1("trem29") <> "" Then
                                    colun21.Items.Add(data_row1("trem29"))
                                End If
                                ' Matched by trem10, so the second unit is set whatever unit the
                                ' row had before.
                                colun5.Value = data_row1("unite2")
                                colun21.Value = data_row1("trem28")

                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                ' Column1 still holds the typed value that equalled trem10, so the
                                ' price is looked up by that code, not by mnumber.
                                DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                If BAS614 = 1 Then
                                    chek_date_ex(barc1)
                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                    End If
                                Else
                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                End If
                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)

                            Else
                                Dim colun9 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                Dim colun23 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                                ' This is the third exact search: the same typed text is compared
                                ' with trem11 under the same mchek filter. It runs only when the
                                ' trem10 search did not give exactly one row.
                                strSQL1 = "select * from treetable1 where mchek = 1 and " + "trem11" + " = @code or mchek = 4 and " + "trem11" + " = @code or mchek = 5 and " + "trem11" + " = @code or mchek = 6 and " + "trem11" + " = @code"
                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@code", barc1)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)

                                ' count_datarw now reflects only the trem11 query. Exactly one row
                                ' fills the row, and anything else moves on to the contains
                                ' searches.
                                count_datarw = data_set1.Tables(0).Rows.Count - 1
                                colun9.Items.Clear()
                                colun23.Items.Clear()
                                If count_datarw = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                    colun9.Dispose()
                                    colun23.Dispose()
                                    colun9.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        colun9.Items.Add(data_row1("unite2"))
                                    End If

                                    If data_row1("unite3") <> "" Then
                                        colun9.Items.Add(data_row1("unite3"))
                                    End If
                                    colun23.Items.Add(data_row1("trem25"))
                                    If data_row1("trem28") <> "" Then
                                        colun23.Items.Add(data_row1("trem28"))
                                    End If

                                    If data_row1("trem29") <> "" Then
                                        colun23.Items.Add(data_row1("trem29"))
                                    End If
                                    ' Matched by trem11, so the third unit is set whatever unit
                                    ' the row had before.
                                    colun9.Value = data_row1("unite3")
                                    colun23.Value = data_row1("trem29")
                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                    ' Column1 keeps the typed value that equalled trem11, so
                                    ' get_mmed and chek_date_ex both use that value. Location_i
                                    ' still gets mnumber.
                                    DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                    DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                    If BAS614 = 1 Then
                                        chek_date_ex(barc1)
                                        If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                            DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                        End If
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                    End If
                                    DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)

                                Else

                                    Dim colun11 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                    Dim colun25 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                                    ' The exact searches found no single item, so this is a
                                    ' contains match on mnumber. With a single hit the typed
                                    ' fragment is replaced by the full stored code. For example,
                                    ' typing 123 when only A1234 contains it leaves A1234 in the
                                    ' code column.
                                    strSQL1 = "select * from treetable1 where " + "mnumber" + " like '%' + @code + '%' and mchek = 1 or " + "mnumber" + " like '%' + @code + '%' and mchek = 4 or " + "mnumber" + " like '%' + @code + '%' and mchek = 5 or " + "mnumber" + " like '%' + @code + '%' and mchek = 6"
                                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                    ' The pattern '%' + @code + '%' is assembled by SQL Server
                                    ' around the bound value. A % or _ typed by the user therefore
                                    ' also acts as a wildcard inside the pattern.
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@code", barc1.ToString)
                                    data_set1 = New DataSet
                                    data_adapter1.Fill(data_set1)

                                    ' Here a positive count means the typed fragment occurs in
                                    ' several codes, which opens the picker. A negative count
                                    ' moves on to the trem10 contains search.
                                    count_datarw = data_set1.Tables(0).Rows.Count - 1
                                    colun11.Items.Clear()
                                    colun25.Items.Clear()
                                    If count_datarw = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                        ' Column1 must be written before get_mmed below, because
                                        ' the price is looked up from the cell value, not from
                                        ' barc1.
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                        DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                        colun11.Dispose()
                                        colun25.Dispose()
                                        colun11.Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then
                                            colun11.Items.Add(data_row1("unite2"))
                                        End If
                                        If data_row1("unite3") <> "" Then
                                            colun11.Items.Add(data_row1("unite3"))
                                        End If
                                        colun25.Items.Add(data_row1("trem25"))
                                        If data_row1("trem28") <> "" Then
                                            colun25.Items.Add(data_row1("trem28"))
                                        End If
                                        If data_row1("trem29") <> "" Then
                                            colun25.Items.Add(data_row1("trem29"))
                                        End If
                                        ' A contains match on mnumber always selects the first
                                        ' unit. wd3, read before the exact search, is not
                                        ' consulted on this path.
                                        colun11.Value = data_row1("unite1")
                                        colun25.Value = data_row1("trem25")
                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                        DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                        DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                        If BAS614 = 1 Then
                                            ' chek_date_ex gets the code cell, which now holds the
                                            ' full mnumber rather than the fragment in barc1.
                                            chek_date_ex(DataGridView1.Rows(uu).Cells("Column1").Value.ToString)
                                            If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                                DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                            End If
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                        End If
                                        DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                    Else
                                        If count_datarw > 0 Then
                                            ' Several mnumber matches: the row is remembered in
                                            ' mow_data1_row, DataGridView1 is locked and Panel3 is
                                            ' shown centred on the form with the typed text in
                                            ' TextBox10. Exit Sub skips ref(), so the row stays
                                            ' unfinished until a choice is made in DataGridView2.
                                            mow_data1_row = ron
                                            ' Disabling DataGridView1 stops edits to every row
                                            ' while the choice in the picker is pending. The grid
                                            ' stays disabled after this handler returns.
                                            DataGridView1.Enabled = False
                                            Panel3.Visible = True
                                            Panel3.BringToFront()
                                            ' Centring uses the form's outer size: a 600-high form
                                            ' and a 200-high panel give Top = 200. The / operator
                                            ' yields a Double, converted on assignment.
                                            Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                            ' Left is centred the same way: an 800-wide form and a
                                            ' 300-wide panel give Left = 250.
                                            Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                            Panel3.Select()
                                            ' drd is set to 1 on every path that opens the picker
                                            ' from this handler, together with mow_data1_row, so
                                            ' both hold the picker state when it is shown.
                                            drd = 1
                                            TextBox10.Text = barc1
                                            ' Select and Focus move keyboard input to the picker
                                            ' list, so the user can choose without clicking into
                                            ' it.
                                            DataGridView2.Select()
                                            DataGridView2.Focus()
                                            Exit Sub
                                        ElseIf count_datarw < 0 Then
                                            Dim colun8 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                            Dim colun22 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                                            ' Reached only when no mnumber contains the fragment.
                                            ' The fragment is now searched inside trem10, again
                                            ' limited to mchek 1, 4, 5 or 6.
                                            strSQL1 = "select * from treetable1 where " + "trem10" + " like '%' + @code + '%' and mchek = 1 or " + "trem10" + " like '%' + @code + '%' and mchek = 4 or " + "trem10" + " like '%' + @code + '%' and mchek = 5 or " + "trem10" + " like '%' + @code + '%' and mchek = 6"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", barc1.ToString)
                                            data_set1 = New DataSet
                                            data_adapter1.Fill(data_set1)

                                            count_datarw = data_set1.Tables(0).Rows.Count - 1
                                            colun8.Items.Clear()
                                            colun22.Items.Clear()
                                            If count_datarw = 0 Then
                                                data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                                ' The code column receives trem10 here, so get_mmed
                                                ' is later called with that value rather than
                                                ' mnumber, while Location_i still receives mnumber.
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                                ' When Custom10 holds that specific text, an empty
                                                ' Column12 takes the item name; a filled one is left
                                                ' as it is.
                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                    End If
                                                End If
                                                colun8.Dispose()
                                                colun22.Dispose()
                                                colun8.Items.Add(data_row1("unite1"))
                                                If data_row1("unite2") <> "" Then
                                                    colun8.Items.Add(data_row1("unite2"))
                                                End If
                                                If data_row1("unite3") <> "" Then
                                                    colun8.Items.Add(data_row1("unite3"))
                                                End If
                                                colun22.Items.Add(data_row1("trem25"))
                                                If data_row1("trem28") <> "" Then
                                                    colun22.Items.Add(data_row1("trem28"))
                                                End If
                                                If data_row1("trem29") <> "" Then
                                                    colun22.Items.Add(data_row1("trem29"))
                                                End If
                                                ' A match inside trem10 selects the second unit, the
                                                ' same choice as the exact trem10 branch, whatever
                                                ' unit the row had before.
                                                colun8.Value = data_row1("unite2")
                                                colun22.Value = data_row1("trem28")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                                DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                                If BAS614 = 1 Then
                                                    ' chek_date_ex receives the trem10 value now in
                                                    ' Column1. With mnumber-based matches, it received
                                                    ' mnumber or the typed code instead.
                                                    chek_date_ex(DataGridView1.Rows(uu).Cells("Column1").Value.ToString)
                                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                                    End If
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                                End If
                                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                            Else
                                                ' Several trem10 contains matches open the picker at
                                                ' once. This path never reaches the trem11 contains
                                                ' search.
                                                If count_datarw > 0 Then
                                                    mow_data1_row = ron
                                                    DataGridView1.Enabled = False
                                                    Panel3.Visible = True
                                                    Panel3.BringToFront()
                                                    Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                    Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                    Panel3.Select()
                                                    drd = 1
                                                    TextBox10.Text = barc1
                                                    DataGridView2.Select()
                                                    DataGridView2.Focus()
                                                    Exit Sub
                                                ElseIf count_datarw < 0 Then
                                                    Dim colun10 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                                    Dim colun24 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                                                    ' This is the last code fallback: the fragment is
                                                    ' searched inside trem11. Exactly one hit fills the
                                                    ' row with the third unit, and any other count opens
                                                    ' the picker.
                                                    strSQL1 = "select * from treetable1 where " + "trem11" + " like '%' + @code + '%' and mchek = 1 or " + "trem11" + " like '%' + @code + '%' and mchek = 4 or " + "trem11" + " like '%' + @code + '%' and mchek = 5 or " + "trem11" + " like '%' + @code + '%' and mchek = 6"
                                                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@code", barc1.ToString)
                                                    data_set1 = New DataSet
                                                    data_adapter1.Fill(data_set1)

                                                    count_datarw = data_set1.Tables(0).Rows.Count - 1
                                                    colun10.Items.Clear()
                                                    colun24.Items.Clear()
                                                    If count_datarw = 0 Then
                                                        data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                                        ' Column1 receives trem11, in the same way as the
                                                        ' trem10 path. The price and expiry lookups use that
                                                        ' value, while Location_i gets mnumber.
                                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                                        DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                                        If Custom10 = "حربه" Then
                                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                                            End If
                                                        End If
                                                        colun10.Dispose()
                                                        colun24.Dispose()
                                                        colun10.Items.Add(data_row1("unite1"))
                                                        If data_row1("unite2") <> "" Then
                                                            colun10.Items.Add(data_row1("unite2"))
                                                        End If

                                                        If data_row1("unite3") <> "" Then
                                                            colun10.Items.Add(data_row1("unite3"))
                                                        End If
                                                        colun24.Items.Add(data_row1("trem25"))
                                                        If data_row1("trem28") <> "" Then
                                                            colun24.Items.Add(data_row1("trem28"))
                                                        End If

                                                        If data_row1("trem29") <> "" Then
                                                            colun24.Items.Add(data_row1("trem29"))
                                                        End If
                                                        colun10.Value = data_row1("unite3")
                                                        colun24.Value = data_row1("trem29")

                                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                                        DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                                        DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                                        If BAS614 = 1 Then
                                                            chek_date_ex(DataGridView1.Rows(uu).Cells("Column1").Value.ToString)
                                                            If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                                                DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                                            End If
                                                        Else
                                                            DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)

                                                    Else
                                                        ' Any result other than exactly one, including no
                                                        ' trem11 match at all, ends in the picker with the
                                                        ' typed text in TextBox10.
                                                        mow_data1_row = ron
                                                        DataGridView1.Enabled = False
                                                        Panel3.Visible = True
                                                        Panel3.BringToFront()
                                                        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                        Panel3.Select()
                                                        drd = 1
                                                        TextBox10.Text = barc1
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

                ElseIf chek_columnindex = 1 Or chek_columnindex = 2 Then
                    ' These colun8 and colun22 are new locals in the name branch. They are
                    ' separate from the variables of the same name declared inside the code
                    ' branch, but they refer to the same Column4 and Column19 cells.
                    Dim colun8 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                    Dim colun22 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                    ' The name lookup runs only when a name was read and bnshow is not 0. Unlike
                    ' the code lookup, it searches only mchek = 1.
                    If Not brcd2 = "" Then
                        ' bnshow = 0 turns the name lookup off. The handler then goes straight to
                        ' ref() without changing the row beyond the defaults.
                        If bnshow <> 0 Then
                            ' mname must equal the read text as a whole. Only items with mchek 1
                            ' are considered here, not 4, 5 or 6 as in the code lookup.
                            strSQL1 = "select * from treetable1 where mchek = 1 and " + "mname" + " = @name "
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@name", brcd2)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            count_datarw = data_set1.Tables(0).Rows.Count - 1
                            ' wd3 is read again before the lists are cleared, so the unit shown
                            ' before this edit can be matched against the new item.
                            Try
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch ex As Exception
                                wd3 = ""
                            End Try
                            colun8.Items.Clear()
                            colun22.Items.Clear()
                            If count_datarw = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                ' Column1 is set to mnumber at once and may be replaced below once
                                ' the previous unit is known, because the code written depends on
                                ' the unit chosen.
                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                colun8.Dispose()
                                colun22.Dispose()
                                colun8.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then
                                    colun8.Items.Add(data_row1("unite2"))
                                End If

                                If data_row1("unite3") <> "" Then
                                    colun8.Items.Add(data_row1("unite3"))
                                End If

                                colun22.Items.Add(data_row1("trem25"))
                                If data_row1("trem28") <> "" Then
                                    colun22.Items.Add(data_row1("trem28"))
                                End If

                                If data_row1("trem29") <> "" Then
                                    colun22.Items.Add(data_row1("trem29"))
                                End If
                                ' In the name branch, the unit choice also rewrites the code
                                ' column: mnumber for the first unit, trem10 for the second and
                                ' trem11 for the third. Each falls back to mnumber when that code
                                ' is empty.
                                If wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    colun8.Value = data_row1("unite1")
                                    colun22.Value = data_row1("trem25")
                                ElseIf wd3 <> "" And (wd3 = data_row1("unite2").ToString.Trim Or wd3 = data_row1("trem28").ToString.Trim) Then
                                    If data_row1("trem10") <> "" Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    End If

                                    colun8.Value = data_row1("unite2")
                                    colun22.Value = data_row1("trem28")
                                ElseIf wd3 <> "" And (wd3 = data_row1("unite3") Or wd3 = data_row1("trem29").ToString.Trim) Then
                                    ' trem11 is trimmed before the empty test, so a field made
                                    ' only of spaces counts as empty and mnumber is written
                                    ' instead.
                                    If data_row1("trem11").ToString.Trim <> "" Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    End If
                                    colun8.Value = data_row1("unite3")
                                    colun22.Value = data_row1("trem29")

                                Else
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    colun8.Value = data_row1("unite1")
                                    colun22.Value = data_row1("trem25")
                                End If

                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                ' The price follows the code chosen for the unit. Choosing the
                                ' second unit with a non-empty trem10 prices the line by trem10
                                ' rather than by mnumber.
                                DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                If BAS614 = 1 Then
                                    ' Column1 now holds the code of the item just filled in.
                                    chek_date_ex(DataGridView1.Rows(uu).Cells("Column1").Value.ToString)
                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                    End If
                                Else
                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                End If
                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                            Else
                                ' No single exact name match, so a contains match on trem2 is
                                ' tried, again with mchek = 1 only.
                                strSQL1 = "select * from treetable1 where " + "trem2" + " like '%' + @name + '%' and mchek = 1 "
                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                ' The same name text is now searched inside trem2, with SQL Server
                                ' adding the % signs around the bound value.
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@name", brcd2)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)

                                count_datarw = data_set1.Tables(0).Rows.Count - 1

                                ' wd3 is read again here. The earlier read belonged to the exact
                                ' mname attempt, and this contains attempt clears the lists again
                                ' before choosing.
                                Try
                                    wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                Catch ex As Exception
                                    wd3 = ""
                                End Try
                                colun8.Items.Clear()
                                colun22.Items.Clear()
                                If count_datarw = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(count_datarw)
                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")

                                    colun8.Dispose()
                                    colun22.Dispose()
                                    colun8.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then
                                        colun8.Items.Add(data_row1("unite2"))
                                    End If
                                    If data_row1("unite3") <> "" Then
                                        colun8.Items.Add(data_row1("unite3"))
                                    End If

                                    colun22.Items.Add(data_row1("trem25"))
                                    If data_row1("trem28") <> "" Then
                                        colun22.Items.Add(data_row1("trem28"))
                                    End If
                                    If data_row1("trem29") <> "" Then
                                        colun22.Items.Add(data_row1("trem29"))
                                    End If
                                    ' An empty wd3 means the row had no unit yet, so the first
                                    ' unit and mnumber are used.
                                    If wd3 = "" Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        colun8.Value = data_row1("unite1")
                                        colun22.Value = data_row1("trem25")
                                    ElseIf wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        colun8.Value = data_row1("unite1")
                                        colun22.Value = data_row1("trem25")
                                    ElseIf wd3 = data_row1("unite2") Or wd3 = data_row1("trem28") Then

                                        ' The earlier wd3 = "" test runs first, so the unit
                                        ' comparisons in this chain never see an empty previous
                                        ' unit. trem10 is trimmed, so a field made only of spaces
                                        ' counts as empty and mnumber is written.
                                        If data_row1("trem10").ToString.Trim <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If

                                        colun8.Value = data_row1("unite2")
                                        colun22.Value = data_row1("trem28")
                                    ElseIf wd3 = data_row1("unite3") Or wd3 = data_row1("trem29") Then

                                        If data_row1("trem11").ToString.Trim <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If
                                        colun8.Value = data_row1("unite3")
                                        colun22.Value = data_row1("trem29")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        colun8.Value = data_row1("unite1")
                                        colun22.Value = data_row1("trem25")
                                    End If

                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                    DataGridView1.Rows(uu).Cells("Column7").Value = get_mmed(DataGridView1.Rows(uu).Cells("Column1").Value, datese, 2)
                                    DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value
                                    If BAS614 = 1 Then
                                        chek_date_ex(DataGridView1.Rows(uu).Cells("Column1").Value.ToString)
                                        If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                            DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                        End If
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now

                                    End If
                                    DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                Else
                                    ' Any result other than exactly one, including no trem2 match,
                                    ' opens the picker seeded with the name text.
                                    mow_data1_row = ron
                                    DataGridView1.Enabled = False
                                    Panel3.Visible = True
                                    Panel3.BringToFront()
                                    Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                    Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                    Panel3.Select()
                                    drd = 1
                                    ' TextBox10 gets the name text here, while the code branches
                                    ' seed it with barc1.
                                    TextBox10.Text = brcd2
                                    DataGridView2.Select()
                                    DataGridView2.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If


                ElseIf chek_columnindex = 9 Then
                    ' Column 9 edits only recompute the line total from the current price and
                    ' quantity; no lookup is made.
                    DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu).Cells("Column7").Value * DataGridView1.Rows(uu).Cells("Column3").Value

                ElseIf chek_columnindex > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Or chek_columnindex > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = "" Or chek_columnindex > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = "" And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Then
                    ' The check reads the remembered row mow_data1_row, not the edited row.
                    ' Because And binds tighter than Or, it is true for a column above 1 when that
                    ' row's code is empty, its name is empty, or both Column15 and code are empty.
                    ' Example: editing column 4 while the remembered row has no name comes here,
                    ' and the current row then becomes the remembered one.
                    mow_data1_row = ron
                    DataGridView1.Select()
                    ' Focus goes to row 0, in Column1 when that column is visible and in Column2
                    ' otherwise. The Exit Sub after it skips ref().
                    If Column1.Visible Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    Else
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    End If
                    Exit Sub
                End If
11:             ref()

            End If

        Catch ex As Exception
            ' Any failure during lookup or fill shows the message and leaves whatever cells were
            ' already written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4988")
        End Try

    End Sub

End Class
