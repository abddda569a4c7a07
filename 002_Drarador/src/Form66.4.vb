' Completes a line of an item grid after the user finishes editing a cell. The typed code or name
' is looked up in treetable1, and on a single match the row's name, trem1 text, unit choices and
' store column are filled in. Editing column 0 tries exact matches on mnumber, trem10 and trem11,
' then the same three fields as substring searches, and picks unite1, unite2 or unite3 by which
' field matched. Editing column 1 or 2 searches by name, trem1 or code, depending on bas138 and
' bnshow. When a search is not unique, the grid is disabled and Panel3 opens with the search text
' in TextBox10. Form-level fields such as uu, ron, mow_data1_row, wd3, stor11 and data_set1 are
' shared with the rest of the class.
Imports System.Data.SqlClient
Partial Public Class Form66
    Inherits Form


    ''' <summary>
    ''' Every path runs inside one Try, so any failure is reported in a message box instead of
    ''' escaping the event: a failed query, a null cell read with ToString, or a DBNull unit
    ''' compared to a string.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' h1 holds the column 0 text for the code-based queries in the column 1/2 branch; it stays
        ' Nothing if bas138 is neither 0 nor 1 or if the read fails.
        Dim h1 As String
        Try


            Dim C1, C2 As String
            Dim X, rowindex1 As Integer

            ' X decides which branch runs; if there is no current cell, 4 is used, which sends
            ' control to the final Else branch.
            Try
                X = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
                X = 4
            End Try
            ' ron keeps the edited row for mow_data1_row, which the popup and label code read
            ' later; both ron and uu fall back to row 0 when there is no current row.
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

            ' A row whose code, name and trem1 cells are all blank is left untouched, so leaving
            ' an empty new row triggers no lookup.
            If DataGridView1.Item(0, uu).Value = "" And DataGridView1.Item(1, uu).Value = "" And DataGridView1.Item(2, uu).Value = "" Then Exit Sub

            ' Val turns a blank or non-numeric quantity into 0, which is replaced with 1; for
            ' example "abc" becomes 1, while "2.5" is kept.
            If Val(DataGridView1.Item(3, uu).Value) = 0 Then
                DataGridView1.Item(3, uu).Value = 1
            End If
            C1 = ""
            C2 = ""
            ' A cell whose Value is Nothing makes ToString throw, so C1 simply stays "" and the X
            ' = 0 lookup is skipped.
            Try
                C1 = DataGridView1.Item(0, uu).Value.ToString
            Catch ex As Exception
                If C1 = Nothing Then C1 = ""

            End Try
            ' bas138 selects which column is the search text: column 1 when it is 0, column 2 when
            ' it is 1. If that cell is Nothing, C2 stays "" and the column 1/2 lookup is skipped.
            Try
                If bas138 = 0 Then
                    C2 = DataGridView1.Item(1, uu).Value.ToString
                    h1 = DataGridView1.Item(0, uu).Value.ToString
                ElseIf bas138 = 1 Then
                    C2 = DataGridView1.Item(2, uu).Value.ToString
                    h1 = DataGridView1.Item(0, uu).Value.ToString

                End If
            Catch ex As Exception
                If C2 = Nothing Then C2 = ""

            End Try

            ' Column 0 holds the item code, so an edit there starts the code lookup chain.
            If X = 0 Then
                If C1 <> "" Then

                    Dim combo_cat, combo4, combo5 As DataGridViewComboBoxCell
                    combo_cat = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                    ' SQL AND binds tighter than OR, so this matches mnumber = C1 whose mchek is
                    ' either '1' or '6'. The later queries accept only mchek = 1.
                    strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @C1 or mchek = '6' and mnumber = @C1"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@C1", C1)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    ' rowindex1 is the last row index: 0 means exactly one match, a positive value
                    ' means several, and -1 means none. For example, 3 rows give 2.
                    rowindex1 = data_set1.Tables(0).Rows.Count - 1
                    Try
                        ' wd3 is the unit already chosen in column 4, read before the item list is
                        ' cleared so that it can be kept if the new item offers it.
                        wd3 = DataGridView1.Item(4, uu).Value.ToString
                    Catch ex As Exception
                        wd3 = ""
                    End Try
                    combo_cat.Items.Clear()
                    ' Only a unique match fills the row. Any other count moves on to the trem10
                    ' exact search.
                    If rowindex1 = 0 Then

                        data_row1 = data_set1.Tables(0).Rows(rowindex1)
                        combo_cat.Items.Add(data_row1.Item("unite1"))
                        ' unite1 is always offered; unite2 and unite3 are added only when
                        ' non-empty, so the list has one to three entries.
                        If data_row1.Item("unite2") <> "" Then combo_cat.Items.Add(data_row1.Item("unite2"))
                        If data_row1.Item("unite3") <> "" Then combo_cat.Items.Add(data_row1.Item("unite3"))
                        combo_cat.Dispose()
                        ' The previous unit is kept if it is one of this item's units; otherwise
                        ' the combo falls back to unite1.
                        If wd3 = data_row1.Item("unite1") Then
                            combo_cat.Value = data_row1.Item("unite1")
                        ElseIf wd3 = data_row1.Item("unite2") Then
                            If data_row1.Item("trem10") = "" Then
                                combo_cat.Value = data_row1.Item("unite2")
                            Else
                                combo_cat.Value = data_row1.Item("unite2")
                            End If
                        ElseIf wd3 = data_row1.Item("unite3") Then
                            If data_row1.Item("trem11") = "" Then
                                combo_cat.Value = data_row1.Item("unite3")
                            Else
                                combo_cat.Value = data_row1.Item("unite3")
                            End If
                        Else
                            combo_cat.Value = data_row1.Item("unite1")
                        End If
                        DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                        DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                        ' stor11 is the store last chosen in column 5; it fills the store cell
                        ' only when that cell is empty, so a store set by hand is not overwritten.
                        If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                    Else

                        combo4 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                        ' A code that equals an item's trem10 identifies that item in its second
                        ' unit, so on a unique match the combo is set to unite2.
                        strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @C1 "
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@C1", C1)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        rowindex1 = data_set1.Tables(0).Rows.Count - 1
                        combo4.Items.Clear()
                        If rowindex1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(rowindex1)
                            combo4.Dispose()
                            combo4.Items.Add(data_row1.Item("unite1"))
                            If data_row1.Item("unite2") <> "" Then combo4.Items.Add(data_row1.Item("unite2"))
                            If data_row1.Item("unite3") <> "" Then combo4.Items.Add(data_row1.Item("unite3"))
                            combo4.Value = data_row1.Item("unite2")
                            DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                            DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                            If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                        Else
                            combo5 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                            ' A code that equals trem11 identifies the item in its third unit, so
                            ' a unique match selects unite3.
                            strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @C1 "
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@C1", C1)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            rowindex1 = data_set1.Tables(0).Rows.Count - 1
                            combo5.Items.Clear()
                            If rowindex1 = 0 Then

                                data_row1 = data_set1.Tables(0).Rows(rowindex1)
                                combo5.Dispose()
                                combo5.Items.Add(data_row1.Item("unite1"))
                                If data_row1.Item("unite2") <> "" Then combo5.Items.Add(data_row1.Item("unite2"))
                                If data_row1.Item("unite3") <> "" Then combo5.Items.Add(data_row1.Item("unite3"))
                                combo5.Value = data_row1.Item("unite3")
                                DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                                DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                                If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                            Else

                                Dim combo432 As DataGridViewComboBoxCell

                                combo432 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                ' No exact match was found, so mnumber is searched as a substring.
                                ' On a unique hit, column 0 is replaced with the full mnumber and
                                ' unite1 is selected.
                                strSQL1 = "select * from treetable1 where mnumber like '%' + @C1 + '%' and mchek = 1 "
                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@C1", C1)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                rowindex1 = data_set1.Tables(0).Rows.Count - 1
                                combo432.Items.Clear()
                                If rowindex1 = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(rowindex1)
                                    DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")

                                    DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                                    DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                                    combo432.Dispose()
                                    combo432.Items.Add(data_row1.Item("unite1"))
                                    If data_row1.Item("unite2") <> "" Then combo432.Items.Add(data_row1.Item("unite2"))
                                    If data_row1.Item("unite3") <> "" Then combo432.Items.Add(data_row1.Item("unite3"))
                                    combo432.Value = data_row1.Item("unite1")
                                    If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                                Else
                                    ' Several partial matches can't be resolved here. The grid is
                                    ' disabled and Panel3 is opened so the user can choose, and
                                    ' the method exits before the labels are updated.
                                    If rowindex1 > 0 Then

                                        mow_data1_row = ron
                                        DataGridView1.Enabled = False

                                        Panel3.Visible = True
                                        Panel3.BringToFront()
                                        If mow_data1_row <= 0 Then
                                            ' For row 0 the popup store comes from the row's own
                                            ' column 5; for a later row it comes from the row
                                            ' above. For example, editing row 3 shows row 2's
                                            ' store.
                                            ComboBox1.Text = DataGridView1.Item(5, mow_data1_row).Value
                                        Else
                                            ComboBox1.Text = DataGridView1.Item(5, mow_data1_row - 1).Value
                                        End If

                                        ' Panel3 is centred on the form; for a form 600 high and a
                                        ' panel 200 high, Top = 300 - 100 = 200.
                                        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                        Panel3.Select()
                                        ' drd = 1 marks that the popup was opened from this
                                        ' handler. TextBox10 receives the typed text as its
                                        ' initial search.
                                        drd = 1
                                        TextBox10.Select()
                                        TextBox10.Text = C1
                                        Exit Sub

                                    ElseIf rowindex1 < 0 Then
                                        Dim combo43 As DataGridViewComboBoxCell

                                        combo43 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                        strSQL1 = "select * from treetable1 where trem10 like '%' + @C1 + '%' and mchek = 1"
                                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@C1", C1)
                                        data_set1 = New DataSet
                                        data_adapter1.Fill(data_set1)
                                        rowindex1 = data_set1.Tables(0).Rows.Count - 1
                                        combo43.Items.Clear()
                                        If rowindex1 = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(rowindex1)
                                            DataGridView1.Item(0, uu).Value = data_row1.Item("trem10")
                                            DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                                            DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                                            combo43.Dispose()
                                            combo43.Items.Add(data_row1.Item("unite1"))
                                            If data_row1.Item("unite2") <> "" Then combo43.Items.Add(data_row1.Item("unite2"))
                                            If data_row1.Item("unite3") <> "" Then combo43.Items.Add(data_row1.Item("unite3"))
                                            combo43.Value = data_row1.Item("unite2")
                                            If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                                        Else

                                            If rowindex1 > 0 Then

                                                mow_data1_row = ron
                                                DataGridView1.Enabled = False

                                                Panel3.Visible = True
                                                Panel3.BringToFront()
                                                If mow_data1_row <= 0 Then
                                                    ComboBox1.Text = DataGridView1.Item(5, mow_data1_row).Value
                                                Else
                                                    ComboBox1.Text = DataGridView1.Item(5, mow_data1_row - 1).Value
                                                End If

                                                Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                Panel3.Select()
                                                drd = 1
                                                TextBox10.Select()
                                                TextBox10.Text = C1
                                                Exit Sub

                                            ElseIf rowindex1 < 0 Then
                                                Dim combo431 As DataGridViewComboBoxCell

                                                combo431 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                ' This is the last step of the chain: a substring
                                                ' search on trem11, where a unique hit writes the
                                                ' full trem11 into column 0 and selects unite3.
                                                strSQL1 = "select * from treetable1 where trem11 like '%' + @C1 + '%' and mchek = 1 "
                                                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@C1", C1)
                                                data_set1 = New DataSet
                                                data_adapter1.Fill(data_set1)
                                                rowindex1 = data_set1.Tables(0).Rows.Count - 1
                                                combo431.Items.Clear()
                                                If rowindex1 = 0 Then

                                                    data_row1 = data_set1.Tables(0).Rows(rowindex1)
                                                    DataGridView1.Item(0, uu).Value = data_row1.Item("trem11")
                                                    DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                                                    DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                                                    combo431.Dispose()
                                                    combo431.Items.Add(data_row1.Item("unite1"))
                                                    If data_row1.Item("unite2") <> "" Then combo431.Items.Add(data_row1.Item("unite2"))
                                                    If data_row1.Item("unite3") <> "" Then combo431.Items.Add(data_row1.Item("unite3"))
                                                    combo431.Value = data_row1.Item("unite3")
                                                    If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11

                                                Else

                                                    ' Here both zero and several trem11 matches open the
                                                    ' popup, so a code found nowhere still ends with
                                                    ' Panel3 showing the typed text.
                                                    mow_data1_row = ron
                                                    DataGridView1.Enabled = False

                                                    Panel3.Visible = True
                                                    Panel3.BringToFront()
                                                    If mow_data1_row <= 0 Then
                                                        ComboBox1.Text = DataGridView1.Item(5, mow_data1_row).Value
                                                    Else
                                                        ComboBox1.Text = DataGridView1.Item(5, mow_data1_row - 1).Value
                                                    End If

                                                    Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                    Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                    Panel3.Select()
                                                    drd = 1
                                                    TextBox10.Select()
                                                    TextBox10.Text = C1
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
            ElseIf X = 1 Or X = 2 Then
                ' Columns 1 and 2 hold the name and the trem1 text; an edit there looks the item
                ' up by that text or by the code in column 0.
                Dim combo_cat As DataGridViewComboBoxCell

                combo_cat = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)


                If C2 <> "" Then

                    If bas138 = 0 Then

                        ' With bas138 = 0, bnshow chooses between an exact name match on C2 and an
                        ' exact match of h1 against any of the three code fields. With bas138 = 1,
                        ' trem1 is matched instead.
                        If bnshow = 1 Then
                            strSQL1 = "select * from treetable1 where mchek = 1 and mname = @C2 "
                        ElseIf bnshow = 0 Then
                            strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @h1 or mchek = 1 and trem10 = @h1 or mchek = 1 and trem11 = @h1 "

                        End If

                    ElseIf bas138 = 1 Then
                        strSQL1 = "select * from treetable1 where mchek = 1 and trem1 = @C2 "

                    End If
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@C2", C2)
                    ' Both parameters are always added, so whichever query was chosen finds its
                    ' own. If(h1, "") passes an empty string when h1 was never set.
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@h1", If(h1, ""))
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    rowindex1 = data_set1.Tables(0).Rows.Count - 1
                    Try
                        wd3 = DataGridView1.Item(4, uu).Value.ToString
                    Catch ex As Exception
                        wd3 = ""
                    End Try
                    combo_cat.Items.Clear()
                    ' On a unique match, the code written into column 0 depends on the unit
                    ' already in column 4. This keeps the code and the unit consistent.
                    If rowindex1 = 0 Then

                        data_row1 = data_set1.Tables(0).Rows(rowindex1)
                        DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                        DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                        combo_cat.Dispose()
                        combo_cat.Items.Add(data_row1.Item("unite1"))
                        If data_row1.Item("unite2") <> "" Then combo_cat.Items.Add(data_row1.Item("unite2"))
                        If data_row1.Item("unite3") <> "" Then combo_cat.Items.Add(data_row1.Item("unite3"))
                        If wd3 = data_row1.Item("unite1") Then
                            DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                            combo_cat.Value = data_row1.Item("unite1")
                        ElseIf wd3 = data_row1.Item("unite2").ToString.Trim Then
                            If data_row1.Item("trem10") <> "" Then
                                DataGridView1.Item(0, uu).Value = data_row1.Item("trem10")
                            Else
                                DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                            End If
                            combo_cat.Value = data_row1.Item("unite2")
                        ElseIf wd3 = data_row1.Item("unite3") Then
                            ' A unite3 unit writes trem11 when its trimmed value is non-empty,
                            ' otherwise mnumber. Any other unit resets column 0 to mnumber and the
                            ' combo to unite1.
                            If data_row1.Item("trem11").ToString.Trim <> "" Then
                                DataGridView1.Item(0, uu).Value = data_row1.Item("trem11")
                            Else
                                DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                            End If
                            combo_cat.Value = data_row1.Item("unite3")
                        Else

                            DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                            combo_cat.Value = data_row1.Item("unite1")

                        End If

                        If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                    Else

                        ' With no unique exact match, the search widens to substrings: the name
                        ' contains C2 when bas138 = 0 and bnshow = 1; in the other cases mnumber
                        ' contains h1.
                        If bas138 = 0 Then

                            If bnshow = 1 Then
                                strSQL1 = "select * from treetable1 where mname like '%' + @C2 + '%' and mchek = 1 "
                            ElseIf bnshow = 0 Then
                                strSQL1 = "select * from treetable1 where mnumber like '%' + @h1 + '%' and mchek = 1 "

                            End If
                        ElseIf bas138 = 1 Then
                            strSQL1 = "select * from treetable1 where mnumber like '%' + @h1 + '%' and mchek = 1 "

                        End If
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@C2", C2)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@h1", If(h1, ""))
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        rowindex1 = data_set1.Tables(0).Rows.Count - 1
                        Try
                            wd3 = DataGridView1.Item(4, uu).Value.ToString
                        Catch ex As Exception
                            wd3 = ""
                        End Try
                        combo_cat.Items.Clear()
                        If rowindex1 = 0 Then

                            data_row1 = data_set1.Tables(0).Rows(rowindex1)
                            ' Column 0 is first set to mnumber and then replaced by trem10 or
                            ' trem11 below only when the kept unit calls for it.
                            DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                            DataGridView1.Item(1, uu).Value = data_row1.Item("mname")
                            DataGridView1.Item(2, uu).Value = data_row1.Item("trem1")
                            combo_cat.Dispose()
                            combo_cat.Items.Add(data_row1.Item("unite1"))

                            If data_row1.Item("unite2") <> "" Then combo_cat.Items.Add(data_row1.Item("unite2"))
                            If data_row1.Item("unite3") <> "" Then combo_cat.Items.Add(data_row1.Item("unite3"))
                            ' An empty previous unit is treated like unite1, the item's base unit.
                            If wd3 = "" Then

                                DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                                combo_cat.Value = data_row1.Item("unite1")

                            ElseIf wd3 = data_row1.Item("unite1") Then
                                DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                                combo_cat.Value = data_row1.Item("unite1")
                            ElseIf wd3 = data_row1.Item("unite2") Then
                                If data_row1.Item("trem10").ToString.Trim <> "" Then
                                    DataGridView1.Item(0, uu).Value = data_row1.Item("trem10")
                                Else
                                    DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                                End If
                                combo_cat.Value = data_row1.Item("unite2")
                            ElseIf wd3 = data_row1.Item("unite3") Then
                                If data_row1.Item("trem11").ToString.Trim <> "" Then
                                    DataGridView1.Item(0, uu).Value = data_row1.Item("trem11")
                                Else
                                    DataGridView1.Item(0, uu).Value = data_row1.Item("mnumber")
                                End If
                                combo_cat.Value = data_row1.Item("unite3")
                            Else
                                ' A unit of another product is reset to unite1.
                                combo_cat.Value = data_row1.Item("unite1")
                            End If
                            If DataGridView1.Item(5, uu).Value = "" Then DataGridView1.Item(5, uu).Value = stor11
                        Else

                            ' Zero or several substring matches both open Panel3. This time
                            ' TextBox10 receives C2, the name or trem1 text, rather than the code.
                            mow_data1_row = ron
                            DataGridView1.Enabled = False

                            Panel3.Visible = True
                            Panel3.BringToFront()
                            If mow_data1_row <= 0 Then
                                ComboBox1.Text = DataGridView1.Item(5, mow_data1_row).Value
                            Else
                                ComboBox1.Text = DataGridView1.Item(5, mow_data1_row - 1).Value
                            End If

                            Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                            Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                            Panel3.Select()
                            drd = 1
                            TextBox10.Select()
                            TextBox10.Text = C2
                            Exit Sub

                        End If
                    End If
                End If

            Else

                ' In VB, And binds tighter than Or, and X > 1 always holds here because column
                ' indexes are not negative and X is not 0, 1 or 2. The test is therefore true when
                ' row mow_data1_row lacks a code or a name.
                If (X > 1 And DataGridView1.Item(0, mow_data1_row).Value = "" Or X > 1 And DataGridView1.Item(1, mow_data1_row).Value = "" Or X > 1 And DataGridView1.Item(2, mow_data1_row).Value = "" And DataGridView1.Item(0, mow_data1_row).Value = "") Then


                    ' An incomplete row sends focus back to the first row's code cell, or to the
                    ' name cell when Column1 is hidden, and exits before the labels are updated.
                    mow_data1_row = ron
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    If Column1.Visible = True Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")

                    Else
                        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")

                    End If
                    Exit Sub
                End If
            End If

            ' The labels show the name and code of row mow_data1_row. Outside the popup and
            ' incomplete-row branches, that field keeps the value set before this edit.
            Label4.Text = DataGridView1.Item(1, mow_data1_row).Value
            Label7.Text = DataGridView1.Item(0, mow_data1_row).Value
            ' After a store is picked in column 5, it is remembered in stor11 and becomes the
            ' default that later lookups put into empty store cells.
            If X = 5 Then
                stor11 = DataGridView1.Item(5, mow_data1_row).Value
            End If

        Catch ex As Exception
            ' The fixed caption code identifies this handler as the source of the message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2801")
        End Try

    End Sub

End Class
