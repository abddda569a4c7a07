' Fills DataGridView1 with treetable1 items, their stock and six prices, when ToolStripButton1 is
' clicked. It first sets column visibility and the pic flags, resolves ComboBox1 to a store
' position in stor_i, then runs one item query chosen by which filter holds text. For each unit it
' handles, it sets unt_i, calls get_qqq1, and only then reads qqq_i for the stock test and mmed_ii
' for percentage prices, computed inline or through unit_price. Rows are written through the
' shared cursor row_r, which is incremented before each write into rows added ahead of time.
' Colouring and numbering close a successful click.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.DataTableExtensions
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Reporting.WinForms
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole refresh in one pass on the UI thread: columns and store first, then exactly
    ''' one query branch, then the finishing helpers. The form-level values it writes, such as
    ''' row_r, unt_i and the data sets, outlast the click, and the next click overwrites them rather
    ''' than clearing them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Previous results are removed first, so the pre-added row counts below start from an
            ' empty grid and row_r can begin again at -1.
            DataGridView1.Rows.Clear()
            ' CheckBox8 controls only whether the quantity column is shown. Column1 is still
            ' filled for every row, and the stock filter still uses the quantity.
            If CheckBox8.Checked = True Then
                ' Visibility is set in both directions on every click, so unchecking CheckBox8
                ' hides a column that an earlier click showed.
                Column1.Visible = True
            Else
                Column1.Visible = False
            End If
            ' All six checks run in the first pass, and Exit For ends the loop there.
            ' GetItemChecked throws for an index past the end of the list, so the list must hold
            ' at least six items. With an empty list the loop body never runs, and the pic flags
            ' and column visibility keep their earlier values.
            For i5 = 0 To CheckedListBox1.Items.Count - 1
                ' Whenever the list has items, i5 is 0 on the first pass and this test holds, so
                ' the surrounding loop serves only as a guard against an empty list.
                If i5 = 0 Then
                    ' Item positions 0 to 5 map in order to Column4 through Column9 and to pic_1
                    ' through pic_6. Reordering the list items changes which price column each
                    ' check controls.
                    If CheckedListBox1.GetItemChecked(0) = True Then
                        ' Each flag is written on both branches, 1 for checked and 0 for
                        ' unchecked, so a click replaces the previous click's flags instead of
                        ' building on them.
                        pic_1 = 1
                        ' Hiding a price column only affects display. The handler still computes
                        ' and writes all six prices for every row.
                        Column4.Visible = True
                    Else
                        pic_1 = 0
                        Column4.Visible = False
                    End If
                    ' Index 1 pairs with pic_2 and Column5, and indices 2 to 5 continue the
                    ' pattern up to pic_6 and Column9.
                    If CheckedListBox1.GetItemChecked(1) = True Then
                        pic_2 = 1
                        Column5.Visible = True
                    Else
                        pic_2 = 0
                        Column5.Visible = False
                    End If
                    If CheckedListBox1.GetItemChecked(2) = True Then
                        pic_3 = 1
                        Column6.Visible = True
                    Else
                        pic_3 = 0
                        Column6.Visible = False
                    End If
                    If CheckedListBox1.GetItemChecked(3) = True Then
                        pic_4 = 1
                        Column7.Visible = True
                    Else
                        pic_4 = 0
                        Column7.Visible = False
                    End If

                    If CheckedListBox1.GetItemChecked(4) = True Then
                        pic_5 = 1
                        Column8.Visible = True
                    Else
                        pic_5 = 0
                        Column8.Visible = False
                    End If

                    If CheckedListBox1.GetItemChecked(5) = True Then
                        pic_6 = 1
                        Column9.Visible = True
                    Else
                        pic_6 = 0
                        Column9.Visible = False
                    End If

                    ' Example: a list of eight items still has only indices 0 to 5 read, so
                    ' checking item 6 or 7 changes no column and no flag.
                    Exit For
                End If
            Next


            ' ComboBox1 is compared by exact text with the show-all option. The store list is read
            ' again on every click, so changes to stores1 are picked up without reopening the
            ' form.
            If ComboBox1.Text <> "عرض الكل" Then
                ' Sorting by snumber fixes the position of each store, and that position, not
                ' snumber itself, becomes stor_i.
                strSQL2 = "select * from stores1 order by snumber asc"
                ' CSUD is the connection string for every adapter in this handler. An adapter
                ' built from a string creates its own SqlConnection, and Fill opens and closes it
                ' around the query.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' A new DataSet each time keeps Tables(0) to this query's rows. Filling the
                ' previous set again would add the new rows to the old ones.
                data_set2 = New DataSet
                ' Fill runs the query at this point, so a connection or SQL error is raised here
                ' and goes straight to the Catch before any grid row is written.
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index, and -1 for an empty table. Example: four stores give
                ' kk2 = 3, and the loop below makes four passes, i = 0 to 3.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' An empty stores1 table skips the loop, and stor_i keeps whatever value it held
                ' from an earlier click.
                If kk2 >= 0 Then
                    ' i is not declared in this handler. The same variable is reused by each item
                    ' loop later in the click, and each For restarts it at 0.
                    For i = 0 To kk2
                        ' res3 and res4 are String, so a DBNull in sname or sname1 fails the
                        ' conversion and the Catch ends the click while the grid is still empty.
                        Dim res3, res4 As String
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ' The store is found by an exact string comparison with ComboBox1.Text, so
                        ' a leading or trailing space on either side makes it miss.
                        res3 = data_row2.Item("sname") 'اسم المخزن
                        res4 = data_row2.Item("sname1") 'اسم الشركة
                        ' The row position i maps to stor_i = i + 1 for the first 15 stores only.
                        ' A store at position 16 or later can never be selected, and stor_i stays
                        ' at its previous value.
                        If i = 0 Then
                            If res3 = ComboBox1.Text Then
                                ' The loop does not stop at a match. If two stores share a name,
                                ' the later position wins. If no name matches, stor_i is left as
                                ' it was rather than being reset.
                                stor_i = 1
                            End If
                        ElseIf i = 1 Then
                            If res3 = ComboBox1.Text Then
                                ' Example: if ComboBox1 shows the name of the second store in
                                ' snumber order, it matches at i = 1 and gives stor_i = 2.
                                stor_i = 2
                            End If
                        ElseIf i = 2 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 3
                            End If
                        ElseIf i = 3 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 4
                            End If

                        ElseIf i = 4 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 5
                            End If
                        ElseIf i = 5 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 6
                            End If
                        ElseIf i = 6 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 7
                            End If
                        ElseIf i = 7 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 8
                            End If
                        ElseIf i = 8 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 9
                            End If
                        ElseIf i = 9 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 10
                            End If
                        ElseIf i = 10 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 11
                            End If
                        ElseIf i = 11 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 12
                            End If
                        ElseIf i = 12 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 13
                            End If
                        ElseIf i = 13 Then
                            If res3 = ComboBox1.Text Then
                                stor_i = 14
                            End If

                        ElseIf i = 14 Then
                            ' Example: with 20 stores and ComboBox1 naming the 18th in snumber
                            ' order, i = 17 reaches no branch of this chain, and stor_i keeps its
                            ' earlier value.
                            If res3 = ComboBox1.Text Then
                                stor_i = 15
                            End If
                        End If
                    Next
                End If
            Else
                ' 0 stands for the show-all choice. Every store-specific value is 1 or higher.
                stor_i = 0
            End If

            ' row_r is the index of the last filled grid row. Starting it at -1 makes the first
            ' increment land on row 0. Every fill increments it before writing, so the rows must
            ' already exist by then; that is why rows are pre-added or added one at a time.
            row_r = -1
            '-----------------------------------------------------
            If TextBox1.Text.Trim = "" And TextBox3.Text.Trim = "" And Label10.Text = "" Then
                ' The branch order sets the filter priority. A non-empty Label10 overrides both
                ' text boxes, the two boxes come next, and this plain listing is used only when all
                ' three are empty. Label10 is compared without Trim, so even a single space in it
                ' counts as a value. mchek is compared as text against '1', '4' and '5'.
                strSQL3 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mfraction asc"
                ' The unfiltered listing returns every row whose mchek is '1', '4' or '5', sorted
                ' by mfraction.
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                ' data_set3 is replaced in every branch before its Fill, so data_row3 always reads
                ' from the current query and never from a previous click.
                data_set3 = New DataSet
                ' A connection or query error here goes to the Catch before any grid row has been
                ' added.
                data_adapter3.Fill(data_set3)
                ' kk3 is -1 when no item matches. The grid then stays empty, and colouring and
                ' numbering still run on it.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' The guard is needed because DataGridViewRowCollection.Add(count) throws for a
                ' count below 1, and with kk3 = -1 the call would be Add(0).
                If kk3 >= 0 Then
                    ' One grid row is added for every fetched item before any filtering. Items
                    ' skipped by the stock test, or by a ComboBox2 text that matches none of the
                    ' four options, leave their row blank. Example: 5 items fetched and 3 in stock
                    ' gives 5 rows, with 0 to 2 filled and 3 to 4 blank. In all-units mode, with
                    ' both extra units listed for each of the 3, there are 5 + 6 = 11 rows, 0 to 8
                    ' filled and 9 to 10 blank.
                    DataGridView1.Rows.Add(kk3 + 1)
                    ' The loop visits every fetched row exactly once, in the query's mfraction
                    ' order, and that order becomes the order of the grid rows.
                    For i = 0 To kk3
                        ' data_row3 is the current item for everything below: the get_qqq1
                        ' arguments, the cell values and the prices all read from it.
                        data_row3 = data_set3.Tables(0).Rows(i)
                        ' ComboBox2 is matched by exact text against four fixed options. Renaming
                        ' an option in the designer without changing these strings makes every
                        ' item fall through, leaving only blank rows.
                        If ComboBox2.Text = "الوحدة الاولى" Or ComboBox2.Text = "كل الوحدات" Then
                            ' Nothing resets unt_i at the end, so after the click it holds the
                            ' unit of the last get_qqq1 call made.
                            unt_i = 1
                            ' Val reads text only up to the first character that is not part of a
                            ' number, and always uses '.' as the decimal separator whatever the
                            ' regional settings. unt_i is set just above and must precede every
                            ' call, because the arguments do not vary by unit.
                            get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(Val(data_row3.Item("sub1"))), Val(Val(data_row3.Item("sub2"))), Val(Val(data_row3.Item("trem35"))))
                            ' RadioButton2 lists every item. RadioButton1 lists only those with a
                            ' quantity above zero, so zero and negative stock are left out. With
                            ' neither button checked, no item is listed. VB's Or and And evaluate
                            ' both sides, so the qqq_i test runs even when RadioButton2 is
                            ' checked.
                            If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                ' row_r advances only for listed items, so it falls behind i once
                                ' an item is skipped. Example: if items 0 and 2 are listed and
                                ' item 1 is skipped, rows 0 and 1 are filled, with i = 2 and row_r
                                ' = 1 at the second write. Cells are addressed by column name, and
                                ' a name missing from the grid throws ArgumentException.
                                row_r = row_r + 1
                                'رقم الصنف

                                DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                ' Every listed row starts with Column53 set to True. Column54 gets
                                ' mnumber on first-unit rows, trem10 on second-unit rows and
                                ' trem11 on third-unit rows, matching the columns the Label10
                                ' query searches.
                                DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("mnumber")
                                'اسم الصنف
                                DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                'الكمية
                                DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                'الوحدة

                                DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite1")

                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    ' With pricing = 0, the stored figure is the price itself and
                                    ' is shown after Val. Empty text gives 0, and text such as
                                    ' "12abc" gives 12.
                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                        .Value = Val(data_row3.Item("pro1"))
                                    End With
                                Else
                                    ' A zero percentage yields a zero price, not mmed_ii. Without
                                    ' this check, pro1 = 0 would show 80 in the example below
                                    ' instead of 0.
                                    If Val(data_row3.Item("pro1")) = 0 Then
                                        ' The literal 0 is an Integer, while the percentage branch
                                        ' stores a Double, so a cell read back later may hold
                                        ' either type for the same column.
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = 0
                                        End With
                                    Else
                                        ' Multiplication and division bind before the addition, so
                                        ' the expression equals mmed_ii × (1 + p / 100). Example:
                                        ' p = 100 doubles the base, so mmed_ii = 45 becomes 90.
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            ' When pricing is not 0, the stored value is a
                                            ' percentage added on top of mmed_ii. Example: mmed_ii
                                            ' = 80 and pro1 = 25 give 80 + 25 × 80 / 100 = 100.
                                            ' mmed_ii is read after the get_qqq1 call for this
                                            ' same unit, so the call must come first.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro1"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    ' Each of the six price cells is decided on its own, so one
                                    ' row can mix zero and non-zero prices, for example pro1 = 10
                                    ' and pro2 = 0 in percentage mode.
                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                        .Value = Val(data_row3.Item("pro2"))
                                    End With
                                Else
                                    ' pricing is read again for each price, but it comes from the
                                    ' same row, so all six prices of one row take the same branch.
                                    If Val(data_row3.Item("pro2")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            ' A negative percentage lowers the price. Example:
                                            ' mmed_ii = 80 and pro2 = -10 give 80 + (-800) / 100 =
                                            ' 72.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro2"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                        .Value = Val(data_row3.Item("pro3"))
                                    End With
                                Else
                                    ' Val ignores spaces inside the text, so a stored pro3 of '1
                                    ' 5' counts as 15 and passes this zero test.
                                    If Val(data_row3.Item("pro3")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            ' Example with fractions: mmed_ii = 7.5 and pro3 = 20
                                            ' give 7.5 + 150 / 100 = 9.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro3"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column7")
                                        .Value = Val(data_row3.Item("pro4"))
                                    End With
                                Else
                                    ' Text that does not begin with a number, such as 'abc', gives
                                    ' Val = 0, so in percentage mode it shows 0 rather than the
                                    ' bare base.
                                    If Val(data_row3.Item("pro4")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column7")
                                            ' The / operator always yields a Double, so small
                                            ' products are kept. Example: mmed_ii = 3 and pro4 = 7
                                            ' give 3 + 21 / 100 = 3.21, not 3.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro4"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column8")
                                        .Value = Val(data_row3.Item("pro5"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro5")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column8")
                                            ' Example: mmed_ii = 30 and pro5 = 50 give 30 + 1500 /
                                            ' 100 = 45.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro5"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                        ' pro6 is the last first-unit price. It lands in Column9,
                                        ' the column shown or hidden by the sixth item of
                                        ' CheckedListBox1.
                                        .Value = Val(data_row3.Item("pro6"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro6")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column9")
                                            ' Example: mmed_ii = 64 and pro6 = 12.5 give 64 + 800
                                            ' / 100 = 72. After this cell the first-unit row is
                                            ' complete.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro6"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                ' The unit 2 and unit 3 rows are nested inside the first-unit
                                ' test. With RadioButton1, an item whose first unit has no stock
                                ' gets no rows at all, even if its other units have stock.
                                If ComboBox2.Text = "كل الوحدات" Then
                                    unt_i = 2
                                    ' Once this call returns, the first unit's qqq_i and mmed_ii
                                    ' are gone. That is why every first-unit cell, including all
                                    ' six prices, is written before this point.
                                    get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                    ' Each unit passes this test on its own. Example under
                                    ' RadioButton1: unit 1 stock 5, unit 2 stock 0 and unit 3
                                    ' stock 2 list the first and third units and skip the second.
                                    If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                        ' The pre-added rows cover only one row per item, so each
                                        ' extra unit row is added here on its own. Because row_r
                                        ' advances one step at a time, the rows stay in item
                                        ' order: first unit, then second, then third.
                                        DataGridView1.Rows.Add()
                                        ' Rows.Add() appends at the end of the grid, while row_r
                                        ' points to the next index, so the values land in the
                                        ' earliest still-blank row and the appended row only adds
                                        ' to the supply. Example: 2 items pre-add rows 0 and 1.
                                        ' Item 0 listing all three units writes rows 0, 1 and 2
                                        ' while the grid grows to 4 rows, and item 1's first unit
                                        ' then goes to row 3.
                                        row_r = row_r + 1
                                        DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                        ' Second-unit rows show trem10 as their number instead of
                                        ' mnumber. The name cell is left empty so the item name
                                        ' appears only once per group, on its first-unit row.
                                        DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")


                                        'اسم الصنف
                                        DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                        'الكمية
                                        DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                        'الوحدة
                                        DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            ' The same pricing switch as the first unit, applied
                                            ' to trem12 to trem17.
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                ' Val stops at the first character that cannot
                                                ' continue a number, so a stored '1,5' shows as 1
                                                ' and '3.5kg' shows as 3.5.
                                                .Value = Val(data_row3.Item("trem12"))
                                            End With
                                        Else
                                            ' As with pro1, a zero or non-numeric trem12 gives 0
                                            ' in percentage mode, not the bare unit 2 base.
                                            If Val(data_row3.Item("trem12")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    ' mmed_ii here is the one read after the unit 2
                                                    ' call, not the first unit's.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem12"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")

                                                .Value = Val(data_row3.Item("trem13"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem13")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column5")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column5")

                                                    ' Example: mmed_ii = 12 and trem13 = 25 give 12 +
                                                    ' 300 / 100 = 15.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem13"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                .Value = Val(data_row3.Item("trem14"))
                                            End With
                                        Else
                                            ' Val('-4') is -4, not zero, so a negative trem14
                                            ' still goes through the formula and lowers the price.
                                            If Val(data_row3.Item("trem14")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    ' Example: mmed_ii = 200 and trem14 = 2.5 give 200 +
                                                    ' 500 / 100 = 205.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem14"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                .Value = Val(data_row3.Item("trem15"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem15")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column7")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column7")

                                                    ' Example: mmed_ii = 9 and trem15 = 50 give 9 + 450
                                                    ' / 100 = 13.5.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem15"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")

                                                .Value = Val(data_row3.Item("trem16"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem16")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column8")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column8")

                                                    ' Example: mmed_ii = 140 and trem16 = 5 give 140 +
                                                    ' 700 / 100 = 147.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem16"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                .Value = Val(data_row3.Item("trem17"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem17")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column9")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column9")

                                                    ' Example: mmed_ii = 150 and trem17 = 4 give 150 +
                                                    ' 600 / 100 = 156.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem17"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                    End If
                                    ' unt_i = 3 is set right before the call. The unit 3 test runs
                                    ' whether or not the unit 2 row was listed.
                                    unt_i = 3
                                    ' This third call replaces the qqq_i and mmed_ii that the unit
                                    ' 2 call left, so the unit 2 row has to be complete before it,
                                    ' as the order of the blocks ensures.
                                    get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                    ' The test reads unit 3's quantity. Example under
                                    ' RadioButton1: qqq_i = -2 here writes no third-unit row, even
                                    ' when the second unit was listed.
                                    If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                        ' Example: 2 items pre-add rows 0 and 1. If item 1 also
                                        ' lists all three units, its extra rows are the appended
                                        ' rows 4 and 5, and the grid ends with 6 filled rows.
                                        DataGridView1.Rows.Add()
                                        row_r = row_r + 1
                                        DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                        ' The third-unit row carries trem11 and an empty name.
                                        DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")


                                        'اسم الصنف
                                        DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                        'الكمية
                                        DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                        'الوحدة
                                        DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")

                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                ' trem18 to trem23 feed Column4 to Column9 for the
                                                ' third unit, in the same order as pro1 to pro6 for
                                                ' the first.
                                                .Value = Val(data_row3.Item("trem18"))
                                            End With
                                        Else
                                            ' A zero or empty trem18 writes 0 in percentage mode.
                                            ' With pricing = 0, the stored figure is shown
                                            ' instead.
                                            If Val(data_row3.Item("trem18")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    ' mmed_ii here follows the unit 3 call. Example:
                                                    ' mmed_ii = 60 and trem18 = 5 give 63.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem18"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                .Value = Val(data_row3.Item("trem19"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem19")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column5")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column5")

                                                    ' Example: mmed_ii = 10 and trem19 = 33 give 10 +
                                                    ' 330 / 100 = 13.3.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem19"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")

                                                .Value = Val(data_row3.Item("trem20"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem20")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    ' When the base itself is 0, the formula gives 0
                                                    ' whatever the percentage: mmed_ii = 0 and trem20 =
                                                    ' 20 give 0 + 0 / 100 = 0.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem20"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                .Value = Val(data_row3.Item("trem21"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem21")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column7")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column7")
                                                    ' Example: mmed_ii = 90 and trem21 = 10 give 90 +
                                                    ' 900 / 100 = 99.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem21"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")
                                                .Value = Val(data_row3.Item("trem22"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem22")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column8")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column8")
                                                    ' Example: mmed_ii = 250 and trem22 = 8 give 250 +
                                                    ' 2000 / 100 = 270.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem22"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")
                                                .Value = Val(data_row3.Item("trem23"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem23")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column9")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column9")
                                                    ' Example: mmed_ii = 5 and trem23 = 60 give 5 + 300
                                                    ' / 100 = 8.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem23"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        ElseIf ComboBox2.Text = "الوحدة الثانية" Then
                            ' In second-unit-only mode this is the only row per item, so it shows
                            ' the name, unlike the second-unit rows in all-units mode.
                            unt_i = 2
                            ' No first-unit call is made in this mode, so the qqq_i and mmed_ii
                            ' read below come only from unit 2.
                            get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                            ' Each item yields at most one row in this mode, so the kk3 + 1 rows
                            ' added before the loop are always enough and no Rows.Add is needed
                            ' here.
                            If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                row_r = row_r + 1
                                DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                ' trem10 is the number shown for the second unit in every branch.
                                DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")

                                'اسم الصنف
                                DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                'الكمية
                                DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                'الوحدة
                                DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                        ' Val also reads the prefixes &H and &O, so a stored
                                        ' '&H10' shows as 16.
                                        .Value = Val(data_row3.Item("trem12"))
                                    End With
                                Else
                                    ' In percentage mode, this row's six prices use the unit 2
                                    ' base left by the call just above, not any other unit's.
                                    If Val(data_row3.Item("trem12")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            ' Percentage pricing on the second unit, using trem12
                                            ' to trem17, read after the unit 2 call that sets the
                                            ' base.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem12"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                        .Value = Val(data_row3.Item("trem13"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem13")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column5")

                                            ' Example: mmed_ii = 120 and trem13 = -25 give 120 -
                                            ' 30 = 90.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem13"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                        .Value = Val(data_row3.Item("trem14"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem14")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            ' Example: mmed_ii = 16 and trem14 = 75 give 16 + 12 =
                                            ' 28.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem14"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column7")

                                        .Value = Val(data_row3.Item("trem15"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem15")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            ' Example: mmed_ii = 40 and trem15 = 5 give 40 + 2 =
                                            ' 42.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem15"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column8")

                                        .Value = Val(data_row3.Item("trem16"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem16")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            ' Example: mmed_ii = 300 and trem16 = 1 give 300 + 3 =
                                            ' 303.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem16"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                        .Value = Val(data_row3.Item("trem17"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem17")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            ' Example: mmed_ii = 24 and trem17 = 50 give 24 + 12 =
                                            ' 36.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem17"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                            End If

                        ElseIf ComboBox2.Text = "الوحدة الثالثة" Then
                            ' In third-unit-only mode the item's single row carries the name and
                            ' trem11.
                            unt_i = 3
                            ' As in second-unit mode, the only call for the item uses unt_i = 3,
                            ' so the stock test and prices below reflect the third unit alone.
                            get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))

                            ' This mode also gives at most one row per item, so the rows added
                            ' before the loop cover every write.
                            If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                row_r = row_r + 1
                                DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")

                                'اسم الصنف
                                DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                'الكمية
                                DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                'الوحدة
                                DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                        ' In plain-price mode trem18 is shown after Val, so an
                                        ' empty field shows 0.
                                        .Value = Val(data_row3.Item("trem18"))
                                    End With
                                Else
                                    ' Example in percentage mode: trem18 = 0 writes 0 even when
                                    ' the unit 3 base is 60.
                                    If Val(data_row3.Item("trem18")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            ' Percentage pricing on the third unit, using trem18
                                            ' to trem23. A zero percentage gives a zero price.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem18"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                        .Value = Val(data_row3.Item("trem19"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem19")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column5")

                                            ' Example: mmed_ii = 1000 and trem19 = 0.5 give 1000 +
                                            ' 500 / 100 = 1005.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem19"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                        .Value = Val(data_row3.Item("trem20"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem20")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column6")

                                            ' Example: mmed_ii = 36 and trem20 = 25 give 36 + 9 =
                                            ' 45.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem20"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column7")

                                        .Value = Val(data_row3.Item("trem21"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem21")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            ' Example: mmed_ii = 70 and trem21 = 30 give 70 + 21 =
                                            ' 91.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem21"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column8")

                                        .Value = Val(data_row3.Item("trem22"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem22")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            ' Example: mmed_ii = 18 and trem22 = 200 give 18 + 36
                                            ' = 54.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem22"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                        .Value = Val(data_row3.Item("trem23"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem23")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            ' Example: mmed_ii = 8 and trem23 = 12.5 give 8 + 1 =
                                            ' 9.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem23"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                            End If
                        End If
                        ' Progress advances once per fetched item, whether or not the item was
                        ' listed, so the bar tracks kk3 + 1 items. ProgressBar.Value throws
                        ' ArgumentOutOfRangeException outside its Minimum to Maximum range; the
                        ' Catch below then stops the fill.
                        Sppr(i, kk3)
                        ProgressBar1.Value = ppr
                    Next
                End If


            ElseIf (TextBox1.Text.Trim <> "" Or TextBox3.Text.Trim <> "") And Label10.Text = "" Then
                ' mcom is compared with = rather than LIKE, so TextBox1 must hold a whole mcom
                ' value: '12' does not find '123'.
                strSQL1 = "select * from treetable1 where mcom = @mcom "
                ' This adapter only finds the fraction prefix. The items themselves come from
                ' data_adapter3 below.
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                ' The text is trimmed before matching, so leading or trailing spaces in TextBox1
                ' play no part. Passing it as a parameter keeps the value out of the SQL text.
                data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", TextBox1.Text.Trim)
                data_set1 = New DataSet
                ' A query error here goes to the Catch before any grid row is added, and the
                ' TextBox3 pass does not run either.
                data_adapter1.Fill(data_set1)
                ' kk1 is -1 when no row has that mcom value, and then the prefix listing below is
                ' skipped.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' An empty TextBox1 still runs the query above with an empty parameter. This
                ' condition then skips the listing, even if some rows have an empty mcom.
                If kk1 >= 0 And TextBox1.Text.Trim <> "" Then
                    ' If several rows share the mcom value, the last one returned is used. The
                    ' query has no ORDER BY, so which row that is depends on the server. With no
                    ' match this pass adds nothing, but the TextBox3 pass below can still run.
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' sk becomes the prefix for the item query, so the matched row's own mfraction
                    ' and every mfraction that starts with it are candidates.
                    Dim sk As String = data_row1.Item("mfraction") 'الفرع

                    ' SQL binds AND tighter than OR, so this reads as three pairs, each needing
                    ' the prefix plus one mchek value, and ORDER BY sorts the combined result. A
                    ' new condition added without parentheses would attach only to the last pair.
                    ' LIKE @frac + '%' is a plain prefix match: with '12' it finds '12', '120' and
                    ' '125' alike.
                    strSQL3 = "select * from treetable1 where mfraction like @frac + '%' and mchek = '1' OR mfraction like @frac + '%' and mchek = '4' OR mfraction like @frac + '%' and mchek = '5' order by mfraction asc"
                    ' The item query is parameterised by sk, so a quote inside mfraction cannot
                    ' break the SQL text.
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    ' sk is read from the table, not typed by the user. A % or _ inside it still
                    ' acts as a LIKE wildcard and widens the match.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@frac", sk)
                    data_set3 = New DataSet
                    ' A query error here stops both passes, because the TextBox3 block follows
                    ' inside the same Try.
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' If no item falls under that prefix, no rows are added, and control goes on
                    ' to the TextBox3 check with row_r still at -1.
                    If kk3 >= 0 Then
                        ' The same one-row-per-fetched-item pre-allocation applies, so blank rows
                        ' remain for every item the filter skips.
                        DataGridView1.Rows.Add(kk3 + 1)
                        ' If mfraction is text, the ascending order puts '12' before '120' and
                        ' '120' before '121', so each group follows its prefix.
                        For i = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            ' ComboBox2 is matched the same way as in the unfiltered listing. A
                            ' text outside the four options produces no rows for this prefix.
                            If ComboBox2.Text = "الوحدة الاولى" Or ComboBox2.Text = "كل الوحدات" Then
                                unt_i = 1
                                ' unt_i = 1 is set just above and must precede the call. qqq_i and
                                ' the price base are read after it.
                                get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(Val(data_row3.Item("sub1"))), Val(Val(data_row3.Item("sub2"))), Val(Val(data_row3.Item("trem35"))))
                                ' The same stock rule applies: with RadioButton1, only quantities
                                ' above zero are listed.
                                If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                    ' This is the first pass of the click, so row_r starts from -1
                                    ' and the first listed item fills row 0.
                                    row_r = row_r + 1
                                    'رقم الصنف

                                    DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                    ' The first-unit row carries mnumber and the item name. The
                                    ' extra unit rows below carry trem10 or trem11 and an empty
                                    ' name.
                                    DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("mnumber")
                                    'اسم الصنف
                                    DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                    'الكمية
                                    DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                    'الوحدة

                                    DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite1")

                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        ' pro1 to pro6 fill Column4 to Column9 here exactly as in
                                        ' the unfiltered listing.
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = Val(data_row3.Item("pro1"))
                                        End With
                                    Else
                                        ' Example: pricing = 1 with pro1 empty gives Val = 0 and a
                                        ' 0 price.
                                        If Val(data_row3.Item("pro1")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                ' This uses the same percentage rule as the
                                                ' unfiltered listing. Example: mmed_ii = 50 and pro1
                                                ' = 10 give 50 + 10 × 50 / 100 = 55.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro1"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = Val(data_row3.Item("pro2"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro2")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                ' Example: mmed_ii = 55 and pro2 = 20 give 55 + 11 =
                                                ' 66.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro2"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = Val(data_row3.Item("pro3"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro3")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                ' Example: mmed_ii = 25 and pro3 = 4 give 25 + 1 =
                                                ' 26.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro3"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")
                                            .Value = Val(data_row3.Item("pro4"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro4")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                ' Example: mmed_ii = 60 and pro4 = 15 give 60 + 9 =
                                                ' 69.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro4"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")
                                            .Value = Val(data_row3.Item("pro5"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro5")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column8")
                                                ' Example: mmed_ii = 48 and pro5 = 25 give 48 + 12 =
                                                ' 60.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro5"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = Val(data_row3.Item("pro6"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro6")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column9")
                                                ' Example: mmed_ii = 33 and pro6 = 100 give 66. All
                                                ' six first-unit cells are written before the unit 2
                                                ' call below.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro6"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    ' The extra units are tried only inside the first-unit test,
                                    ' so an item without first-unit stock under RadioButton1 gets
                                    ' none of its unit rows.
                                    If ComboBox2.Text = "كل الوحدات" Then
                                        unt_i = 2
                                        ' This call replaces the first unit's qqq_i and mmed_ii,
                                        ' so the first-unit row above must already be complete.
                                        get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                        ' The test uses the second unit's own quantity, so a zero
                                        ' here under RadioButton1 skips just this row.
                                        If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                            ' Each extra unit row is added on its own, because the
                                            ' pre-added rows cover only one row per item.
                                            DataGridView1.Rows.Add()
                                            ' As in the unfiltered listing, the appended row joins
                                            ' the supply, while row_r fills the earliest blank
                                            ' one.
                                            row_r = row_r + 1
                                            DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                            ' The second unit is identified by trem10 in Column54,
                                            ' the value the Label10 query matches with mchek '4'.
                                            DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")


                                            'اسم الصنف
                                            DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                            'الكمية
                                            DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                            'الوحدة
                                            DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    .Value = Val(data_row3.Item("trem12"))
                                                End With
                                            Else
                                                ' A zero trem12 writes 0 rather than the unit 2
                                                ' base.
                                                If Val(data_row3.Item("trem12")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                                        ' The second-unit prices use trem12 to trem17 as
                                                        ' percentages on mmed_ii after the unit 2 call.
                                                        ' Example: mmed_ii = 40 and trem12 = 10 give 44.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem12"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column5")
                                                    .Value = Val(data_row3.Item("trem13"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem13")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column5")

                                                        ' Example: mmed_ii = 400 and trem13 = 2.5 give 400 +
                                                        ' 10 = 410.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem13"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column6")
                                                    .Value = Val(data_row3.Item("trem14"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem14")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                                        ' Example: mmed_ii = 75 and trem14 = 40 give 75 + 30
                                                        ' = 105.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem14"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column7")

                                                    .Value = Val(data_row3.Item("trem15"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem15")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column7")

                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column7")

                                                        ' Example: mmed_ii = 22 and trem15 = 50 give 22 + 11
                                                        ' = 33.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem15"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column8")

                                                    .Value = Val(data_row3.Item("trem16"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem16")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column8")

                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column8")

                                                        ' Example: mmed_ii = 500 and trem16 = 3 give 500 +
                                                        ' 15 = 515.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem16"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column9")

                                                    .Value = Val(data_row3.Item("trem17"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem17")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                                        ' Example: mmed_ii = 14 and trem17 = 50 give 14 + 7
                                                        ' = 21.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem17"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                        End If
                                        ' Unit 3 is tried whether or not the unit 2 row was
                                        ' listed. Each unit passes or fails the stock test
                                        ' separately.
                                        unt_i = 3
                                        ' The unit 3 call replaces the unit 2 values, so it comes
                                        ' after the unit 2 block has written its prices.
                                        get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                        ' Under RadioButton2 this test always passes, so every
                                        ' item in all-units mode gets three rows, one per unit.
                                        If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                            ' Example: 4 items under RadioButton2 pre-add 4 rows
                                            ' and append 8 more, giving 12 rows, all filled.
                                            DataGridView1.Rows.Add()
                                            row_r = row_r + 1
                                            DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                            ' trem11 marks the third unit, the value the Label10
                                            ' query matches with mchek '5'.
                                            DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")


                                            'اسم الصنف
                                            DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                            'الكمية
                                            DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                            'الوحدة
                                            DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")

                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    .Value = Val(data_row3.Item("trem18"))
                                                End With
                                            Else
                                                ' Example: mmed_ii = 260 and trem18 = 10 give 286,
                                                ' while trem18 = 0 gives 0.
                                                If Val(data_row3.Item("trem18")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                                        ' The third-unit prices use trem18 to trem23 with
                                                        ' the same rule. A zero percentage still gives a
                                                        ' zero price.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem18"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column5")
                                                    .Value = Val(data_row3.Item("trem19"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem19")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column5")

                                                        ' Example: mmed_ii = 6 and trem19 = 150 give 6 + 9 =
                                                        ' 15.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem19"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    .Value = Val(data_row3.Item("trem20"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem20")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column6")

                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column6")

                                                        ' Example: mmed_ii = 85 and trem20 = 20 give 85 + 17
                                                        ' = 102.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem20"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column7")
                                                    .Value = Val(data_row3.Item("trem21"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem21")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column7")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column7")
                                                        ' Example: mmed_ii = 12.5 and trem21 = 8 give 12.5 +
                                                        ' 1 = 13.5.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem21"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column8")
                                                    .Value = Val(data_row3.Item("trem22"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem22")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column8")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column8")
                                                        ' Example: mmed_ii = 2 and trem22 = 300 give 2 + 6 =
                                                        ' 8.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem22"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                            '-----------------------------------------------------------
                                            If data_row3.Item("pricing") = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column9")
                                                    .Value = Val(data_row3.Item("trem23"))
                                                End With
                                            Else
                                                If Val(data_row3.Item("trem23")) = 0 Then
                                                    With DataGridView1.Rows(row_r).Cells("Column9")
                                                        .Value = 0
                                                    End With
                                                Else
                                                    With DataGridView1.Rows(row_r).Cells("Column9")
                                                        ' Example: mmed_ii = 95 and trem23 = -20 give 95 -
                                                        ' 19 = 76.
                                                        .Value = mmed_ii + ((Val(data_row3.Item("trem23"))) * mmed_ii) / 100
                                                    End With
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                            ElseIf ComboBox2.Text = "الوحدة الثانية" Then
                                ' In second-unit-only mode this is the item's only row, so it
                                ' carries the item name together with trem10.
                                unt_i = 2
                                ' Only the second unit is queried here, so its stock alone decides
                                ' whether the item appears.
                                get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                ' This mode gives at most one row per item, so the rows added
                                ' before the loop are enough.
                                If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                    row_r = row_r + 1
                                    DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                    DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")


                                    'اسم الصنف
                                    DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                    'الكمية
                                    DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                    'الوحدة
                                    DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = Val(data_row3.Item("trem12"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem12")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                ' Example: mmed_ii = 110 and trem12 = 10 give 110 +
                                                ' 11 = 121.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem12"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")

                                            .Value = Val(data_row3.Item("trem13"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem13")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column5")

                                                ' Example: mmed_ii = 35 and trem13 = 40 give 35 + 14
                                                ' = 49.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem13"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = Val(data_row3.Item("trem14"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem14")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                ' Example: mmed_ii = 44 and trem14 = 25 give 44 + 11
                                                ' = 55.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem14"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            .Value = Val(data_row3.Item("trem15"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem15")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column7")

                                                ' Example: mmed_ii = 180 and trem15 = 5 give 180 + 9
                                                ' = 189.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem15"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            .Value = Val(data_row3.Item("trem16"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem16")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column8")

                                                ' Example: mmed_ii = 120 and trem16 = 15 give 120 +
                                                ' 18 = 138.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem16"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = Val(data_row3.Item("trem17"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem17")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                ' Example: mmed_ii = 16 and trem17 = 25 give 16 + 4
                                                ' = 20.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem17"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                End If

                            ElseIf ComboBox2.Text = "الوحدة الثالثة" Then
                                ' In third-unit-only mode this is the item's only row, so it
                                ' carries the item name together with trem11.
                                unt_i = 3
                                ' Only the third unit is queried here, so its stock alone decides
                                ' the row.
                                get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                ' This mode also gives at most one row per item, so the rows added
                                ' before the loop cover it.
                                If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                    row_r = row_r + 1
                                    DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                    DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")

                                    'اسم الصنف
                                    DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                    'الكمية
                                    DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                    'الوحدة
                                    DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")

                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = Val(data_row3.Item("trem18"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem18")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                ' Example: mmed_ii = 40 and trem18 = 25 give 40 + 10
                                                ' = 50.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem18"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = Val(data_row3.Item("trem19"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem19")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column5")

                                                ' Example: mmed_ii = 200 and trem19 = 12 give 200 +
                                                ' 24 = 224.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem19"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = Val(data_row3.Item("trem20"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem20")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column6")

                                                ' Example: mmed_ii = 15 and trem20 = 20 give 15 + 3
                                                ' = 18.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem20"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            .Value = Val(data_row3.Item("trem21"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem21")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column7")

                                                ' Example: mmed_ii = 90 and trem21 = -10 give 90 - 9
                                                ' = 81.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem21"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            .Value = Val(data_row3.Item("trem22"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem22")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column8")

                                                ' Example: mmed_ii = 64 and trem22 = 25 give 64 + 16
                                                ' = 80.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem22"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = Val(data_row3.Item("trem23"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("trem23")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                ' Example: mmed_ii = 5 and trem23 = 20 give 5 + 1 =
                                                ' 6.
                                                .Value = mmed_ii + ((Val(data_row3.Item("trem23"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                End If
                            End If
                            ' Progress counts the items of this pass only. If the TextBox3 pass
                            ' follows, the bar starts again from that pass's count.
                            Sppr(i, kk3)
                            ProgressBar1.Value = ppr
                        Next
                    End If
                End If

                ' This block sits inside the branch taken when TextBox1 or TextBox3 has text and
                ' Label10 is empty. It always runs after the TextBox1 listing above, which adds
                ' nothing when TextBox1 is empty.
                If TextBox3.Text.Trim <> "" Then
                    ' The TextBox3 text is matched against trem2, as the box's own list (ListView2)
                    ' searches it, with the same mchek values and mfraction order as the listing used
                    ' when every filter is empty.
                    strSQL3 = "select * from treetable1 where trem2 like '%' + @name + '%' and (mchek = '1' OR mchek = '4' OR mchek = '5') order by mfraction asc"
                    ' data_adapter3 here, and data_set3 on the next lines, are replaced, so the
                    ' TextBox1 pass's results are no longer held in them after this point.
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    ' The pattern wraps the trimmed text in % on both sides, so 'oil' finds 'olive
                    ' oil' and 'oils'. A % or _ typed in TextBox3 acts as a wildcard too, since it
                    ' is part of the parameter value.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@name", TextBox3.Text.Trim)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    ' kk3 now counts this pass's matches only, and the TextBox1 pass's count is no
                    ' longer kept.
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' An item found by both the TextBox1 prefix and this name match is listed
                    ' twice, once per pass, because nothing removes repeats.
                    If kk3 >= 0 Then
                        ' row_r is not reset before this pass, so these rows are written after the
                        ' last row the TextBox1 pass filled. Rows that pass left blank are used
                        ' first, then the kk3 + 1 rows added here. Example: the first pass adds 6
                        ' rows and fills 4; this pass adds 10 more and starts writing at index 4.
                        DataGridView1.Rows.Add(kk3 + 1)
                        For i = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)
                            ' ComboBox2 selects units in this pass exactly as in the TextBox1
                            ' pass, so both parts of the grid share one layout.
                            If ComboBox2.Text = "الوحدة الاولى" Or ComboBox2.Text = "كل الوحدات" Then
                                unt_i = 1
                                ' The first-unit row of this pass applies the percentage pricing,
                                ' as do the extra unit rows and the single-unit modes further
                                ' down.
                                get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(Val(data_row3.Item("sub1"))), Val(Val(data_row3.Item("sub2"))), Val(Val(data_row3.Item("trem35"))))
                                If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                    ' When the TextBox1 pass wrote nothing, row_r is still -1
                                    ' here, and this pass fills the grid from row 0.
                                    row_r = row_r + 1
                                    'رقم الصنف

                                    DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                    ' As in the other branches, the first-unit row carries mnumber
                                    ' and the name.
                                    DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("mnumber")
                                    'اسم الصنف
                                    DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                    'الكمية
                                    DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                    'الوحدة

                                    DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite1")

                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        ' In plain-price mode pro1 is shown after Val, so a stored
                                        ' '-4' shows as -4.
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = Val(data_row3.Item("pro1"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro1")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                ' Same percentage rule. Example: mmed_ii = 100 and
                                                ' pro1 = 15 give 115, and pro1 = 0 gives 0.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro1"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = Val(data_row3.Item("pro2"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro2")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                ' Example: mmed_ii = 36 and pro2 = 50 give 36 + 18 =
                                                ' 54.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro2"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = Val(data_row3.Item("pro3"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro3")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                ' Example: mmed_ii = 250 and pro3 = 2 give 250 + 5 =
                                                ' 255.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro3"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")
                                            .Value = Val(data_row3.Item("pro4"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro4")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                ' Example: mmed_ii = 18 and pro4 = 50 give 18 + 9 =
                                                ' 27.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro4"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")
                                            .Value = Val(data_row3.Item("pro5"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro5")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")
                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column8")
                                                ' Example: mmed_ii = 40 and pro5 = 12.5 give 40 + 5
                                                ' = 45.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro5"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    '-----------------------------------------------------------
                                    If data_row3.Item("pricing") = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = Val(data_row3.Item("pro6"))
                                        End With
                                    Else
                                        If Val(data_row3.Item("pro6")) = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                .Value = 0
                                            End With
                                        Else
                                            With DataGridView1.Rows(row_r).Cells("Column9")
                                                ' Example: mmed_ii = 70 and pro6 = 10 give 70 + 7 =
                                                ' 77.
                                                .Value = mmed_ii + ((Val(data_row3.Item("pro6"))) * mmed_ii) / 100
                                            End With
                                        End If
                                    End If
                                    ' In this branch units 2 and 3 each get a row whenever the
                                    ' first-unit row was listed and their own quantity passes
                                    ' the same RadioButton1 stock test.
                                    If ComboBox2.Text = "كل الوحدات" Then

                                        ' unt_i must change before the call below. The argument
                                        ' list is identical for all three units, so unt_i is the
                                        ' only thing this handler varies between them.
                                        unt_i = 2
                                        get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                        ' The row is added only after get_qqq1 runs for unit 2, so
                                        ' qqq_i holds the second unit's quantity.
                                        If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                            ' The appended row adds to the supply of rows, and
                                            ' row_r below picks the earliest one still blank.
                                            DataGridView1.Rows.Add()
                                            row_r = row_r + 1
                                            DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                            ' The six prices below come from unit_price, which
                                            ' reads mmed_ii when it runs. Each call therefore
                                            ' depends on the unit 2 get_qqq1 call above having
                                            ' already happened.
                                            DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")


                                            'اسم الصنف
                                            DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                            ' The prices below use trem12 to trem17 with the same
                                            ' pricing rule as the first-unit row above.
                                            DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                            'الوحدة
                                            DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column4").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem12"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column5").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem13"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column6").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem14"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column7").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem15"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column8").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem16"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column9").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem17"))
                                        End If

                                        ' The unit 3 row follows the same pattern, with its own
                                        ' stock test and prices from trem18 to trem23.
                                        unt_i = 3
                                        ' This call replaces the unit 2 values before unit_price
                                        ' runs for the third unit.
                                        get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                        ' The third unit is tested separately, so it can be listed
                                        ' even when the second unit was skipped.
                                        If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                            DataGridView1.Rows.Add()
                                            row_r = row_r + 1
                                            DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                            ' Example through unit_price in percentage mode:
                                            ' mmed_ii = 48 and trem18 = 12.5 give 54. In
                                            ' plain-price mode the same trem18 shows 12.5.
                                            DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")

                                            'اسم الصنف
                                            DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                            ' qqq_i is read only after the unit 3 call, so it reflects
                                            ' unt_i = 3 and not the unit 2 value written two rows up.
                                            DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                            'الوحدة
                                            DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")

                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column4").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem18"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column5").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem19"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column6").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem20"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column7").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem21"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column8").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem22"))
                                            '-----------------------------------------------------------
                                            DataGridView1.Rows(row_r).Cells("Column9").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem23"))
                                        End If
                                    End If
                                End If


                            ElseIf ComboBox2.Text = "الوحدة الثانية" Then
                                unt_i = 2
                                ' Only the second unit is queried in this mode, so nothing from
                                ' the first unit affects the test.
                                get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                ' The single-unit modes of this branch still apply the stock
                                ' filter. The prices below use trem12 to trem17 with the
                                ' percentage rule used everywhere else in this handler.
                                If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                    ' No Rows.Add is needed here, because one row per item at most
                                    ' fits the rows added before the loop.
                                    row_r = row_r + 1
                                    DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                    ' Second-unit-only rows of this pass carry the name, trem10
                                    ' and the trem12 to trem17 prices.
                                    DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")

                                    'اسم الصنف
                                    DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                    'الكمية
                                    DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                    'الوحدة
                                    DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column4").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem12"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column5").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem13"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column6").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem14"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column7").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem15"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column8").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem16"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column9").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem17"))
                                End If

                            ElseIf ComboBox2.Text = "الوحدة الثالثة" Then
                                unt_i = 3
                                ' The third unit's call alone supplies qqq_i and mmed_ii for this
                                ' row.
                                get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))


                                ' The third-unit mode works the same way: the stock filter
                                ' applies, and trem18 to trem23 go through the pricing check.
                                If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                    ' As in second-unit mode, the pre-added rows cover every
                                    ' write.
                                    row_r = row_r + 1
                                    DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                    ' Third-unit-only rows of this pass carry the name, trem11 and
                                    ' the trem18 to trem23 prices.
                                    DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")

                                    'اسم الصنف
                                    DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                    'الكمية
                                    DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                    'الوحدة
                                    DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column4").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem18"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column5").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem19"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column6").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem20"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column7").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem21"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column8").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem22"))
                                    '-----------------------------------------------------------
                                    DataGridView1.Rows(row_r).Cells("Column9").Value = unit_price(data_row3.Item("pricing"), data_row3.Item("trem23"))
                                End If
                            End If
                            ' Progress follows this pass's fetched count. The Finally block resets
                            ' the bar whatever happens.
                            Sppr(i, kk3)
                            ProgressBar1.Value = ppr
                        Next

                    End If
                End If


            ElseIf Label10.Text <> "" Then
                ' As with the prefix query, AND binds before OR, giving three pairs. Each mchek
                ' value is paired with a different number column: mnumber with '1', trem10 with
                ' '4', trem11 with '5'. These are the same columns written to Column54 for the
                ' first, second and third unit, so a number taken from that column finds its item
                ' here.
                strSQL3 = "select * from treetable1 where mnumber = @num and mchek = '1' OR trem10 = @num and mchek = '4' OR trem11 = @num and mchek = '5' order by mfraction asc"
                ' data_adapter3 is built the same way as in the other branches. Only the query and
                ' the @num parameter differ.
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                ' Label10 is passed as it stands, without Trim, unlike the two text boxes. A space
                ' or other stray character makes the lookup miss.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@num", Label10.Text)
                data_set3 = New DataSet
                ' AddWithValue infers the type from the .NET String, so @num is sent as text
                ' whatever the column types are.
                data_adapter3.Fill(data_set3)
                ' Example: Label10 '501' matching one item through mnumber with mchek '1' and
                ' another through trem10 with mchek '4' gives kk3 = 1 and two pre-added rows.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' If nothing matches, the grid stays empty, and colouring and numbering still run
                ' after the branch.
                If kk3 >= 0 Then
                    ' Pre-allocation is sized by the matched rows. Several rows can match the same
                    ' number, because each mchek pair tests a different column.
                    DataGridView1.Rows.Add(kk3 + 1)
                    For i = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(i)
                        ' Unit handling mirrors the unfiltered listing, with stock tests and
                        ' percentage pricing applied to every unit row.
                        If ComboBox2.Text = "الوحدة الاولى" Or ComboBox2.Text = "كل الوحدات" Then
                            ' ComboBox2 decides the units here as well, whichever number column
                            ' matched the label.
                            unt_i = 1
                            ' unt_i is set just above and must precede the call, whose arguments
                            ' do not change between units.
                            get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(Val(data_row3.Item("sub1"))), Val(Val(data_row3.Item("sub2"))), Val(Val(data_row3.Item("trem35"))))
                            If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                ' This branch runs alone, so row_r begins at -1 and the first
                                ' listed item fills row 0.
                                row_r = row_r + 1
                                'رقم الصنف

                                DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                ' Column54 shows mnumber here even when the item matched through
                                ' trem10 or trem11. In all-units mode, the matched number then
                                ' appears only on that unit's own row, if that row is listed.
                                DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("mnumber")
                                'اسم الصنف
                                DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                'الكمية
                                DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                'الوحدة

                                DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite1")

                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                        .Value = Val(data_row3.Item("pro1"))
                                    End With
                                Else
                                    ' Example: pricing = 1 and pro1 = '0.0' give Val = 0 and a 0
                                    ' price.
                                    If Val(data_row3.Item("pro1")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            ' Same rule. Example: mmed_ii = 20 and pro1 = 50 give
                                            ' 30.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro1"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                        .Value = Val(data_row3.Item("pro2"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro2")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            ' Example: mmed_ii = 110 and pro2 = 20 give 110 + 22 =
                                            ' 132.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro2"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                        .Value = Val(data_row3.Item("pro3"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro3")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            ' Example: mmed_ii = 32 and pro3 = 25 give 32 + 8 =
                                            ' 40.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro3"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column7")
                                        .Value = Val(data_row3.Item("pro4"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro4")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column7")
                                            ' Example: mmed_ii = 150 and pro4 = -10 give 150 - 15
                                            ' = 135.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro4"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column8")
                                        .Value = Val(data_row3.Item("pro5"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro5")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column8")
                                            ' Example: mmed_ii = 4 and pro5 = 75 give 4 + 3 = 7.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro5"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                        .Value = Val(data_row3.Item("pro6"))
                                    End With
                                Else
                                    If Val(data_row3.Item("pro6")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column9")
                                            ' Example: mmed_ii = 66 and pro6 = 50 give 66 + 33 =
                                            ' 99.
                                            .Value = mmed_ii + ((Val(data_row3.Item("pro6"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                ' The extra unit rows are nested inside the first-unit stock test
                                ' here too.
                                If ComboBox2.Text = "كل الوحدات" Then
                                    unt_i = 2
                                    ' This call replaces the first unit's values, so the
                                    ' first-unit row is already complete above it.
                                    get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                    ' The second unit passes or fails this test on its own
                                    ' quantity.
                                    If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                        ' Each extra unit row is added one at a time, keeping the
                                        ' first, second and third units together per item.
                                        DataGridView1.Rows.Add()
                                        ' The appended row adds to the supply, and row_r writes
                                        ' the earliest blank row.
                                        row_r = row_r + 1
                                        DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                        ' trem10 marks the second unit, so a Label10 match found
                                        ' through trem10 shows its number on this row.
                                        DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")


                                        'اسم الصنف
                                        DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                        'الكمية
                                        DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                        'الوحدة
                                        DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                .Value = Val(data_row3.Item("trem12"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem12")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    ' Example: mmed_ii = 28 and trem12 = 25 give 28 + 7
                                                    ' = 35.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem12"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                .Value = Val(data_row3.Item("trem13"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem13")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column5")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column5")

                                                    ' Example: mmed_ii = 240 and trem13 = 5 give 240 +
                                                    ' 12 = 252.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem13"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")
                                                .Value = Val(data_row3.Item("trem14"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem14")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column6")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column6")
                                                    ' Example: mmed_ii = 17 and trem14 = 100 give 17 +
                                                    ' 17 = 34.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem14"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")

                                                .Value = Val(data_row3.Item("trem15"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem15")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column7")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column7")

                                                    ' Example: mmed_ii = 52 and trem15 = 25 give 52 + 13
                                                    ' = 65.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem15"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")

                                                .Value = Val(data_row3.Item("trem16"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem16")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column8")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column8")

                                                    ' Example: mmed_ii = 130 and trem16 = 10 give 130 +
                                                    ' 13 = 143.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem16"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")

                                                .Value = Val(data_row3.Item("trem17"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem17")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column9")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column9")

                                                    ' Example: mmed_ii = 3 and trem17 = 200 give 3 + 6 =
                                                    ' 9.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem17"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                    End If
                                    ' The unit 3 stock test is independent of whether the unit 2
                                    ' row was listed.
                                    unt_i = 3
                                    ' The unit 3 call comes after the whole unit 2 block, so the
                                    ' unit 2 row used its own base.
                                    get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                                    ' Under RadioButton2 this always passes, so every listed first
                                    ' unit is followed by its second and third rows.
                                    If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                        DataGridView1.Rows.Add()
                                        row_r = row_r + 1
                                        DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                        ' trem11 marks the third unit, so a Label10 match found
                                        ' through trem11 shows its number on this row.
                                        DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")


                                        'اسم الصنف
                                        DataGridView1.Rows(row_r).Cells("Column30").Value = ""
                                        'الكمية
                                        DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                        'الوحدة
                                        DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")

                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column4")
                                                .Value = Val(data_row3.Item("trem18"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem18")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column4")
                                                    ' Example: mmed_ii = 160 and trem18 = 25 give 160 +
                                                    ' 40 = 200.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem18"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column5")
                                                .Value = Val(data_row3.Item("trem19"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem19")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column5")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column5")

                                                    ' Example: mmed_ii = 11 and trem19 = 100 give 11 +
                                                    ' 11 = 22.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem19"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column6")

                                                .Value = Val(data_row3.Item("trem20"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem20")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column6")

                                                    ' Example: mmed_ii = 84 and trem20 = 25 give 84 + 21
                                                    ' = 105.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem20"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column7")
                                                .Value = Val(data_row3.Item("trem21"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem21")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column7")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column7")
                                                    ' Example: mmed_ii = 1.5 and trem21 = 50 give 1.5 +
                                                    ' 0.75 = 2.25.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem21"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column8")
                                                .Value = Val(data_row3.Item("trem22"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem22")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column8")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column8")
                                                    ' Example: mmed_ii = 350 and trem22 = 4 give 350 +
                                                    ' 14 = 364.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem22"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                        '-----------------------------------------------------------
                                        If data_row3.Item("pricing") = 0 Then
                                            With DataGridView1.Rows(row_r).Cells("Column9")
                                                .Value = Val(data_row3.Item("trem23"))
                                            End With
                                        Else
                                            If Val(data_row3.Item("trem23")) = 0 Then
                                                With DataGridView1.Rows(row_r).Cells("Column9")
                                                    .Value = 0
                                                End With
                                            Else
                                                With DataGridView1.Rows(row_r).Cells("Column9")
                                                    ' Example: mmed_ii = 48 and trem23 = -50 give 48 -
                                                    ' 24 = 24.
                                                    .Value = mmed_ii + ((Val(data_row3.Item("trem23"))) * mmed_ii) / 100
                                                End With
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        ElseIf ComboBox2.Text = "الوحدة الثانية" Then
                            ' In second-unit-only mode the row carries the item name and trem10.
                            unt_i = 2
                            ' Only the second unit is queried for this label match.
                            get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))

                            ' At most one row is written per matched item, so the rows added
                            ' before the loop are enough.
                            If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                row_r = row_r + 1
                                DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                ' Column54 shows trem10 here even when the label matched mnumber
                                ' or trem11.
                                DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem10")


                                'اسم الصنف
                                DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                'الكمية
                                DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                'الوحدة
                                DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite2")

                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                        .Value = Val(data_row3.Item("trem12"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem12")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            ' Example: mmed_ii = 13 and trem12 = 100 give 13 + 13
                                            ' = 26.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem12"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column5")

                                        .Value = Val(data_row3.Item("trem13"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem13")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column5")

                                            ' Example: mmed_ii = 72 and trem13 = 12.5 give 72 + 9
                                            ' = 81.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem13"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                        .Value = Val(data_row3.Item("trem14"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem14")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            ' Example: mmed_ii = 30 and trem14 = 30 give 30 + 9 =
                                            ' 39.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem14"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column7")

                                        .Value = Val(data_row3.Item("trem15"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem15")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            ' Example: mmed_ii = 100 and trem15 = 0.25 give 100 +
                                            ' 0.25 = 100.25.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem15"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column8")

                                        .Value = Val(data_row3.Item("trem16"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem16")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            ' Example: mmed_ii = 56 and trem16 = 25 give 56 + 14 =
                                            ' 70.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem16"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                        .Value = Val(data_row3.Item("trem17"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem17")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            ' Example: mmed_ii = 20 and trem17 = 35 give 20 + 7 =
                                            ' 27.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem17"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                            End If


                        ElseIf ComboBox2.Text = "الوحدة الثالثة" Then
                            ' In third-unit-only mode the row carries the item name and trem11.
                            unt_i = 3
                            ' Only the third unit is queried for this label match.
                            get_qqq1(Val(data_row3.Item("trem34")), Val(data_row3.Item("trem41")), Val(data_row3.Item("trem42")), Val(data_row3.Item("trem43")), Val(data_row3.Item("trem44")), Val(data_row3.Item("trem45")), Val(data_row3.Item("trem46")), Val(data_row3.Item("trem47")), Val(data_row3.Item("trem48")), Val(data_row3.Item("trem49")), Val(data_row3.Item("trem50")), Val(data_row3.Item("trem51")), Val(data_row3.Item("trem52")), Val(data_row3.Item("trem53")), Val(Val(data_row3.Item("trem55"))), Val(data_row3.Item("trem55")), Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")), Val(data_row3.Item("trem35")))
                            ' This mode also writes at most one row per matched item, so the rows
                            ' added before the loop cover it.
                            If RadioButton2.Checked = True Or (RadioButton1.Checked = True And qqq_i > 0) Then
                                row_r = row_r + 1
                                DataGridView1.Rows(row_r).Cells("Column53").Value = True
                                ' Column54 shows trem11 here even when the label matched mnumber
                                ' or trem10.
                                DataGridView1.Rows(row_r).Cells("Column54").Value = data_row3.Item("trem11")


                                'اسم الصنف
                                DataGridView1.Rows(row_r).Cells("Column30").Value = data_row3.Item("mname")
                                'الكمية
                                DataGridView1.Rows(row_r).Cells("Column1").Value = qqq_i
                                'الوحدة
                                DataGridView1.Rows(row_r).Cells("Column2").Value = data_row3.Item("unite3")

                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column4")
                                        .Value = Val(data_row3.Item("trem18"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem18")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column4")
                                            ' Example: mmed_ii = 76 and trem18 = 25 give 76 + 19 =
                                            ' 95.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem18"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column5")
                                        .Value = Val(data_row3.Item("trem19"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem19")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column5")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column5")

                                            ' Example: mmed_ii = 500 and trem19 = 1.5 give 500 +
                                            ' 7.5 = 507.5.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem19"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column6")
                                        .Value = Val(data_row3.Item("trem20"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem20")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column6")
                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column6")

                                            ' Example: mmed_ii = 9 and trem20 = 100 give 9 + 9 =
                                            ' 18.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem20"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column7")

                                        .Value = Val(data_row3.Item("trem21"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem21")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column7")

                                            ' Example: mmed_ii = 125 and trem21 = 20 give 125 + 25
                                            ' = 150.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem21"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column8")

                                        .Value = Val(data_row3.Item("trem22"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem22")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column8")

                                            ' Example: mmed_ii = 26 and trem22 = 50 give 26 + 13 =
                                            ' 39.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem22"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                                '-----------------------------------------------------------
                                If data_row3.Item("pricing") = 0 Then
                                    With DataGridView1.Rows(row_r).Cells("Column9")

                                        .Value = Val(data_row3.Item("trem23"))
                                    End With
                                Else
                                    If Val(data_row3.Item("trem23")) = 0 Then
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            .Value = 0
                                        End With
                                    Else
                                        With DataGridView1.Rows(row_r).Cells("Column9")

                                            ' Example: mmed_ii = 38 and trem23 = 50 give 38 + 19 =
                                            ' 57.
                                            .Value = mmed_ii + ((Val(data_row3.Item("trem23"))) * mmed_ii) / 100
                                        End With
                                    End If
                                End If
                            End If
                        End If
                        ' Progress counts every matched row, listed or not.
                        Sppr(i, kk3)
                        ProgressBar1.Value = ppr
                    Next

                End If
            End If
            ' Row colouring and numbering run once, after whichever branch filled the grid. An
            ' exception skips both, leaving the rows written so far uncoloured and unnumbered.
            coloring_rows_DataGridView(DataGridView1)
            ' Both helpers receive the grid itself and run only after the last row of the chosen
            ' branch has been written.
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' Any failure, whether in the database, a type conversion or a grid index, ends the
            ' fill at that point. Rows written before it stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4173")
        Finally
            ' The bar is reset here on every exit, whether normal or after the message box.
            ProgressBar1.Value = 0

        End Try
    End Sub

    ' Applies the same pricing rule as the other unit rows: a plain price when pricing is 0,
    ' otherwise a percentage on mmed_ii, with a zero percentage giving a zero price.
    Private Function unit_price(ByVal pricing As Object, ByVal v As Object) As Double
        ' pricing is Object, so this comparison is late-bound: a numeric 0 and the text '0' both
        ' take the plain-price path. Example: pricing 0 and v '12.5' return 12.5.
        If pricing = 0 Then Return Val(v)
        ' A zero or non-numeric v returns 0 before the formula is reached. Example: with pricing 1
        ' and v '', the price is 0 rather than mmed_ii.
        If Val(v) = 0 Then Return 0
        ' mmed_ii is read when the function runs, so a caller must call it after the get_qqq1 call
        ' for the unit being priced. Example: mmed_ii = 50 and v = 20 give 50 + 1000 / 100 = 60.
        Return mmed_ii + (Val(v) * mmed_ii) / 100
    End Function
End Class
