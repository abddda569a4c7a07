' Handles each move of the current cell in DataGrid3, an item grid. The text in column 0 is looked
' up in treetable1 to fill in the item name and unit, empty cells get defaults, and the column 5
' amounts are summed into Label17. Two near-parallel branches are chosen by ch1: both run the same
' lookups, but they derive columns 3 and 4 from Label109 in opposite directions, and only the
' second updates the label totals and writes Label109 back. Form fields such as lin3, yy, xxx,
' xxx1, matex1 and matnamex carry state from one call to the next, so what a move does depends on
' earlier moves. Each lookup has three outcomes: one match fills the row and jumps to the totals,
' no match disables the grid and opens GroupBox14 with TextBox11, and several matches list names
' in ListBox7 and units in ListBox9.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every current-cell change, including the changes this handler makes when it assigns
    ''' DataGrid3.CurrentCell, so each such assignment below re-enters it for the new cell.
    ''' </summary>
    Private Sub DataGrid3_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGrid3.CurrentCellChanged
        Dim f0 As String
        Dim I As Integer
        Dim u, dr As DataRow
        Dim j As Decimal
        Dim cx, cy As Integer

        ' cy is the column and cx the row of the new cell; later blocks may lower cx by one to
        ' work on the row above, and the totals step at the end uses whatever cx holds by then.
        cy = DataGrid3.CurrentCell.ColumnNumber
        cx = DataGrid3.CurrentCell.RowNumber

        ' Assigned before any early exit, so come_from is 2 after every call, whichever path is
        ' taken.
        come_from = 2

        ' Any ch1 other than 0 takes the second branch; both branches start with the same row
        ' bookkeeping and lookups.
        If (ch1 = 0) Then ' sans tva

            Dim dtc As New DataGridTextBoxColumn
            dtc.ReadOnly = True

            ' xxx becomes 1 whenever the row differs from yy, which is set to the worked row at
            ' the end of the column 0/1 block; this arms the lookup block further down that needs
            ' xxx = 1. Example: yy = 2 and the user moves to row 3, so xxx becomes 1.
            If yy <> cx Then
                xxx = 1
            End If

            ' lin3 only grows here, to the highest row visited, and it bounds the summing loops;
            ' it shrinks only when a sum fails and a Catch lowers it.
            If lin3 < cx Then
                lin3 = cx
            End If


            ' Entering column 1 while column 0 is empty sends the cursor back to column 0 of the
            ' same row and stops, so nothing is looked up or totalled for an empty item.
            If cy = 1 And DataGrid3.Item(cx, 0).ToString = "" Then
                DataGrid3.CurrentCell = New DataGridCell(cx, 0)
                Exit Sub
            End If


            Try


                ' Runs only while matex1 is 1 and clears it afterwards whether or not the query
                ' worked, so this check happens once each time the flag is raised.
                If (matex1 = 1) Then
                    Dim cmd3 As SqlDataAdapter
                    Dim murg1 As String
                    Dim df2 As New DataSet

                    ' Column 0 is checked again here for any column, not only column 1; an
                    ' exception from this read or anything else in the outer Try ends the handler
                    ' at its Catch without totals.
                    If DataGrid3(cx, 0) = "" Then
                        DataGrid3.CurrentCell = New DataGridCell(cx, 0)
                        Exit Sub
                    End If


                    f0 = ""
                    ' The cell text is copied through TextBox11, so the search panel already holds
                    ' the text if no match is found.
                    TextBox11.Text = DataGrid3(cx, 0)
                    f0 = TextBox11.Text

                    ' The text is passed as a parameter and wrapped in %, so it matches any mcom
                    ' containing it; a % or _ typed in the cell still acts as a LIKE wildcard.
                    murg1 = "select * from treetable1 where mchek = 1 AND mcom like @mcom order by mname"
                    Try
                        cmd3 = New SqlDataAdapter(murg1, CSUD)
                        cmd3.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                        cmd3.TableMappings.Add("Table", "treetable1")
                        cmd3.Fill(df2)

                        I = df2.Tables("treetable1").Rows.Count - 1
                        If I < 0 Then
                            ' The grid is disabled and the search panel shown with the caret after
                            ' the last character, so further typing extends the search term.
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            TextBox11.Focus()
                            TextBox11.SelectionStart = TextBox11.Text.Length
                            TextBox11.SelectionLength = 0
                        End If

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    matex1 = 0


                End If
                'END MATEX1=1
            Catch ex As Exception
                Exit Sub
            End Try

            ' Row defaults: an empty quantity becomes 1, empty columns 3, 4 and 5 become 0, and an
            ' empty column 6 takes ComboBox3's text. The same defaults are applied again before
            ' each later lookup to the row being worked on.
            If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                DataGrid3.Item(cx, 1) = 1
            End If

            If DataGrid3.Item(cx, 3).ToString = "" Then
                DataGrid3.Item(cx, 3) = 0 'remise
            End If

            If DataGrid3.Item(cx, 4).ToString = "" Then
                DataGrid3.Item(cx, 4) = 0 'puht
            End If
            If DataGrid3.Item(cx, 5).ToString = "" Then
                DataGrid3.Item(cx, 5) = 0 'ttc position
            End If

            If DataGrid3.Item(cx, 6).ToString = "" Then
                DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
            End If

            Try
                ' Adds column 5 of rows 0 to lin3 without Val; if any of those cells fails to
                ' convert, the Catch lowers lin3 by one, which shortens the range summed at the
                ' totals step, where the total is rebuilt from zero.
                For I = 0 To lin3
                    j = j + DataGrid3.Item(I, 5)
                Next
            Catch ex As Exception
                lin3 = lin3 - 1
            End Try

            ' Column 1 gets its own lookup, ordered by mfraction rather than mname. A single match
            ' fills the row and skips to the totals, while no match or several matches fall
            ' through to the column 0/1 block below, which searches again.
            If cy = 1 Then

                Dim murg2 As String

                Dim drf2 As New DataSet

                f0 = DataGrid3.Item(cx, 0).ToString
                ListBox7.Items.Clear()
                murg2 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mfraction asc"
                Try
                    Dim Sda = New SqlDataAdapter(murg2, CSUD)
                    Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                    Sda.Fill(drf2)
                    I = drf2.Tables(0).Rows.Count - 1

                    ' I = 0 means exactly one row came back. Its mcom replaces the typed text, so
                    ' a partial entry is completed, and unite1 fills column 2; matnamex keeps the
                    ' name for the row-above check further down.
                    If I = 0 Then
                        u = drf2.Tables(0).Rows(0)
                        DataGrid3.Item(cx, 0) = u("mcom")
                        DataGrid3.Item(cx, 2) = u("unite1")
                        matnamex = u("mcom")

                        If lin3 < cx Then
                            lin3 = cx
                        End If

                        DataGrid3.Focus()
                        matex1 = 0
                        ' Jumping to label 10 skips every other lookup and leaves yy unchanged, so
                        ' the next move to another row still arms xxx.
                        GoTo 10
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
            'End choix 1 seulement

            If cy <= 1 Then

                ' Runs only while bbar is 1 and xxx1 is still 0; once any single match has
                ' incremented xxx1, this block no longer runs.
                If bbar = 1 And xxx1 = 0 Then 'code à barre

                    If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                        DataGrid3.Item(cx, 1) = 1
                    End If


                    If DataGrid3.Item(cx, 3).ToString = "" Then
                        DataGrid3.Item(cx, 3) = 0 'remise
                    End If

                    If DataGrid3.Item(cx, 4).ToString = "" Then
                        DataGrid3.Item(cx, 4) = 0 'puht
                    End If

                    If DataGrid3.Item(cx, 5).ToString = "" Then
                        DataGrid3.Item(cx, 5) = 0 'ttc position
                    End If

                    If DataGrid3.Item(cx, 6).ToString = "" Then
                        DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
                    End If

                    Dim mur3 As String
                    Dim drf3 As New DataSet

                    f0 = DataGrid3.Item(0, 0).ToString

                    ListBox7.Items.Clear()

                    mur3 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"

                    Try
                        Dim Sda = New SqlDataAdapter(mur3, CSUD)
                        Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                        Sda.Fill(drf3)

                        I = drf3.Tables(0).Rows.Count - 1

                        ' On one match the result is written to the row above the current one, and
                        ' the cursor then moves back to the row that was entered. Example: the
                        ' cell changes to row 3, cx drops to 2, row 2 gets mcom and unite1, and
                        ' CurrentCell is set to row 3, column 0; on row 0, cx stays 0 and the
                        ' cursor moves to row 1.
                        If I = 0 Then
                            u = drf3.Tables(0).Rows(0)

                            xxx1 = xxx1 + 1

                            If cx > 0 Then
                                cx = cx - 1
                            End If

                            DataGrid3.Item(cx, 0) = u("mcom")
                            DataGrid3.Item(cx, 2) = u("unite1")
                            matnamex = u("mcom")

                            If lin3 < cx Then
                                lin3 = cx
                            End If

                            DataGrid3.Focus()
                            DataGrid3.CurrentCell = New DataGridCell(cx + 1, 0)
                            GoTo 10
                        End If

                        ' No match: the grid is disabled and GroupBox14 is shown with TextBox11
                        ' holding the search text, and the handler returns before any totals are
                        ' computed.
                        If I < 0 Then
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            TextBox11.Focus()
                            TextBox11.Text = f0
                            Exit Sub
                        End If

                        ' Several matches: names go to ListBox7 and units to ListBox9 in the same
                        ' loop. ListBox9 is cleared first so a unit shares its name's index.
                        ListBox9.Items.Clear()
                        For I = 0 To drf3.Tables(0).Rows.Count - 1
                            dr = drf3.Tables(0).Rows(I)
                            ListBox7.Items.Add(dr("mcom"))
                            ListBox9.Items.Add(dr("unite1"))
                        Next
                        ' With several matches the grid is disabled and the panel shown, but the
                        ' handler does not return; it goes on to the row-above check and the xxx
                        ' block below.
                        DataGrid3.Enabled = False
                        GroupBox14.Visible = True
                        ListBox7.Focus()
                        ' TextBox11 takes focus after ListBox7, so the text box is the one that
                        ' keeps it.
                        TextBox11.Focus()
                        TextBox11.Text = f0

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                End If

                Try

                    ' When cx is 0, reading row cx - 1 throws, and the Catch below sets cx to 0,
                    ' skipping this block. Otherwise, if the row above holds a name other than
                    ' matnamex, work moves to that row. Example: cx = 4, row 3 holds "AB" and
                    ' matnamex is "ABC", so cx becomes 3 and row 3 is searched.
                    If bbar = 1 And DataGrid3.Item(cx - 1, 0).ToString <> matnamex Then ' ordre a changer si codebar lecture

                        cx = cx - 1

                        If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                            DataGrid3.Item(cx, 1) = 1
                        End If

                        If DataGrid3.Item(cx, 3).ToString = "" Then
                            DataGrid3.Item(cx, 3) = 0 'remise
                        End If

                        If DataGrid3.Item(cx, 4).ToString = "" Then
                            DataGrid3.Item(cx, 4) = 0 'puht
                        End If

                        If DataGrid3.Item(cx, 5).ToString = "" Then
                            DataGrid3.Item(cx, 5) = 0 'ttc position
                        End If

                        If DataGrid3.Item(cx, 6).ToString = "" Then
                            DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
                        End If


                        '*******************
                        Dim murg1 As String

                        Dim drf1 As New DataSet
                        ' The search text is the row above's column 0, and a single match
                        ' overwrites it with the full mcom.
                        f0 = DataGrid3.Item(cx, 0).ToString
                        ListBox7.Items.Clear()
                        murg1 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"
                        Try
                            Dim Sda = New SqlDataAdapter(murg1, CSUD)
                            Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                            Sda.Fill(drf1)
                            I = drf1.Tables(0).Rows.Count - 1

                            If I = 0 Then
                                u = drf1.Tables(0).Rows(0)
                                DataGrid3.Item(cx, 0) = u("mcom")
                                DataGrid3.Item(cx, 2) = u("unite1")
                                matnamex = u("mcom")

                                ' xxx1 is incremented here too, which turns off the bbar block
                                ' above on later calls.
                                xxx1 = xxx1 + 1

                                If lin3 < cx Then
                                    lin3 = cx
                                End If


                                DataGrid3.Focus()

                                ' The cursor returns to the row below, the one originally entered,
                                ' before the jump; the totals then work on the row that was just
                                ' filled.
                                DataGrid3.CurrentCell = New DataGridCell(cx + 1, 0)
                                GoTo 10
                            End If

                            If I < 0 Then
                                DataGrid3.Enabled = False
                                GroupBox14.Visible = True
                                TextBox11.Focus()
                                TextBox11.Text = f0

                                Exit Sub

                            End If

                            ListBox9.Items.Clear()
                            For I = 0 To drf1.Tables(0).Rows.Count - 1
                                dr = drf1.Tables(0).Rows(I)
                                ListBox7.Items.Add(dr("mcom"))
                                ListBox9.Items.Add(dr("unite1"))
                            Next
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            ListBox7.Focus()
                            TextBox11.Focus()
                            TextBox11.Text = f0


                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try

                    End If

                Catch ex As Exception
                    ' Reached when cx - 1 is -1 or a cell read fails; cx becomes 0, so the
                    ' following steps act on the first row.
                    cx = 0

                End Try

                ' xxx is cleared at once, so this block runs only once for each row change that
                ' armed it, and only when column 0 is not empty.
                If xxx = 1 And DataGrid3.Item(cx, 0).ToString <> "" Then 'sert bar code reader
                    xxx = 0

                    If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                        DataGrid3.Item(cx, 1) = 1
                    End If

                    If DataGrid3.Item(cx, 3).ToString = "" Then
                        DataGrid3.Item(cx, 3) = 0 'remise
                    End If

                    If DataGrid3.Item(cx, 4).ToString = "" Then
                        DataGrid3.Item(cx, 4) = 0 'puht
                    End If

                    If DataGrid3.Item(cx, 5).ToString = "" Then
                        DataGrid3.Item(cx, 5) = 0 'ttc position
                    End If

                    If DataGrid3.Item(cx, 6).ToString = "" Then
                        DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
                    End If
                    ' ListBox7 is made visible and brought to the front before the query, so it
                    ' shows even when the search then finds a single match.
                    ListBox7.Visible = True
                    ListBox7.BringToFront()
                    Dim murg1 As String

                    Dim drf1 As New DataSet
                    f0 = DataGrid3.Item(cx, 0).ToString
                    ListBox7.Items.Clear()
                    murg1 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"
                    Try
                        Dim Sda = New SqlDataAdapter(murg1, CSUD)
                        Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                        Sda.Fill(drf1)
                        I = drf1.Tables(0).Rows.Count - 1

                        ' Unlike the two bbar blocks, a single match here leaves the cursor where
                        ' it is and clears matex1 before jumping to the totals.
                        If I = 0 Then
                            u = drf1.Tables(0).Rows(0)
                            DataGrid3.Item(cx, 0) = u("mcom")
                            DataGrid3.Item(cx, 2) = u("unite1")
                            matnamex = u("mcom")
                            matex1 = 0

                            DataGrid3.Focus()
                            GoTo 10
                        End If

                        If I < 0 Then
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            TextBox11.Focus()
                            TextBox11.Text = f0

                            Exit Sub

                        End If

                        ListBox9.Items.Clear()
                        For I = 0 To drf1.Tables(0).Rows.Count - 1
                            dr = drf1.Tables(0).Rows(I)
                            ListBox7.Items.Add(dr("mcom"))
                            ListBox9.Items.Add(dr("unite1"))
                        Next
                        DataGrid3.Enabled = False
                        GroupBox14.Visible = True
                        ListBox7.Focus()
                        TextBox11.Focus()
                        TextBox11.Text = f0
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

                ' Records the row worked on, which is one less than the row entered if a block
                ' above moved to the row above; the next call compares against it when deciding
                ' whether to set xxx.
                yy = cx

            End If

10:
            ' Reached by falling through or by the jumps that follow single matches. Column 5 of
            ' the current row is rebuilt as column 4 times column 1 through Val, which reads only
            ' up to the first character it cannot parse, so "12,5" counts as 12. Example: column 4
            ' "12.5" and quantity 3 give 37.5.
            Try
                ' Label109.Text is compared with 0 as a number; text that is not numeric throws,
                ' the Catch lowers lin3 by one, and Label17 then shows j as left by the earlier
                ' loop.
                If Label109.Text = 0 Then ' si remise =0
                    DataGrid3.Item(cx, 5) = Val(DataGrid3.Item(cx, 4).ToString) * Val(DataGrid3.Item(cx, 1).ToString) 'toTTC
                Else 'si remise <>0

                    DataGrid3.Item(cx, 5) = Val(DataGrid3.Item(cx, 4).ToString) * Val(DataGrid3.Item(cx, 1).ToString) 'toTTC

                    ' With a non-zero Label109, column 3 is set to column 4 as a percentage of
                    ' Label109. Example: column 4 = 20 and Label109 = "80" give 20 × 100 / 80 =
                    ' 25, while column 5 is still price times quantity from the line above.
                    DataGrid3.Item(cx, 3) = Val(DataGrid3.Item(cx, 4).ToString) * 100 / Label109.Text

                End If

                ' j restarts at 0, so Label17 holds only column 5 of rows 0 to lin3. If a row in
                ' that range fails, lin3 drops by one and Label17 shows the partial sum reached so
                ' far. Example: rows holding 37.5 and 20 give 57.5.
                j = 0
                For I = 0 To lin3
                    j = j + Val(DataGrid3.Item(I, 5).ToString)
                Next
            Catch ex As Exception
                lin3 = lin3 - 1
            End Try

            Label17.Text = j

            ' fin sans tva
        Else ' avec tva
            ' This branch repeats the first step for step, with the same defaults, lookups, row
            ' shifts and jumps, here to label 11; the differences are in the totals step and in
            ' the label updates after it.
            Dim dtc As New DataGridTextBoxColumn
            dtc.ReadOnly = True

            If yy <> cx Then
                xxx = 1
            End If

            If lin3 < cx Then
                lin3 = cx
            End If

            ' Column 1 with an empty column 0 returns the cursor to column 0 and stops, as in the
            ' first branch.
            If cy = 1 And DataGrid3.Item(cx, 0).ToString = "" Then
                DataGrid3.CurrentCell = New DataGridCell(cx, 0)
                Exit Sub
            End If


            Try

                ' The same one-time check runs while matex1 is 1, and the flag is cleared
                ' afterwards even when the query fails.
                If (matex1 = 1) Then
                    Dim cmd3 As SqlDataAdapter
                    Dim murg1 As String
                    Dim df2 As New DataSet

                    If DataGrid3(cx, 0) = "" Then
                        DataGrid3.CurrentCell = New DataGridCell(cx, 0)
                        Exit Sub

                    End If


                    f0 = ""
                    TextBox11.Text = DataGrid3(cx, 0)
                    f0 = TextBox11.Text

                    murg1 = "select * from treetable1 where mchek = 1 AND mcom like @mcom order by mname"
                    Try
                        cmd3 = New SqlDataAdapter(murg1, CSUD)
                        cmd3.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                        ' No table mapping is added here, so the result is read as Tables(0)
                        ' instead of by name.
                        cmd3.Fill(df2)

                        I = df2.Tables(0).Rows.Count - 1
                        If I < 0 Then
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            TextBox11.Focus()
                            TextBox11.SelectionStart = TextBox11.Text.Length
                            TextBox11.SelectionLength = 0
                        End If

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    matex1 = 0

                End If

            Catch ex As Exception
                Exit Sub
            End Try


            ' The same row defaults as the first branch; column 6 again falls back to ComboBox3's
            ' text.
            If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                DataGrid3.Item(cx, 1) = 1
            End If

            If DataGrid3.Item(cx, 3).ToString = "" Then

                DataGrid3.Item(cx, 3) = 0 'remise
            End If

            If DataGrid3.Item(cx, 4).ToString = "" Then

                DataGrid3.Item(cx, 4) = 0 'puht
            End If
            If DataGrid3.Item(cx, 5).ToString = "" Then

                DataGrid3.Item(cx, 5) = 0 'ttc position

            End If


            If DataGrid3.Item(cx, 6).ToString = "" Then
                DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
            End If

            ' As before, a failed conversion in rows 0 to lin3 lowers lin3 by one before the
            ' totals step.
            Try
                For I = 0 To lin3
                    j = j + DataGrid3.Item(I, 5)
                Next
            Catch ex As Exception
                lin3 = lin3 - 1
            End Try

            ' The column 1 lookup, ordered by mfraction; a single match fills the row and jumps to
            ' label 11, and other counts fall through to the block below.
            If cy = 1 Then

                Dim murg2 As String

                Dim drf2 As New DataSet

                f0 = DataGrid3.Item(cx, 0).ToString
                ListBox7.Items.Clear()
                murg2 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mfraction asc"
                Try
                    Dim Sda = New SqlDataAdapter(murg2, CSUD)
                    Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                    Sda.Fill(drf2)
                    I = drf2.Tables(0).Rows.Count - 1

                    If I = 0 Then
                        u = drf2.Tables(0).Rows(0)
                        DataGrid3.Item(cx, 0) = u("mcom")
                        DataGrid3.Item(cx, 2) = u("unite1")
                        matnamex = u("mcom")

                        If lin3 < cx Then
                            lin3 = cx
                        End If

                        DataGrid3.Focus()
                        matex1 = 0
                        GoTo 11
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If
            'End choix 1 seulement

            If cy <= 1 Then

                ' The bbar block runs only until a single match increments xxx1.
                If bbar = 1 And xxx1 = 0 Then 'troiscode à barre

                    If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                        DataGrid3.Item(cx, 1) = 1
                    End If


                    If DataGrid3.Item(cx, 3).ToString = "" Then

                        DataGrid3.Item(cx, 3) = 0 'remise
                    End If

                    If DataGrid3.Item(cx, 4).ToString = "" Then

                        DataGrid3.Item(cx, 4) = 0 'puht
                    End If

                    If DataGrid3.Item(cx, 5).ToString = "" Then

                        DataGrid3.Item(cx, 5) = 0 'ttc position

                    End If

                    If DataGrid3.Item(cx, 6).ToString = "" Then
                        DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
                    End If

                    Dim mur3 As String
                    Dim drf3 As New DataSet

                    f0 = DataGrid3.Item(0, 0).ToString

                    ListBox7.Items.Clear()

                    mur3 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"

                    Try
                        Dim Sda = New SqlDataAdapter(mur3, CSUD)
                        Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                        Sda.Fill(drf3)

                        I = drf3.Tables(0).Rows.Count - 1

                        ' One match fills the row above and returns the cursor to the entered row,
                        ' or to row 1 when cx was 0.
                        If I = 0 Then
                            u = drf3.Tables(0).Rows(0)

                            xxx1 = xxx1 + 1

                            If cx > 0 Then
                                cx = cx - 1
                            End If

                            DataGrid3.Item(cx, 0) = u("mcom")
                            DataGrid3.Item(cx, 2) = u("unite1")
                            matnamex = u("mcom")

                            If lin3 < cx Then
                                lin3 = cx
                            End If

                            DataGrid3.Focus()
                            DataGrid3.CurrentCell = New DataGridCell(cx + 1, 0)

                            GoTo 11

                        End If

                        ' No match returns early, with the grid disabled and the search text in
                        ' TextBox11.
                        If I < 0 Then
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            TextBox11.Focus()
                            TextBox11.Text = f0
                            Exit Sub
                        End If

                        ListBox9.Items.Clear()
                        For I = 0 To drf3.Tables(0).Rows.Count - 1
                            dr = drf3.Tables(0).Rows(I)
                            ListBox7.Items.Add(dr("mcom"))
                            ListBox9.Items.Add(dr("unite1"))

                        Next


                        ' Several matches leave the lists filled and the grid disabled, and
                        ' execution continues below.
                        DataGrid3.Enabled = False
                        GroupBox14.Visible = True
                        ListBox7.Focus()
                        TextBox11.Focus()
                        TextBox11.Text = f0

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try


                End If

                Try

                    ' At cx = 0 the read of row -1 throws and the Catch sets cx to 0; otherwise a
                    ' name differing from matnamex moves work to the row above.
                    If bbar = 1 And DataGrid3.Item(cx - 1, 0).ToString <> matnamex Then

                        cx = cx - 1

                        If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                            DataGrid3.Item(cx, 1) = 1
                        End If

                        If DataGrid3.Item(cx, 3).ToString = "" Then

                            DataGrid3.Item(cx, 3) = 0 'remise
                        End If

                        If DataGrid3.Item(cx, 4).ToString = "" Then

                            DataGrid3.Item(cx, 4) = 0 'puht
                        End If

                        If DataGrid3.Item(cx, 5).ToString = "" Then

                            DataGrid3.Item(cx, 5) = 0 'ttc position
                        End If

                        If DataGrid3.Item(cx, 6).ToString = "" Then

                            DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
                        End If


                        '*******************
                        Dim murg1 As String

                        Dim drf1 As New DataSet
                        f0 = DataGrid3.Item(cx, 0).ToString
                        ListBox7.Items.Clear()
                        murg1 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"
                        Try
                            Dim Sda = New SqlDataAdapter(murg1, CSUD)
                            Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                            Sda.Fill(drf1)
                            I = drf1.Tables(0).Rows.Count - 1

                            If I = 0 Then
                                u = drf1.Tables(0).Rows(0)
                                DataGrid3.Item(cx, 0) = u("mcom")
                                DataGrid3.Item(cx, 2) = u("unite1")
                                matnamex = u("mcom")

                                ' Incrementing xxx1 here also stops the bbar block on later calls.
                                xxx1 = xxx1 + 1

                                If lin3 < cx Then
                                    lin3 = cx
                                End If


                                DataGrid3.Focus()


                                DataGrid3.CurrentCell = New DataGridCell(cx + 1, 0)

                                GoTo 11
                            End If

                            If I < 0 Then
                                DataGrid3.Enabled = False
                                GroupBox14.Visible = True
                                TextBox11.Focus()
                                TextBox11.Text = f0

                                Exit Sub

                            End If

                            ListBox9.Items.Clear()
                            For I = 0 To drf1.Tables(0).Rows.Count - 1
                                dr = drf1.Tables(0).Rows(I)
                                ListBox7.Items.Add(dr("mcom"))
                                ListBox9.Items.Add(dr("unite1"))
                            Next
                            DataGrid3.Enabled = False
                            GroupBox14.Visible = True
                            ListBox7.Focus()
                            TextBox11.Focus()
                            TextBox11.Text = f0


                        Catch ex As Exception
                            MsgBox(ex.Message, vbExclamation, "DorroRio - A1538")
                        End Try

                    End If

                Catch ex As Exception
                    ' cx becomes 0, so the following steps act on the first row.
                    cx = 0

                End Try

                ' Armed when the row differs from yy; xxx is cleared at once, and column 0 must be
                ' non-empty.
                If xxx = 1 And DataGrid3.Item(cx, 0).ToString <> "" Then 'sert bar code reader
                    xxx = 0

                    If DataGrid3.Item(cx, 1).ToString = "" Or DataGrid3.Item(cx, 1).ToString = "1" Then
                        DataGrid3.Item(cx, 1) = 1
                    End If

                    If DataGrid3.Item(cx, 3).ToString = "" Then

                        DataGrid3.Item(cx, 3) = 0 'remise
                    End If

                    If DataGrid3.Item(cx, 4).ToString = "" Then

                        DataGrid3.Item(cx, 4) = 0 'puht
                    End If

                    If DataGrid3.Item(cx, 5).ToString = "" Then

                        DataGrid3.Item(cx, 5) = 0 'ttc position

                    End If

                    If DataGrid3.Item(cx, 6).ToString = "" Then
                        DataGrid3.Item(cx, 6) = ComboBox3.Text 'tva
                    End If
                    ListBox7.Visible = True
                    ListBox7.BringToFront()

                    Dim murg1 As String

                    Dim drf1 As New DataSet
                    f0 = DataGrid3.Item(cx, 0).ToString
                    ListBox7.Items.Clear()

                    murg1 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"
                    Try
                        Dim Sda = New SqlDataAdapter(murg1, CSUD)
                        Sda.SelectCommand.Parameters.AddWithValue("@mcom", "%" & f0 & "%")
                        Sda.Fill(drf1)
                        I = drf1.Tables(0).Rows.Count - 1

                        ' A single match completes the name and unit in place, clears matex1 and
                        ' jumps to the totals without moving the cursor.
                        If I = 0 Then
                            u = drf1.Tables(0).Rows(0)
                            DataGrid3.Item(cx, 0) = u("mcom")
                            DataGrid3.Item(cx, 2) = u("unite1")
                            matnamex = u("mcom")
                            matex1 = 0

                            DataGrid3.Focus()
                            GoTo 11
                        End If

                        If I < 0 Then
                            DataGrid3.Enabled = False

                            GroupBox14.Visible = True
                            TextBox11.Focus()
                            TextBox11.Text = f0

                            Exit Sub

                        End If

                        ListBox9.Items.Clear()
                        For I = 0 To drf1.Tables(0).Rows.Count - 1
                            dr = drf1.Tables(0).Rows(I)
                            ListBox7.Items.Add(dr("mcom"))
                            ListBox9.Items.Add(dr("unite1"))
                        Next
                        DataGrid3.Enabled = False


                        GroupBox14.Visible = True
                        ListBox7.Focus()
                        TextBox11.Focus()
                        TextBox11.Text = f0
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                End If

                ' The row worked on is kept for the next call's comparison with cx.
                yy = cx

            End If

11:
            ' Column 5 is column 4 times column 1 through Val when Label109 is 0; a non-numeric
            ' Label109 throws, and the Catch lowers lin3.
            Try
                If Label109.Text = 0 Then ' si remise =0
                    DataGrid3.Item(cx, 5) = Val(DataGrid3.Item(cx, 4).ToString) * Val(DataGrid3.Item(cx, 1).ToString) 'toTTC
                Else 'si remise <>0

                    ' The direction is reversed from the first branch: column 4 comes from column
                    ' 3 and Label109, then column 5 from the new column 4. Example: column 3 = 25
                    ' and Label109 = "80" give column 4 = 25 × 80 / 100 = 20, and with quantity 3,
                    ' column 5 = 60.
                    DataGrid3.Item(cx, 4) = Val(DataGrid3.Item(cx, 3).ToString) * Label109.Text / 100 'puht

                    DataGrid3.Item(cx, 5) = Val(DataGrid3.Item(cx, 4).ToString) * Val(DataGrid3.Item(cx, 1).ToString) 'toTTC

                End If

                ' j restarts at 0 and sums column 5 of rows 0 to lin3 through Val, so empty cells
                ' count as 0.
                j = 0
                For I = 0 To lin3
                    j = j + Val(DataGrid3.Item(I, 5).ToString)
                Next
            Catch ex As Exception
                lin3 = lin3 - 1
            End Try

            ' Label17 gets the sum even when the loop stopped early, showing the partial total
            ' reached.
            Label17.Text = j

            ' These label updates sit outside the Try and use Val, which gives 0 for non-numeric
            ' text, so they run on every pass that reaches this point.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text) 'tva total de a payer
            ' These copies feed the sum just below on this same event.
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            ' Label117, Label116 and Label115 are refreshed just above, so this sum uses the
            ' current values.
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)

            ' Label109 takes the new total, so the next call's totals step reads this result, and
            ' a non-zero total sends it to the line that derives column 4 from column 3. Example:
            ' Label9 "100", Label12 "19" and Label101 "1" give Label114 = 120, and Label109 and
            ' Label56 both become "120".
            Label109.Text = Label114.Text 'total a payer

            ' Label20 gets the same sum as at the start of this group, since Label12 and Label101
            ' are not changed in between.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text) 'tva total de a payer
            ' Label56 shows the same total as Label114 and Label109.
            Label56.Text = Label114.Text

            ' fin avec tva
        End If

    End Sub

End Class
