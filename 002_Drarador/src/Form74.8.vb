' Handles the end of an edit in the item grid, DataGridView4. A code or name typed into a row is
' looked up in treetable1, and the row's code, name and unit list are filled in. A code typed into
' column 0 is tried against exact mnumber, trem10 and trem11 matches, then partial mnumber, trem10
' and mname matches. A name typed into column 1 is tried as an exact name, then as a partial one.
' A single match fills the row. A missing or ambiguous match records the row in mow_data1_row,
' disables the grid and opens the GroupBox3 search panel with TextBox10 prefilled. Control then
' reaches label 11, which recomputes the row's amount and the grid total before calling refdata,
' unless a branch has already returned. The queries reuse the shared fields strSQL1,
' data_adapter1, data_set1 and data_row1, and each new query overwrites them.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after any cell of DataGridView4 leaves edit mode. The edited column is stored in zx and
    ''' the edited row in uu4, and every later step reads and writes that one row. Columns 2 and 4
    ''' are multiplied into column 5, and column 5 is summed into the total.
    ''' </summary>
    Private Sub DataGridView4_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView4.CellEndEdit
        Dim hh As Integer
        Try
            glbo = 1
            zx = DataGridView4.CurrentCell.ColumnIndex
            ' The row index is kept twice. ron is a string and is the value copied into
            ' mow_data1_row when the search panel opens. uu4 is an integer and is used to index
            ' cells.
            ron = (DataGridView4.CurrentRow.Index).ToString
            uu4 = DataGridView4.CurrentRow.Index
            ' lap_datagridveiw4 is called before the defaults below are applied and before the
            ' cell values are read. Whatever it leaves in the row is therefore what the rest of
            ' this handler sees.
            lap_datagridveiw4()
            ' Val returns 0 for an empty or non-numeric cell, so a blank column 2 becomes 1. This
            ' also means a column 5 edit later divides by a column 2 value that no longer reads as
            ' zero.
            If Val(DataGridView4.Item(2, uu4).Value) = 0 Then
                DataGridView4.Item(2, uu4).Value = 1
            End If
            If Val(DataGridView4.Item(4, uu4).Value) = 0 Then
                DataGridView4.Item(4, uu4).Value = 0
            End If
            If Val(DataGridView4.Item(5, uu4).Value) = 0 Then
                DataGridView4.Item(5, uu4).Value = 0
            End If
            ' An empty Column47 combo takes the text currently in ComboBox2, so each edited row
            ' inherits the form-level selection.
            Dim psone As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column47")
            If CStr(psone.Value) = "" Then
                psone.Dispose()
                psone.Value = ComboBox2.Text
            End If
            ' rd and nd are cleared before they are read. A failed read then leaves them empty
            ' instead of holding text from an earlier edit.
            rd = ""
            nd = ""

            Try
                ' A cell whose Value is Nothing makes ToString throw. The catch keeps rd empty,
                ' and an empty code sends the column 0 path straight to the search panel.
                rd = DataGridView4.Item(0, uu4).Value.ToString
            Catch ex As Exception
                If rd = Nothing Then
                    rd = ""
                End If
            End Try
            Try
                nd = DataGridView4.Item(1, uu4).Value.ToString
            Catch ex As Exception
                If nd = Nothing Then
                    nd = ""
                End If
            End Try


            ' Only edits of column 0 or column 1 run a lookup. Edits of any other column skip to
            ' the recalculation at label 11.
            If zx = 0 Then

                If rd <> "" Then

                    ' First step of a chain of queries on treetable1, each limited to mchek = 1.
                    ' hh is Rows.Count - 1, so hh = 0 means exactly one row, -1 means none and
                    ' above 0 means several. For example, three rows give hh = 2. Each exact
                    ' lookup moves on to the next query whenever it does not find exactly one row.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @rd "
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    hh = data_set1.Tables(0).Rows.Count - 1
                    If hh = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(hh)
                        ' Column43's item list is rebuilt from the matched row. unite1 is always
                        ' added, and unite2 and unite3 are added only when they are not empty, so
                        ' the list holds one to three units.
                        Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                        lop16.Items.Clear()
                        lop16.Items.Add(data_row1.Item("unite1"))
                        If data_row1.Item("unite2") <> "" Then
                            lop16.Items.Add(data_row1.Item("unite2"))
                        End If
                        If data_row1.Item("unite3") <> "" Then
                            lop16.Items.Add(data_row1.Item("unite3"))
                        End If
                        lop16.Dispose()
                        ' The unit selected depends on which field matched: mnumber selects
                        ' unite1, trem10 selects unite2 and trem11 selects unite3. The exact
                        ' matches overwrite only the name cell and leave the typed code as
                        ' entered.
                        lop16.Value = data_row1.Item("unite1")
                        DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                    Else
                        strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @rd"
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        hh = data_set1.Tables(0).Rows.Count - 1
                        If hh = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(hh)
                            Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                            lop16.Items.Clear()
                            lop16.Items.Add(data_row1.Item("unite1"))
                            If data_row1.Item("unite2") <> "" Then
                                lop16.Items.Add(data_row1.Item("unite2"))
                            End If
                            If data_row1.Item("unite3") <> "" Then
                                lop16.Items.Add(data_row1.Item("unite3"))
                            End If
                            lop16.Dispose()
                            lop16.Value = data_row1.Item("unite2")

                            DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                        Else
                            strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @rd "
                            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            hh = data_set1.Tables(0).Rows.Count - 1
                            If hh = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(hh)
                                Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                                lop16.Items.Clear()
                                lop16.Items.Add(data_row1.Item("unite1"))
                                If data_row1.Item("unite2") <> "" Then
                                    lop16.Items.Add(data_row1.Item("unite2"))
                                End If
                                If data_row1.Item("unite3") <> "" Then
                                    lop16.Items.Add(data_row1.Item("unite3"))
                                End If
                                lop16.Dispose()
                                lop16.Value = data_row1.Item("unite3")
                                DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                            Else
                                ' The partial searches also write the matched field back into
                                ' column 0. A fragment of a code is therefore replaced by the full
                                ' stored value.
                                strSQL1 = "select * from treetable1 where mnumber like '%' + @rd + '%' and mchek = 1 "
                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                                data_set1 = New DataSet
                                data_adapter1.Fill(data_set1)
                                hh = data_set1.Tables(0).Rows.Count - 1
                                If hh = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(hh)
                                    DataGridView4.Item(0, uu4).Value = data_row1.Item("mnumber")
                                    DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")

                                    Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                                    lop16.Items.Clear()
                                    lop16.Items.Add(data_row1.Item("unite1"))
                                    If data_row1.Item("unite2") <> "" Then
                                        lop16.Items.Add(data_row1.Item("unite2"))
                                    End If
                                    If data_row1.Item("unite3") <> "" Then
                                        lop16.Items.Add(data_row1.Item("unite3"))
                                    End If
                                    lop16.Dispose()
                                    lop16.Value = data_row1.Item("unite1")
                                Else
                                    ' Several partial mnumber matches open the search panel. The
                                    ' grid is disabled and TextBox10 is prefilled with the typed
                                    ' text, so the user picks a row from the panel. Exit Sub skips
                                    ' the recalculation, which leaves the total as it was.
                                    If hh > 0 Then
                                        mow_data1_row = ron
                                        DataGridView4.Enabled = False
                                        GroupBox3.Visible = True
                                        GroupBox3.BringToFront()

                                        ' GroupBox3 is centred on the form by subtracting half its
                                        ' size from half the form's size. For example, a form
                                        ' height of 600 and a box height of 200 give Top = 200.
                                        GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                        GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                        GroupBox3.Select()
                                        TextBox10.Select()
                                        TextBox10.Text = rd
                                        Exit Sub
                                    ElseIf hh < 0 Then
                                        ' Reached only when the partial mnumber search returned no
                                        ' rows. The same fragment is then tried against trem10.
                                        strSQL1 = "select * from treetable1 where trem10 like '%' + @rd + '%' and mchek = 1"
                                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                                        data_set1 = New DataSet
                                        data_adapter1.Fill(data_set1)
                                        hh = data_set1.Tables(0).Rows.Count - 1
                                        ' A single trem10 match writes the full trem10 value into
                                        ' the code cell and selects unite2.
                                        If hh = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(hh)
                                            DataGridView4.Item(0, uu4).Value = data_row1.Item("trem10")
                                            DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                                            Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                                            lop16.Items.Clear()
                                            lop16.Items.Add(data_row1.Item("unite1"))
                                            If data_row1.Item("unite2") <> "" Then
                                                lop16.Items.Add(data_row1.Item("unite2"))
                                            End If
                                            If data_row1.Item("unite3") <> "" Then
                                                lop16.Items.Add(data_row1.Item("unite3"))
                                            End If
                                            lop16.Dispose()
                                            lop16.Value = data_row1.Item("unite2")
                                            ' The jump goes to label 11 with zx still 0, so only
                                            ' the grid total is recomputed. It also skips the name
                                            ' search that follows this block.
                                            GoTo 11
                                        Else
                                            ' Several trem10 matches open the panel and return,
                                            ' the same as several mnumber matches do.
                                            If hh > 0 Then
                                                mow_data1_row = ron
                                                DataGridView4.Enabled = False
                                                GroupBox3.Visible = True
                                                GroupBox3.BringToFront()

                                                GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                                GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                                GroupBox3.Select()
                                                TextBox10.Select()
                                                TextBox10.Text = rd
                                                Exit Sub
                                            ElseIf hh = 0 Then
                                                strSQL1 = "select * from treetable1 where trem11 like '%' + @rd + '%' and mchek = 1 "
                                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                                                data_set1 = New DataSet
                                                data_adapter1.Fill(data_set1)
                                                hh = data_set1.Tables(0).Rows.Count - 1
                                                If hh = 0 Then
                                                    data_row1 = data_set1.Tables(0).Rows(hh)
                                                    DataGridView4.Item(0, uu4).Value = data_row1.Item("trem11")
                                                    DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                                                    Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                                                    lop16.Items.Clear()
                                                    lop16.Items.Add(data_row1.Item("unite1"))
                                                    If data_row1.Item("unite2") <> "" Then
                                                        lop16.Items.Add(data_row1.Item("unite2"))
                                                    End If
                                                    If data_row1.Item("unite3") <> "" Then
                                                        lop16.Items.Add(data_row1.Item("unite3"))
                                                    End If
                                                    lop16.Dispose()
                                                    lop16.Value = data_row1.Item("unite3")
                                                    GoTo 11
                                                Else
                                                    If hh <> 0 Then
                                                        mow_data1_row = ron
                                                        DataGridView4.Enabled = False
                                                        GroupBox3.Visible = True
                                                        GroupBox3.BringToFront()

                                                        GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                                        GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                                        GroupBox3.Select()
                                                        TextBox10.Select()
                                                        TextBox10.Text = rd
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If

                                        End If
                                    End If
                                    ' Reached when both the partial mnumber and partial trem10
                                    ' searches returned no row and no panel was opened. As a last
                                    ' try, the typed code is matched against item names.
                                    strSQL1 = "select * from treetable1 where mname like '%' + @rd + '%' and mchek = 1 "
                                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@rd", rd)
                                    data_set1 = New DataSet
                                    data_adapter1.Fill(data_set1)
                                    hh = data_set1.Tables(0).Rows.Count - 1
                                    ' A single name match writes back the mnumber and mname and
                                    ' selects unite1, so the code cell holds a real code even
                                    ' though the user typed part of a name.
                                    If hh = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(hh)
                                        DataGridView4.Item(0, uu4).Value = data_row1.Item("mnumber")
                                        DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                                        Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                                        lop16.Items.Clear()
                                        lop16.Items.Add(data_row1.Item("unite1"))
                                        If data_row1.Item("unite2") <> "" Then
                                            lop16.Items.Add(data_row1.Item("unite2"))
                                        End If
                                        If data_row1.Item("unite3") <> "" Then
                                            lop16.Items.Add(data_row1.Item("unite3"))
                                        End If
                                        lop16.Dispose()
                                        lop16.Value = data_row1.Item("unite1")
                                    ElseIf hh <> 0 Then
                                        mow_data1_row = ron
                                        DataGridView4.Enabled = False
                                        GroupBox3.Visible = True
                                        GroupBox3.BringToFront()
                                        GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                                        GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                                        GroupBox3.Select()
                                        TextBox10.Select()
                                        TextBox10.Text = rd

                                    End If
                                End If
                            End If
                        End If
                    End If

                Else
                    ' An empty code opens the panel with an empty search box and returns before
                    ' the total is recomputed.
                    mow_data1_row = ron
                    DataGridView4.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                    GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                    GroupBox3.Select()
                    TextBox10.Select()
                    TextBox10.Text = rd
                    Exit Sub
                End If

            ElseIf zx = 1 Then

                If nd <> "" Then

                    ' Name edits start with an exact mname match. On success both cells are
                    ' rewritten from the stored row and the first unit is selected.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mname = @nd "
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@nd", nd)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    hh = data_set1.Tables(0).Rows.Count - 1
                    If hh = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(hh)
                        DataGridView4.Item(0, uu4).Value = data_row1.Item("mnumber")
                        DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                        Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                        lop16.Items.Clear()
                        lop16.Items.Add(data_row1.Item("unite1"))
                        If data_row1.Item("unite2") <> "" Then
                            lop16.Items.Add(data_row1.Item("unite2"))
                        End If
                        If data_row1.Item("unite3") <> "" Then
                            lop16.Items.Add(data_row1.Item("unite3"))
                        End If
                        lop16.Dispose()
                        lop16.Value = data_row1.Item("unite1")
                    Else
                        ' The partial name search is used when the exact name did not give exactly
                        ' one row, whether it gave none or several.
                        strSQL1 = "select * from treetable1 where mname like '%' + @nd + '%' and mchek = 1 "
                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@nd", nd)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        hh = data_set1.Tables(0).Rows.Count - 1
                        If hh = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(hh)
                            DataGridView4.Item(0, uu4).Value = data_row1.Item("mnumber")
                            DataGridView4.Item(1, uu4).Value = data_row1.Item("mname")
                            Dim lop16 As DataGridViewComboBoxCell = DataGridView4.Rows(uu4).Cells("Column43")
                            lop16.Items.Clear()
                            lop16.Items.Add(data_row1.Item("unite1"))
                            If data_row1.Item("unite2") <> "" Then
                                lop16.Items.Add(data_row1.Item("unite2"))
                            End If
                            If data_row1.Item("unite3") <> "" Then
                                lop16.Items.Add(data_row1.Item("unite3"))
                            End If
                            lop16.Dispose()
                            lop16.Value = data_row1.Item("unite1")
                        ElseIf hh <> 0 Then
                            mow_data1_row = ron
                            DataGridView4.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()
                            GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                            GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                            GroupBox3.Select()
                            TextBox10.Select()
                            TextBox10.Text = nd
                        End If
                    End If
                Else
                    ' Unlike the empty-code path, this one does not exit. The recalculation below
                    ' therefore still runs.
                    mow_data1_row = ron
                    DataGridView4.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    GroupBox3.Top = Me.Height / 2 - GroupBox3.Height / 2
                    GroupBox3.Left = Me.Width / 2 - GroupBox3.Width / 2
                    GroupBox3.Select()
                    TextBox10.Select()
                    TextBox10.Text = nd
                End If

            End If

11:
            ' Per-row arithmetic runs only when column 2, 4 or 5 was edited. After a lookup in
            ' column 0 or 1, only the total is refreshed. Column 5 is set to column 2 times column
            ' 4, rounded through the countn format string and converted back. For example, 3 times
            ' 2.5 stores 7.5.
            If zx = 2 Or zx = 4 Then
                Dim kg As Decimal = Val(DataGridView4.Item(2, uu4).Value) * Val(DataGridView4.Item(4, uu4).Value)
                kg = CDbl(Format(kg, countn))
                DataGridView4.Item(5, uu4).Value = kg
            ElseIf zx = 5 Then
                ' Editing column 5 back-solves column 4 as column 5 divided by column 2. For
                ' example, 10 divided by 4 gives 2.5, formatted with countn. A value that cannot
                ' convert to Decimal throws and ends in the message box.
                Dim hk As Decimal = DataGridView4.Item(5, uu4).Value / DataGridView4.Item(2, uu4).Value
                DataGridView4.Item(4, uu4).Value = CDbl(hk.ToString(countn))
            End If
            Dim s, ss As Decimal
            s = 0
            Dim j, i As Integer
            ' Sums column 5 over rows 0 through cr14, both included. A cell that cannot convert to
            ' Decimal throws, and Label10 then keeps its previous text.
            i = cr14
            For j = 0 To i
                ss = DataGridView4.Rows(j).Cells(5).Value
                s = +s + ss
            Next
            ' The total is shown in the countn format. refdata is called last, after every value
            ' in the row has been set.
            Label10.Text = s.ToString(countn)
            refdata()
        Catch ex As Exception
            ' Any exception in the handler, including a failed database query, ends here as a
            ' message box with a fixed title. Cells already written before the failure keep their
            ' new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2126")
        End Try
    End Sub

End Class
