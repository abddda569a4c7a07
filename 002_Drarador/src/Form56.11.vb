' Matches the product name typed in a grid row against treetable1 rows where mchek = 1, using a
' substring search, whenever the current cell of DataGrid1 changes. A single match is written
' straight into the row. No match, or several, disables the grid and opens a picker: GroupBox8
' with ListBox3 holding names and ListBox9 holding the matching units, or GroupBox3 for the matex1
' check. The picker closes on a double-click, on the Label84/Label120 confirm links or on the
' Label81/Label119 cancel links, and each of these re-enables the grid and puts the cursor back on
' the row; DataGrid3 works the same way through ListBox7 and GroupBox14. Form-level fields carry
' state between events: lin1 is the highest row reached, yy the last handled row, come_from the
' layout ListBox3_DoubleClick fills, and matex1, xxx, xxx1, bbar and matnamex decide which lookups
' run. Paths that reach label 10 set column 4 to column 3 times column 1 and recompute the summary
' labels from the sum of column 4.
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits Form

    ''' <summary>
    ''' Runs in stages: guard checks, the pending existence check, row defaults, then up to four
    ''' name lookups. Each lookup either fills the row and jumps to 10, exits with a picker open, or
    ''' falls through to the next stage. Label 10 recomputes the amount and the totals.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            Dim tot As Decimal
            Dim fla As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim fla1 As Integer = DataGrid1.CurrentCell.RowNumber
            ' Marks DataGrid1 as the target with the column-5 layout, so a later pick in ListBox3
            ' fills this grid that way.
            come_from = 1
            ' yy holds the row handled on the previous pass. Moving to a different row raises xxx,
            ' which arms the lookup near the end of the method once for that row.
            If yy <> fla1 Then
                xxx = 1
            End If
            ' lin1 only grows here. It bounds the totals loops, and Label144 shows lin1 + 1.
            If lin1 < fla1 Then
                lin1 = fla1
            End If
            ' Column 1 can't be entered while the name cell is empty, so the cursor goes back to
            ' column 0. Setting CurrentCell raises this event again for column 0.
            If fla = 1 And DataGrid1.Item(fla1, 0).ToString = "" Then
                DataGrid1.CurrentCell = New DataGridCell(fla1, 0)
                Exit Sub
            End If
            Dim col As Integer
            Dim found As Integer
            Dim wh, sqlins As String
            Try
                If matex1 = 1 Then
                    Dim ds1 As New DataSet
                    If DataGrid1.Item(fla1, 0) = "" Then
                        DataGrid1.CurrentCell = New DataGridCell(fla1, 0)
                        Exit Sub
                    End If

                    wh = ""

                    TextBox10.Text = DataGrid1.Item(fla1, 0)
                    wh = TextBox10.Text

                    ' The typed text is bound as a parameter and wrapped in % on both sides, so
                    ' any mcom containing it matches. A % or _ inside the text still acts as a
                    ' LIKE wildcard.
                    sqlins = "select * from treetable1 where mchek = 1 AND mcom like '%' + @wh + '%' order by mname"
                    Try
                        Dim da As New SqlDataAdapter(sqlins, CSUD)
                        da.SelectCommand.Parameters.AddWithValue("@wh", wh)
                        da.TableMappings.Add("Table", "treetable1")
                        da.Fill(ds1)
                        ' found is Rows.Count - 1, so -1 means no match and 0 means one; three
                        ' matches give 2.
                        found = ds1.Tables("treetable1").Rows.Count - 1

                        ' Only the no-match case opens GroupBox3, with the caret placed after the
                        ' typed text for editing.
                        If found < 0 Then
                            DataGrid1.Enabled = False
                            GroupBox3.Visible = True
                            TextBox10.Focus()
                            TextBox10.SelectionStart = TextBox10.Text.Length
                            TextBox10.SelectionLength = 0
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    matex1 = 0
                End If
            Catch ex As Exception
                Exit Sub

            End Try

            ' Row defaults: quantity (column 1) becomes 1, columns 3 and 4 become 0, and column 5
            ' takes ComboBox2's text. The same block is repeated before each later lookup for the
            ' row it works on.
            If DataGrid1.Item(fla1, 1).ToString = "" Or DataGrid1.Item(fla1, 1).ToString = "1" Then
                DataGrid1.Item(fla1, 1) = 1
            End If


            If DataGrid1.Item(fla1, 3).ToString = "" Then
                DataGrid1.Item(fla1, 3) = 0
            End If

            If DataGrid1.Item(fla1, 4).ToString = "" Then
                DataGrid1.Item(fla1, 4) = 0
            End If

            If DataGrid1.Item(fla1, 5).ToString = "" Then
                DataGrid1.Item(fla1, 5) = ComboBox2.Text
            End If


            ' If reading any row from 0 to lin1 throws, lin1 drops by one, so an out-of-reach
            ' high-water mark shrinks one row per pass.
            Try
                For f = 0 To lin1
                    tot = tot + DataGrid1.Item(f, 4)
                Next
            Catch ex As Exception
                lin1 = lin1 - 1
            End Try
            ' On entering column 1, the name is resolved again, ordered by mfraction. Only an
            ' exact single match acts here; zero or several matches fall through to the blocks
            ' below.
            If fla = 1 Then

                Dim ds21 As New DataSet
                Dim SQLStr21, wh21 As String
                wh21 = DataGrid1.Item(fla1, 0).ToString
                ListBox3.Items.Clear()
                SQLStr21 = "select * from treetable1 where mchek = 1 and mcom like '%' + @wh + '%' order by mfraction asc"
                Try
                    Dim dada22 As New SqlDataAdapter(SQLStr21, CSUD)
                    dada22.SelectCommand.Parameters.AddWithValue("@wh", wh21)
                    dada22.TableMappings.Add("Table", "treetable1")
                    dada22.Fill(ds21)
                    ' col is Rows.Count - 1, so col = 0 means exactly one row came back.
                    col = ds21.Tables("treetable1").Rows.Count - 1
                    If col = 0 Then
                        Dim dr21 As DataRow = ds21.Tables("treetable1").Rows(col)
                        DataGrid1.Item(fla1, 0) = dr21("mcom")
                        DataGrid1.Item(fla1, 2) = dr21("unite1")
                        matnamex = dr21("mcom")
                        call_mat(dr21("mcom"), fla1)
                        If lin1 < fla1 Then
                            lin1 = fla1
                        End If
                        DataGrid1.Focus()
                        matex1 = 0
                        ' Skips every remaining lookup and goes straight to the amount and totals
                        ' at label 10.
                        GoTo 10
                    End If


                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If

            If fla <= 1 Then
                ' Runs only while xxx1 is 0; a single match increments xxx1, which turns this
                ' block off. The search text is always row 0's name, whatever row is current.
                If bbar = 1 And xxx1 = 0 Then
                    If DataGrid1.Item(fla1, 1).ToString = "" Or DataGrid1.Item(fla1, 1).ToString = "1" Then
                        DataGrid1.Item(fla1, 1) = 1
                    End If

                    If DataGrid1.Item(fla1, 3).ToString = "" Then
                        DataGrid1.Item(fla1, 3) = 0
                    End If

                    If DataGrid1.Item(fla1, 4).ToString = "" Then
                        DataGrid1.Item(fla1, 4) = 0
                    End If

                    If DataGrid1.Item(fla1, 5).ToString = "" Then
                        DataGrid1.Item(fla1, 5) = ComboBox2.Text
                    End If
                    Dim ds22 As New DataSet
                    Dim SQLStr22, wh22 As String
                    wh22 = DataGrid1.Item(0, 0).ToString
                    ListBox3.Items.Clear()
                    SQLStr22 = "select * from treetable1 where mchek = 1 and mcom like '%' + @wh + '%' order by mname"
                    Try
                        Dim dada22 As New SqlDataAdapter(SQLStr22, CSUD)
                        dada22.SelectCommand.Parameters.AddWithValue("@wh", wh22)
                        dada22.TableMappings.Add("Table", "treetable1")
                        dada22.Fill(ds22)
                        col = ds22.Tables("treetable1").Rows.Count - 1


                        If col = 0 Then
                            Dim dr22 As DataRow = ds22.Tables("treetable1").Rows(col)
                            xxx1 = xxx1 + 1
                            ' The match is written to the row above the current one (row 0 stays
                            ' 0), and the cursor is then moved to the row below that one.
                            If fla1 > 0 Then fla1 = fla1 - 1
                            DataGrid1.Item(fla1, 0) = dr22("mcom")
                            DataGrid1.Item(fla1, 2) = dr22("unite1")
                            matnamex = dr22("mcom")
                            call_mat(dr22("mcom"), fla1)
                            If lin1 < fla1 Then
                                lin1 = fla1
                            End If
                            DataGrid1.Focus()
                            ' Setting CurrentCell raises this handler again for the new cell
                            ' before the jump to 10 finishes this pass.
                            DataGrid1.CurrentCell = New DataGridCell(fla1 + 1, 0)
                            GoTo 10
                        End If

                        ' With no match, the picker opens empty with the search text in TextBox10
                        ' to edit, and the exit skips the totals.
                        If col < 0 Then
                            DataGrid1.Enabled = False
                            GroupBox8.Visible = True
                            TextBox10.Focus()
                            TextBox10.Text = wh22
                            Exit Sub
                        End If
                        ' ListBox3 and ListBox9 are filled in step, so ListBox3's selected index
                        ' also picks the matching unit out of ListBox9 when a pick is accepted.
                        ListBox9.Items.Clear()
                        For f = 0 To col
                            Dim dr22 As DataRow = ds22.Tables("treetable1").Rows(f)
                            ListBox3.Items.Add(dr22("mcom"))
                            ListBox9.Items.Add(dr22("unite1"))
                        Next
                        ' With several matches, the grid stays disabled until a pick or cancel
                        ' closes GroupBox8. This path has no Exit Sub, so execution carries on
                        ' into the next stage.
                        DataGrid1.Enabled = False
                        GroupBox8.Visible = True
                        ListBox3.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = wh22
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

                Try
                    ' Resolves the row above when its name differs from matnamex, the last name
                    ' filled in. Any exception in this block ends in the catch that sets fla1 to
                    ' 0, so the later steps work on row 0.
                    If bbar = 1 And DataGrid1.Item(fla1 - 1, 0).ToString <> matnamex Then

                        fla1 = fla1 - 1
                        If DataGrid1.Item(fla1, 1).ToString = "" Or DataGrid1.Item(fla1, 1).ToString = "1" Then
                            DataGrid1.Item(fla1, 1) = 1
                        End If

                        If DataGrid1.Item(fla1, 3).ToString = "" Then
                            DataGrid1.Item(fla1, 3) = 0
                        End If

                        If DataGrid1.Item(fla1, 4).ToString = "" Then
                            DataGrid1.Item(fla1, 4) = 0
                        End If

                        If DataGrid1.Item(fla1, 5).ToString = "" Then
                            DataGrid1.Item(fla1, 5) = ComboBox2.Text
                        End If
                        Dim ds122 As New DataSet
                        Dim SQLStr122, wh122 As String
                        wh122 = DataGrid1.Item(fla1, 0).ToString
                        ListBox3.Items.Clear()
                        SQLStr122 = "select * from treetable1 where mchek = 1 and mcom like '%' + @wh + '%' order by mname"
                        Try
                            Dim dada21 As New SqlDataAdapter(SQLStr122, CSUD)
                            dada21.SelectCommand.Parameters.AddWithValue("@wh", wh122)
                            dada21.TableMappings.Add("Table", "treetable1")
                            dada21.Fill(ds122)
                            col = ds122.Tables("treetable1").Rows.Count - 1

                            ' Same three outcomes as the lookup above: one match fills the row and
                            ' moves down, none opens an empty picker, several fill the picker
                            ' lists.
                            If col = 0 Then
                                Dim dr122 As DataRow = ds122.Tables("treetable1").Rows(col)
                                DataGrid1.Item(fla1, 0) = dr122("mcom")
                                DataGrid1.Item(fla1, 2) = dr122("unite1")
                                matnamex = dr122("mcom")
                                call_mat(matnamex, fla1)
                                xxx1 = xxx1 + 1
                                If lin1 < fla1 Then
                                    lin1 = fla1
                                End If
                                DataGrid1.Focus()
                                DataGrid1.CurrentCell = New DataGridCell(fla1 + 1, 0)
                                GoTo 10
                            End If

                            If col < 0 Then
                                DataGrid1.Enabled = False
                                GroupBox8.Visible = True
                                TextBox10.Focus()
                                TextBox10.Text = wh122
                                Exit Sub

                            End If

                            ListBox9.Items.Clear()
                            For f = 0 To col
                                Dim dr122 As DataRow = ds122.Tables("treetable1").Rows(f)
                                ListBox3.Items.Add(dr122("mcom"))
                                ListBox9.Items.Add(dr122("unite1"))
                            Next
                            DataGrid1.Enabled = False
                            GroupBox8.Visible = True
                            ListBox3.Focus()
                            TextBox10.Focus()
                            TextBox10.Text = wh122
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Catch ex As Exception
                    fla1 = 0
                End Try

                ' Runs once per newly entered row, armed by xxx at the top, and only when the name
                ' cell holds text. ListBox3 is made visible and brought to front first.
                If xxx = 1 And DataGrid1.Item(fla1, 0).ToString <> "" Then
                    xxx = 0
                    If DataGrid1.Item(fla1, 1).ToString = "" Or DataGrid1.Item(fla1, 1).ToString = "1" Then
                        DataGrid1.Item(fla1, 1) = 1
                    End If

                    If DataGrid1.Item(fla1, 3).ToString = "" Then
                        DataGrid1.Item(fla1, 3) = 0
                    End If

                    If DataGrid1.Item(fla1, 4).ToString = "" Then
                        DataGrid1.Item(fla1, 4) = 0
                    End If


                    If DataGrid1.Item(fla1, 5).ToString = "" Then
                        DataGrid1.Item(fla1, 5) = ComboBox2.Text
                    End If

                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                    Dim ds122 As New DataSet
                    Dim SQLStr12, wh12 As String
                    wh12 = DataGrid1.Item(fla1, 0).ToString
                    ListBox3.Items.Clear()
                    SQLStr12 = "select * from treetable1 where mchek = 1 and mcom like '%' + @wh + '%' order by mname"
                    Try
                        Dim dada21 As New SqlDataAdapter(SQLStr12, CSUD)
                        dada21.SelectCommand.Parameters.AddWithValue("@wh", wh12)
                        dada21.TableMappings.Add("Table", "treetable1")
                        dada21.Fill(ds122)
                        col = ds122.Tables("treetable1").Rows.Count - 1

                        If col = 0 Then
                            Dim dr122 As DataRow = ds122.Tables("treetable1").Rows(col)
                            DataGrid1.Item(fla1, 0) = dr122("mcom")
                            DataGrid1.Item(fla1, 2) = dr122("unite1")
                            matnamex = dr122("mcom")
                            call_mat(matnamex, fla1)
                            ' Clears any pending existence check, since the name has just been
                            ' resolved.
                            matex1 = 0
                            DataGrid1.Focus()
                            GoTo 10
                        End If

                        If col < 0 Then
                            DataGrid1.Enabled = False
                            GroupBox8.Visible = True
                            TextBox10.Focus()
                            TextBox10.Text = wh12
                            Exit Sub
                        End If
                        ListBox9.Items.Clear()
                        For f = 0 To col
                            Dim dr122 As DataRow = ds122.Tables("treetable1").Rows(f)
                            ListBox3.Items.Add(dr122("mcom"))
                            ListBox9.Items.Add(dr122("unite1"))
                        Next
                        DataGrid1.Enabled = False
                        GroupBox8.Visible = True
                        ListBox3.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = wh12
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If


                ' Records the handled row, so xxx is raised again only when the row changes.
                yy = fla1
            End If

10:
            ' Target of GoTo 10. Val returns 0 for empty or non-numeric text, so column 3 = "2.5"
            ' and column 1 = "4" give an amount of 10. The total then sums column 4 over rows 0 to
            ' lin1.
            Try
                tot = 0
                DataGrid1.Item(fla1, 4) = (Val(DataGrid1.Item(fla1, 3).ToString) * Val(DataGrid1.Item(fla1, 1).ToString))
                For f = 0 To lin1
                    tot = tot + Val(DataGrid1.Item(f, 4).ToString)
                Next
            Catch ex As Exception
                ' Same shrink as above: a failed read lowers lin1 by one.
                lin1 = lin1 - 1
            End Try
            Label9.Text = tot
            Label117.Text = Label44.Text
            Label118.Text = TextBox18.Text
            Label106.Text = TextBox18.Text
            Label40.Text = TextBox18.Text
            Label48.Text = TextBox18.Text
            Label7.Text = TextBox18.Text
            Label104.Text = TextBox18.Text
            ' Label20 is the sum of Label12 and Label101, both read through Val.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label117.Text = Label9.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            ' Grand total is the grid total plus Label12 plus Label101; for example 10 + 2 + 3
            ' gives 15, which is copied into Label109 and Label56.
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
            ' Rows 0 to lin1 are in use, so the row count shown is lin1 + 1.
            Label144.Text = lin1 + 1
        Catch ex As Exception
            ' Any error not caught by an inner block ends up here and is shown with a fixed title.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1537")
        End Try
    End Sub



    ''' <summary>
    ''' Confirm link for the DataGrid1 picker. It restores both link fonts, then accepts the current
    ''' ListBox3 selection through the double-click handler. mouseArgs is never assigned, so Nothing
    ''' is passed, and Label85_MouseMove doesn't read it.
    ''' </summary>
    Private Sub Label84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label84.Click
        Dim mouseArgs As System.Windows.Forms.MouseEventArgs
        Label85_MouseMove(sender, mouseArgs)

        ListBox3_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Confirm link for the DataGrid3 picker: restores its link fonts and accepts the ListBox7
    ''' selection.
    ''' </summary>
    Private Sub Label120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label120.Click
        Dim mouseArgs As System.Windows.Forms.MouseEventArgs
        Label121_MouseMove(sender, mouseArgs)

        ListBox7_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Cancel link: closes the picker, clears the row's name and returns to column 0. matex1 = 1
    ''' makes the next cell change run the existence check at the top of
    ''' DataGrid1_CurrentCellChanged.
    ''' </summary>
    Private Sub Label81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label81.Click
        Dim mouseArgs As System.Windows.Forms.MouseEventArgs
        Label85_MouseMove(sender, mouseArgs)
        TextBox10.Text = ""
        ListBox3.Items.Clear()
        GroupBox8.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        matex1 = 1
        Dim flaa As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim flaa1 As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(flaa1, 0) = ""
        DataGrid1.CurrentCell = New DataGridCell(flaa1, 0)
    End Sub

    ''' <summary>
    ''' Cancel link for DataGrid3. It mirrors Label81 but leaves matex1 untouched.
    ''' </summary>
    Private Sub Label119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label119.Click
        Dim mouseArgs As System.Windows.Forms.MouseEventArgs
        Label121_MouseMove(sender, mouseArgs)
        TextBox11.Text = ""
        ListBox7.Items.Clear()
        GroupBox14.Visible = False
        DataGrid3.Enabled = True
        DataGrid3.Focus()
        Dim flaa As Integer = DataGrid3.CurrentCell.ColumnNumber
        Dim flaa1 As Integer = DataGrid3.CurrentCell.RowNumber
        DataGrid3.Item(flaa1, 0) = ""
        DataGrid3.CurrentCell = New DataGridCell(flaa1, 0)
    End Sub

    ''' <summary>
    ''' Hover underlines the link with actFontU. The plain font comes back only through
    ''' Label85_MouseMove or Label121_MouseMove.
    ''' </summary>
    Private Sub Label81_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label81.MouseMove
        Label81.Font = actFontU
    End Sub

    Private Sub Label119_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label119.MouseMove
        Label119.Font = actFontU
    End Sub

    Private Sub Label84_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label84.MouseMove
        Label84.Font = actFontU
    End Sub

    Private Sub Label120_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label120.MouseMove
        Label120.Font = actFontU
    End Sub

    ''' <summary>
    ''' Has no Handles clause and is called directly by the pick and cancel code to put Label81 and
    ''' Label84 back to linkFont.
    ''' </summary>
    Private Sub Label85_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Label81.Font = linkFont
        Label84.Font = linkFont
    End Sub

    ''' <summary>
    ''' Wired to Label85's MouseMove; it puts Label119 and Label120 back to linkFont.
    ''' </summary>
    Private Sub Label121_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label85.MouseMove
        Label119.Font = linkFont
        Label120.Font = linkFont
    End Sub

    ''' <summary>
    ''' come_from picks the column layout to write into DataGrid1's current row. With no selection,
    ''' control jumps to Skip, leaving come_from unchanged.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        Dim mouseArgs As System.Windows.Forms.MouseEventArgs
        If come_from = 1 Then

            Dim flaa As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim flaa1 As Integer = DataGrid1.CurrentCell.RowNumber
            If ListBox3.SelectedItem Is Nothing Then GoTo Skip
            ' call_mat runs with the chosen name before the row is written, and again at the end
            ' with the name read back from the cell.
            call_mat(ListBox3.SelectedItem.ToString.Trim(), flaa1)
            Try
                DataGrid1.Item(flaa1, 0) = ListBox3.SelectedItem.ToString.Trim()
                DataGrid1.Item(flaa1, 1) = 1
                ' ListBox9 is indexed by ListBox3's selection, because the two lists are filled in
                ' step.
                DataGrid1.Item(flaa1, 2) = ListBox9.Items(ListBox3.SelectedIndex)
                DataGrid1.Item(flaa1, 3) = 0
                DataGrid1.Item(flaa1, 4) = 0
                DataGrid1.Item(flaa1, 5) = ComboBox2.Text
                call_mat(DataGrid1.Item(flaa1, 0), flaa1)
            Catch ex As Exception
                GroupBox8.Visible = False
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(flaa1, 0)
                Exit Sub
            End Try
            Label85_MouseMove(sender, mouseArgs)
            TextBox10.Text = ""
            ListBox3.Items.Clear()
            matex1 = 0
            GroupBox8.Visible = False
            DataGrid1.Enabled = True
            DataGrid1.Focus()
            ' Moving to column 1 (quantity) raises CurrentCellChanged with fla = 1, which resolves
            ' the name again there.
            DataGrid1.CurrentCell = New DataGridCell(flaa1, 1)
        ElseIf come_from = 2 Then

            Dim flaa As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim flaa1 As Integer = DataGrid1.CurrentCell.RowNumber
            If ListBox3.SelectedItem Is Nothing Then GoTo Skip
            Try
                DataGrid1.Item(flaa1, 0) = ListBox3.SelectedItem.ToString.Trim()
                DataGrid1.Item(flaa1, 1) = 1
                DataGrid1.Item(flaa1, 2) = ListBox9.Items(ListBox3.SelectedIndex)
                DataGrid1.Item(flaa1, 3) = 0
                DataGrid1.Item(flaa1, 4) = 0
                DataGrid1.Item(flaa1, 5) = 0
                DataGrid1.Item(flaa1, 6) = ComboBox3.Text
                call_mat(DataGrid1.Item(flaa1, 0), flaa1)
            Catch ex As Exception
                GroupBox8.Visible = False
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(flaa1, 0)
                Exit Sub
            End Try
            Label85_MouseMove(sender, mouseArgs)
            TextBox10.Text = ""
            ListBox3.Items.Clear()
            matex1 = 0
            GroupBox8.Visible = False
            DataGrid1.Enabled = True
            DataGrid1.Focus()
            DataGrid1.CurrentCell = New DataGridCell(flaa1, 1)

        End If
        ' Reset so the next cell change or list handler chooses the layout afresh.
        come_from = 0
Skip:
    End Sub


    ''' <summary>
    ''' Accepts a ListBox7 pick into DataGrid3's current row using the seven-column layout. The unit
    ''' comes from ListBox9 at ListBox7's index.
    ''' </summary>
    Private Sub ListBox7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox7.DoubleClick
        come_from = 2

        Dim flaa As Integer = DataGrid3.CurrentCell.ColumnNumber
        Dim flaa1 As Integer = DataGrid3.CurrentCell.RowNumber
        If ListBox7.SelectedItem Is Nothing Then Exit Sub
        Try
            DataGrid3.Item(flaa1, 0) = ListBox7.SelectedItem.ToString.Trim()
            DataGrid3.Item(flaa1, 1) = 1
            DataGrid3.Item(flaa1, 2) = ListBox9.Items(ListBox7.SelectedIndex)
            DataGrid3.Item(flaa1, 3) = 0
            DataGrid3.Item(flaa1, 4) = 0
            DataGrid3.Item(flaa1, 5) = 0
            DataGrid3.Item(flaa1, 6) = ComboBox3.Text
        Catch ex As Exception
            GroupBox14.Visible = False
            DataGrid3.Enabled = True
            DataGrid3.Focus()
            DataGrid3.CurrentCell = New DataGridCell(flaa1, 0)
            Exit Sub
        End Try

        Dim mouseArgs As System.Windows.Forms.MouseEventArgs
        Label121_MouseMove(sender, mouseArgs)

        TextBox11.Text = ""
        ListBox7.Items.Clear()
        ' Clears matex1 here as well, so no existence check is left pending in
        ' DataGrid1_CurrentCellChanged.
        matex1 = 0
        GroupBox14.Visible = False
        DataGrid3.Enabled = True
        DataGrid3.Focus()
        DataGrid3.CurrentCell = New DataGridCell(flaa1, 1)
        come_from = 0

    End Sub

    ''' <summary>
    ''' Preselects the first item when ListBox7 gains focus. With exactly one item, it is accepted
    ''' at once as in ListBox7_DoubleClick; an empty list does nothing, and a longer one only gets
    ''' the preselection.
    ''' </summary>
    Private Sub ListBox7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox7.Enter
        come_from = 2

        Dim flaa As Integer = DataGrid3.CurrentCell.ColumnNumber
        Dim flaa1 As Integer = DataGrid3.CurrentCell.RowNumber
        If ListBox7.Items.Count < 1 Then GoTo Skip

        ListBox7.SetSelected(0, True)
        If ListBox7.Items.Count = 1 Then
            Try
                DataGrid3.Item(flaa1, 0) = ListBox7.SelectedItem.ToString.Trim()
                DataGrid3.Item(flaa1, 1) = 1
                DataGrid3.Item(flaa1, 2) = ListBox9.Items(ListBox7.SelectedIndex)
                DataGrid3.Item(flaa1, 3) = 0
                DataGrid3.Item(flaa1, 4) = 0
                DataGrid3.Item(flaa1, 5) = 0
                DataGrid3.Item(flaa1, 6) = ComboBox3.Text
            Catch ex As Exception
                GroupBox14.Visible = False
                DataGrid3.Enabled = True
                DataGrid3.Focus()
                DataGrid3.CurrentCell = New DataGridCell(flaa1, 0)
                Exit Sub
            End Try


            Dim mouseArgs As System.Windows.Forms.MouseEventArgs
            Label121_MouseMove(sender, mouseArgs)
            TextBox11.Text = ""
            ListBox7.Items.Clear()


            GroupBox14.Visible = False
            DataGrid3.Enabled = True
            DataGrid3.Focus()
            matex1 = 0

            DataGrid3.Focus()
            DataGrid3.CurrentCell = New DataGridCell(flaa1, 1)
        End If
Skip:
    End Sub
End Class
