' Two parallel entry grids, DataGrid2 and DataGrid6, each hold an amount in column 0 and a name in
' column 1, and a third grid, DataGrid3, is recalculated from a percentage. When the current cell
' moves, the name is looked up with a contains-style LIKE query on treetable. One match fills the
' cell; no match, or several without an exact hit, disables the grid and opens a picker group box
' with a list. The list's double-click, Enter key or accept label writes the choice back, while
' Escape or the cancel label clears the row. Once a lookup settles, column 0 is summed and a chain
' of labels builds the total in Label114, which is copied into Label109 as CheckBox2's percentage
' base. The form fields zzz, xxx, yy, lin2, lin3 and lin4 carry state between these handlers.
Imports System.Data.SqlClient
Imports ZXing
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Management
Imports DraradorDesktopSerial
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes rows 0 to lin3 of DataGrid3, using Label109 as a percentage. Checked: column 4 =
    ''' column 3 × Label109 / 100, then column 5 = column 4 × column 1. Unchecked: column 3 is
    ''' derived back as column 4 × 100 / Label109. Example: Label109 = 200 and column 3 = 10 give
    ''' column 4 = 20, and with column 1 = 3, column 5 = 60. Unchecking then gives 20 × 100 / 200 =
    ''' 10 again, so the two modes invert each other.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            ch1 = 1
        Else
            ch1 = 0
        End If
        ' ch1 is set just above from the check state, so exactly one of the two branches runs.
        If ch1 = 1 Then
            For i = 0 To lin3
                ' With a zero base only the line total in column 5 is refreshed, so the unchecked
                ' branch never divides by Label109 when it is 0.
                If Label109.Text = 0 Then
                    DataGrid3.Item(i, 5) = Val(DataGrid3.Item(i, 4).ToString) * Val(DataGrid3.Item(i, 1).ToString)
                Else
                    ' Label109.Text is a string that VB converts implicitly to a number here.
                    DataGrid3.Item(i, 4) = Val(DataGrid3.Item(i, 3).ToString) * Label109.Text / 100
                    DataGrid3.Item(i, 5) = Val(DataGrid3.Item(i, 4).ToString) * Val(DataGrid3.Item(i, 1).ToString)
                End If

            Next
        ElseIf ch1 = 0 Then
            For i = 0 To lin3
                If Label109.Text = 0 Then
                    DataGrid3.Item(i, 5) = Val(DataGrid3.Item(i, 4).ToString) * Val(DataGrid3.Item(i, 1).ToString)
                Else
                    ' Column 5 is computed from column 4 before column 3 is derived; column 4
                    ' itself stays unchanged in this mode.
                    DataGrid3.Item(i, 5) = Val(DataGrid3.Item(i, 4).ToString) * Val(DataGrid3.Item(i, 1).ToString)
                    DataGrid3.Item(i, 3) = Val(DataGrid3.Item(i, 4).ToString) * 100 / Label109.Text
                End If

            Next

        End If
    End Sub
    ''' <summary>
    ''' zzz = 2 marks DataGrid2 as the active grid, and ListBox4_Enter only auto-selects when it is
    ''' set. Row 0's amount is seeded with 0 when empty, so the first row always holds a number.
    ''' </summary>
    Private Sub DataGrid2_Enter(sender As Object, e As EventArgs) Handles DataGrid2.Enter
        zzz = 2

        Dim z1 As Integer = DataGrid2.CurrentCell.ColumnNumber
        Dim z2 As Integer = DataGrid2.CurrentCell.RowNumber
        If z2 = 0 And DataGrid2.Item(z2, 0).ToString = "" Then
            DataGrid2.Item(z2, 0) = 0
        End If
        zzz = 2
    End Sub
    ''' <summary>
    ''' Seeds row 0's amount with 0 like DataGrid2_Enter, but leaves zzz unchanged.
    ''' </summary>
    Private Sub DataGrid6_Enter(sender As Object, e As EventArgs) Handles DataGrid6.Enter
        Dim z1 As Integer = DataGrid6.CurrentCell.ColumnNumber
        Dim z2 As Integer = DataGrid6.CurrentCell.RowNumber
        If z2 = 0 And DataGrid6.Item(z2, 0).ToString = "" Then
            DataGrid6.Item(z2, 0) = 0
        End If

    End Sub
    ''' <summary>
    ''' Resolves the name on the current DataGrid2 row and then refreshes the totals. The name is
    ''' checked on entering column 2, on entering column 1, or once after a row change. Every path
    ''' that opens the picker or finds an exact match among several results exits before the totals
    ''' are recalculated.
    ''' </summary>
    Private Sub DataGrid2_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGrid2.CurrentCellChanged
        Try
            zzz = 2
            Dim ly As String
            Dim c1 As Integer = DataGrid2.CurrentCell.ColumnNumber
            Dim c As Integer = DataGrid2.CurrentCell.RowNumber
            ' Stepping into the name column with an empty amount seeds the amount with 0.
            If c1 = 1 And DataGrid2.Item(c, 0).ToString = "" Then
                DataGrid2.Item(c, 0) = 0
            End If
            ' yy holds the row recorded by the last ordinary move (the final Else). Landing on a
            ' different row sets xxx, so that row's name is checked once even outside columns 1
            ' and 2.
            If yy <> c Then
                xxx = 1
            End If
            If xxx = 1 And DataGrid2.Item(c, 0).ToString = "" Then
                DataGrid2.Item(c, 0) = 0
            End If
            ' lin2 is the highest row reached so far; the totals loop sums rows 0 through lin2
            ' inclusive.
            If lin2 < c Then lin2 = c
            ' Reaching column 2 with an empty name opens the picker at once, so the row cannot be
            ' left without choosing or cancelling.
            If c1 = 2 And DataGrid2.Item(c, 1).ToString = "" Then
                DataGrid2.Enabled = False
                GroupBox9.Visible = True
                GroupBox9.Focus()
                TextBox8.Focus()
                TextBox8.Text = ly
                zzz = 2
                Exit Sub
            ElseIf c1 = 2 And DataGrid2.Item(c, 1).ToString <> "" Then

                Dim DS2 As New DataSet
                zzz = 2
                ly = DataGrid2.Item(c, 1).ToString
                ' Wildcards on both sides make this a contains search. Typing "ab" matches "abc"
                ' and "cab". Rows with cchek = 2 are excluded and results are ordered by aname.
                Dim SQ2 As String = "select * from treetable where acom like @ly AND cchek <> 2 order by aname asc"
                Dim adp2 As New SqlDataAdapter(SQ2, CSUD)
                adp2.SelectCommand.Parameters.AddWithValue("@ly", "%" & ly & "%")
                adp2.TableMappings.Add("Table", "treetable")
                adp2.Fill(DS2)

                ' t2 is the row count minus one: 0 means exactly one match, a negative value means
                ' none, and a positive value means several.
                Dim t2 As Integer = DS2.Tables("treetable").Rows.Count - 1
                ListBox4.Items.Clear()
                If t2 = 0 Then
                    Dim DTrow2 As DataRow
                    DTrow2 = DS2.Tables("treetable").Rows(t2)
                    ' A single match replaces the partial text with the full acom value. No Exit
                    ' Sub follows, so the totals below still run.
                    DataGrid2.Item(c, 1) = DTrow2("acom")

                    DataGrid2.Focus()

                ElseIf t2 < 0 Then
                    ' With no match the grid is disabled while the picker is open, and the typed
                    ' text is placed in TextBox8 already selected for editing.
                    DataGrid2.Enabled = False
                    GroupBox9.Visible = True
                    GroupBox9.Focus()
                    TextBox8.Text = ly
                    TextBox8.Focus()
                    TextBox8.SelectAll()

                    zzz = 2
                    Exit Sub

                Else
                    ' If any result equals the typed text exactly, the handler leaves with the
                    ' picker closed and no totals; rows listed before that hit stay in ListBox4.
                    ' Otherwise every match is listed and the picker opens.
                    For j = 0 To t2
                        Dim DTrow2 As DataRow
                        DTrow2 = DS2.Tables("treetable").Rows(j)
                        If ly = DTrow2("acom") Then Exit Sub
                        ListBox4.Items.Add(DTrow2("acom"))
                    Next
                    DataGrid2.Enabled = False
                    GroupBox9.Visible = True
                    GroupBox9.Focus()
                    TextBox8.Text = ly
                    TextBox8.Focus()
                    zzz = 2
                    Exit Sub
                End If
            ElseIf c1 = 1 And DataGrid2.Item(c, 1).ToString <> "" Then

                Dim DS3 As New DataSet
                zzz = 2
                ly = DataGrid2.Item(c, 1).ToString
                Dim SQ3 As String = "select * from treetable where acom like @ly AND cchek <> 2 order by aname asc"
                Dim adp3 As New SqlDataAdapter(SQ3, CSUD)
                adp3.SelectCommand.Parameters.AddWithValue("@ly", "%" & ly & "%")
                adp3.TableMappings.Add("Table", "treetable")
                adp3.Fill(DS3)

                Dim t3 As Integer = DS3.Tables("treetable").Rows.Count - 1
                ListBox4.Items.Clear()
                If t3 = 0 Then
                    Dim DTrow2 As DataRow
                    DTrow2 = DS3.Tables("treetable").Rows(t3)
                    DataGrid2.Item(c, 1) = DTrow2("acom")
                    DataGrid2.Focus()
                    ' After the single-match fill, the cursor is put back on the name cell of the
                    ' same row.
                    DataGrid2.CurrentCell = New DataGridCell(c, 1)
                ElseIf t3 < 0 Then
                    DataGrid2.Enabled = False
                    GroupBox9.Visible = True
                    GroupBox9.Focus()
                    TextBox8.Text = ly
                    TextBox8.Focus()
                    TextBox8.SelectAll()

                    zzz = 2
                    Exit Sub

                Else
                    For j = 0 To t3
                        Dim DTrow2 As DataRow
                        DTrow2 = DS3.Tables("treetable").Rows(j)
                        ' An exact match sets zzz again before leaving, keeping DataGrid2 marked
                        ' active.
                        If ly = DTrow2("acom") Then
                            zzz = 2
                            Exit Sub
                        End If
                        ListBox4.Items.Add(DTrow2("acom"))
                    Next
                    DataGrid2.Enabled = False
                    GroupBox9.Visible = True
                    GroupBox9.Focus()
                    TextBox8.Text = ly
                    TextBox8.Focus()
                    zzz = 2
                    Exit Sub
                End If
            ElseIf xxx = 1 And DataGrid2.Item(c, 1).ToString <> "" Then
                ' Clearing xxx makes this row-change check run only once per row change. Unlike
                ' the column branches, an exact hit here jumps to label 10 and still refreshes the
                ' totals.
                xxx = 0
                Dim DS4 As New DataSet
                ly = DataGrid2.Item(c, 1).ToString
                ListBox4.Items.Clear()
                Dim SQ4 As String = "select * from treetable where acom like @ly AND cchek <> 2 order by aname asc"
                Dim adp4 As New SqlDataAdapter(SQ4, CSUD)
                adp4.SelectCommand.Parameters.AddWithValue("@ly", "%" & ly & "%")
                adp4.TableMappings.Add("Table", "treetable")
                adp4.Fill(DS4)

                Dim t4 As Integer = DS4.Tables("treetable").Rows.Count - 1
                If t4 = 0 Then
                    Dim DTrow2 As DataRow
                    DTrow2 = DS4.Tables("treetable").Rows(t4)
                    DataGrid2.Item(c, 1) = DTrow2("acom")
                    DataGrid2.Focus()
                ElseIf t4 < 0 Then
                    ' The no-match case here fills TextBox8 after focusing it and without
                    ' SelectAll, so the text is not preselected.
                    DataGrid2.Enabled = False
                    GroupBox9.Visible = True
                    GroupBox9.Focus()
                    TextBox8.Focus()
                    TextBox8.Text = ly
                    Exit Sub

                Else
                    ' If the name already equals a match, the picker stays closed and the totals
                    ' run. Otherwise several matches open the picker.
                    For j = 0 To t4
                        Dim DTrow2 As DataRow
                        DTrow2 = DS4.Tables("treetable").Rows(j)
                        If ly = DTrow2("acom") Then GoTo 10
                        ListBox4.Items.Add(DTrow2("acom"))
                    Next
                    DataGrid2.Enabled = False
                    GroupBox9.Visible = True
                    GroupBox9.Focus()
                    TextBox8.Text = ly
                    TextBox8.Focus()
                    zzz = 2
                    Exit Sub
                End If

            Else : yy = c
            End If
10:
            ' Reached after a single-match fill, an exact-match jump, or an ordinary move that
            ' only recorded yy.
            Dim sum As Decimal = 0
            Try
                For i = 0 To lin2
                    ' Val turns blank or non-numeric cells into 0. Example: rows holding 5 and 7.5
                    ' give a sum of 12.5.
                    sum = sum + Val(DataGrid2.Item(i, 0).ToString())
                Next
            Catch ex As Exception
                ' If row lin2 no longer exists, Item throws. The partial sum is kept, and lin2
                ' shrinks by one so the next pass stops a row earlier.
                lin2 -= 1
            End Try
            ' Label12 is overwritten first, so Label20, Label116 and Label114 below use the sum
            ' just computed.
            Label12.Text = sum
            ' Label20 is the combined total of both grids' amounts.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text

            ' The grand total is Label9 plus both grid sums. Example: 100 + 12.5 + 30 = 142.5,
            ' which then becomes Label109, the base for CheckBox2's percentage.
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
            zzz = 2
        Catch ex As Exception
            ' Any failure in the lookup or the totals is shown as a message and ends the handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1539")
        End Try

    End Sub
    ''' <summary>
    ''' Does the same for DataGrid6, using sss, lin4, ListBox10, GroupBox15 and TextBox12, and
    ''' writes its sum into Label101. yy and xxx are shared with DataGrid2, so a row number recorded
    ''' in one grid is compared in the other.
    ''' </summary>
    Private Sub DataGrid6_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGrid6.CurrentCellChanged
        Try
            ' zzz = 6 means ListBox4_Enter will not auto-select while this grid is the active one.
            zzz = 6
            Dim sss As String
            Dim c1 As Integer = Me.DataGrid6.CurrentCell.ColumnNumber
            Dim c As Integer = Me.DataGrid6.CurrentCell.RowNumber
            If c1 = 1 And DataGrid6.Item(c, 0).ToString = "" Then
                DataGrid6.Item(c, 0) = 0
            End If
            If yy <> c Then
                xxx = 1
            End If
            If xxx = 1 And DataGrid6.Item(c, 0).ToString = "" Then
                DataGrid6.Item(c, 0) = 0
            End If

            If lin4 < c Then lin4 = c
            ' An empty name in column 2 opens the DataGrid6 picker right away; the search text box
            ' gets sss, which has not been read from the grid yet.
            If c1 = 2 And DataGrid6.Item(c, 1).ToString = "" Then
                DataGrid6.Enabled = False
                GroupBox15.Visible = True
                GroupBox15.Focus()
                TextBox12.Focus()
                TextBox12.Text = sss
                Exit Sub
            ElseIf c1 = 2 And DataGrid6.Item(c, 1).ToString <> "" Then

                Dim DS2 As New DataSet

                sss = DataGrid6.Item(c, 1).ToString
                Dim SQ2 As String = "select * from treetable where acom like @sss AND cchek <> 2 order by aname asc"
                Dim adp2 As New SqlDataAdapter(SQ2, CSUD)
                adp2.SelectCommand.Parameters.AddWithValue("@sss", "%" & sss & "%")
                adp2.TableMappings.Add("Table", "treetable")
                adp2.Fill(DS2)

                ' Same count rule: 0 is one match, negative is none, positive is several.
                Dim t2 As Integer = DS2.Tables("treetable").Rows.Count - 1
                ListBox10.Items.Clear()
                If t2 = 0 Then
                    Dim DTrow2 As DataRow
                    DTrow2 = DS2.Tables("treetable").Rows(t2)
                    DataGrid6.Item(c, 1) = DTrow2("acom")

                    DataGrid6.Focus()

                ElseIf t2 < 0 Then
                    DataGrid6.Enabled = False
                    GroupBox15.Visible = True
                    GroupBox15.Focus()
                    TextBox12.Text = sss
                    TextBox12.Focus()
                    TextBox12.SelectAll()

                    Exit Sub

                Else
                    For j = 0 To t2
                        Dim DTrow2 As DataRow
                        DTrow2 = DS2.Tables("treetable").Rows(j)
                        ' An exact match among several results leaves without opening the picker
                        ' and without recalculating totals.
                        If sss = DTrow2("acom") Then Exit Sub
                        ListBox10.Items.Add(DTrow2("acom"))
                    Next
                    DataGrid6.Enabled = False
                    GroupBox15.Visible = True
                    GroupBox15.Focus()
                    TextBox12.Text = sss
                    TextBox12.Focus()
                    Exit Sub
                End If
            ElseIf c1 = 1 And DataGrid6.Item(c, 1).ToString <> "" Then

                Dim DS3 As New DataSet

                sss = DataGrid6.Item(c, 1).ToString
                Dim SQ3 As String = "select * from treetable where acom like @sss AND cchek <> 2 order by aname asc"
                Dim adp3 As New SqlDataAdapter(SQ3, CSUD)
                adp3.SelectCommand.Parameters.AddWithValue("@sss", "%" & sss & "%")
                adp3.TableMappings.Add("Table", "treetable")
                adp3.Fill(DS3)

                Dim t3 As Integer = DS3.Tables("treetable").Rows.Count - 1
                ListBox10.Items.Clear()
                If t3 = 0 Then
                    Dim DTrow2 As DataRow
                    DTrow2 = DS3.Tables("treetable").Rows(t3)
                    DataGrid6.Item(c, 1) = DTrow2("acom")
                    DataGrid6.Focus()
                    ' Keeps the cursor on the name cell after the single match is filled in.
                    DataGrid6.CurrentCell = New DataGridCell(c, 1)

                ElseIf t3 < 0 Then
                    DataGrid6.Enabled = False
                    GroupBox15.Visible = True
                    GroupBox15.Focus()
                    TextBox12.Text = sss
                    TextBox12.Focus()
                    TextBox12.SelectAll()

                    Exit Sub

                Else
                    For j = 0 To t3
                        Dim DTrow2 As DataRow
                        DTrow2 = DS3.Tables("treetable").Rows(j)
                        If sss = DTrow2("acom") Then Exit Sub
                        ListBox10.Items.Add(DTrow2("acom"))
                    Next
                    DataGrid6.Enabled = False
                    GroupBox15.Visible = True
                    GroupBox15.Focus()
                    TextBox12.Text = sss
                    TextBox12.Focus()
                    Exit Sub
                End If
            ElseIf xxx = 1 And DataGrid6.Item(c, 1).ToString <> "" Then
                ' Cleared so the row-change lookup runs only once; as in DataGrid2, an exact hit
                ' jumps to the totals.
                xxx = 0
                Dim DS4 As New DataSet

                sss = DataGrid6.Item(c, 1).ToString
                ListBox10.Items.Clear()
                Dim SQ4 As String = "select * from treetable where acom like @sss AND cchek <> 2 order by aname asc"
                Dim adp4 As New SqlDataAdapter(SQ4, CSUD)
                adp4.SelectCommand.Parameters.AddWithValue("@sss", "%" & sss & "%")
                adp4.TableMappings.Add("Table", "treetable")
                adp4.Fill(DS4)

                Dim t4 As Integer = DS4.Tables("treetable").Rows.Count - 1
                If t4 = 0 Then
                    Dim DTrow2 As DataRow
                    DTrow2 = DS4.Tables("treetable").Rows(t4)
                    DataGrid6.Item(c, 1) = DTrow2("acom")

                    DataGrid6.Focus()

                ElseIf t4 < 0 Then
                    DataGrid6.Enabled = False
                    GroupBox15.Visible = True
                    GroupBox15.Focus()
                    TextBox12.Focus()
                    TextBox12.Text = sss

                    Exit Sub

                Else
                    For j = 0 To t4
                        Dim DTrow2 As DataRow
                        DTrow2 = DS4.Tables("treetable").Rows(j)
                        If sss = DTrow2("acom") Then GoTo 10
                        ListBox10.Items.Add(DTrow2("acom"))
                    Next
                    DataGrid6.Enabled = False
                    GroupBox15.Visible = True
                    GroupBox15.Focus()
                    TextBox12.Text = sss
                    TextBox12.Focus()
                    Exit Sub
                End If

            Else : yy = c

            End If
10:
            ' Summed the same way as DataGrid2: Val treats blanks as 0, and a missing last row
            ' shrinks lin4 by one.
            Dim sum2 As Decimal = 0
            Try
                For i = 0 To lin4
                    sum2 = sum2 + Val(DataGrid6.Item(i, 0).ToString())
                Next
            Catch ex As Exception
                lin4 = lin4 - 1
            End Try

            ' Label101 is overwritten before Label20 and Label115 copy it, so Label114 uses the
            ' new sum. This mirrors DataGrid2 writing into Label12.
            Label101.Text = sum2
            ' Label20 is rebuilt from both sums, so it matches whichever grid changed last.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1540")
        End Try
    End Sub
    ''' <summary>
    ''' Accepts the picked name. While the picker is open the grid is disabled, so CurrentCell is
    ''' still the row that opened it. The list is cleared, the picker hidden, and the cursor moved
    ''' to column 2. Moving there raises CurrentCellChanged, which looks up the now-complete name
    ''' again.
    ''' </summary>
    Private Sub ListBox4_DoubleClick(sender As Object, e As EventArgs) Handles ListBox4.DoubleClick
        Dim c1 As Integer = DataGrid2.CurrentCell.ColumnNumber
        Dim c As Integer = DataGrid2.CurrentCell.RowNumber
        DataGrid2.Item(c, 1) = ListBox4.SelectedItem
        ' Called directly to restore both link labels to linkFont, clearing any hover underline.
        Label91_MouseMove(sender, Nothing)
        TextBox8.Text = ""

        ListBox4.Items.Clear()
        GroupBox9.Visible = False
        DataGrid2.Enabled = True
        DataGrid2.Focus()
        DataGrid2.CurrentCell = New DataGridCell(c, 2)

    End Sub
    ''' <summary>
    ''' DataGrid6 counterpart of ListBox4_DoubleClick, with the same accept steps and cursor move to
    ''' column 2.
    ''' </summary>
    Private Sub ListBox10_DoubleClick(sender As Object, e As EventArgs) Handles ListBox10.DoubleClick
        Dim c1 As Integer = Me.DataGrid6.CurrentCell.ColumnNumber
        Dim c As Integer = Me.DataGrid6.CurrentCell.RowNumber
        DataGrid6.Item(c, 1) = ListBox10.SelectedItem
        Label124_MouseMove(sender, Nothing)
        TextBox12.Text = ""

        ListBox10.Items.Clear()
        GroupBox15.Visible = False
        DataGrid6.Enabled = True
        DataGrid6.Focus()
        DataGrid6.CurrentCell = New DataGridCell(c, 2)
    End Sub
    ''' <summary>
    ''' When focus enters the list, the first item is preselected. If the list holds a single item,
    ''' it is accepted at once with the same steps as a double-click. This only happens while
    ''' DataGrid2 is the active grid (zzz = 2).
    ''' </summary>
    Private Sub ListBox4_Enter(sender As Object, e As EventArgs) Handles ListBox4.Enter
        If zzz = 2 Then
            Dim c1 As Integer = DataGrid2.CurrentCell.ColumnNumber
            Dim c As Integer = DataGrid2.CurrentCell.RowNumber
            If ListBox4.Items.Count >= 1 Then
                ListBox4.SetSelected(0, True)
                If ListBox4.Items.Count = 1 Then
                    ListBox4.SetSelected(0, True)
                    DataGrid2.Item(c, 1) = ListBox4.SelectedItem
                    Label91_MouseMove(sender, Nothing)
                    TextBox8.Text = ""

                    ListBox4.Items.Clear()
                    GroupBox9.Visible = False
                    DataGrid2.Enabled = True
                    DataGrid2.Focus()
                    DataGrid2.CurrentCell = New DataGridCell(c, 2)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same auto-select and single-item accept for DataGrid6, but without a zzz check.
    ''' </summary>
    Private Sub ListBox10_Enter(sender As Object, e As EventArgs) Handles ListBox10.Enter

        Dim c1 As Integer = DataGrid6.CurrentCell.ColumnNumber
        Dim c As Integer = DataGrid6.CurrentCell.RowNumber
        If ListBox10.Items.Count >= 1 Then
            ListBox10.SetSelected(0, True)
            If ListBox10.Items.Count = 1 Then
                ListBox10.SetSelected(0, True)
                DataGrid6.Item(c, 1) = ListBox10.SelectedItem
                Label124_MouseMove(sender, Nothing)
                TextBox12.Text = ""

                ListBox10.Items.Clear()
                GroupBox15.Visible = False
                DataGrid6.Enabled = True
                DataGrid6.Focus()
                DataGrid6.CurrentCell = New DataGridCell(c, 2)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter accepts the selection like a double-click, and Escape cancels like the cancel label.
    ''' </summary>
    Private Sub ListBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox4.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ListBox4_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            Label83_Click(sender, e)
        End If
    End Sub
    Private Sub ListBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox10.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ListBox10_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            Label122_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Enter and Escape route to the double-click handler and the cancel label, the same as for the
    ''' other lists.
    ''' </summary>
    Private Sub ListBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ListBox3_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            Label81_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Accept link: resets the link fonts and then takes the same path as a double-click.
    ''' </summary>
    Private Sub Label90_Click(sender As Object, e As EventArgs) Handles Label90.Click
        Label91_MouseMove(sender, Nothing)
        ListBox4_DoubleClick(sender, e)
    End Sub
    Private Sub Label123_Click(sender As Object, e As EventArgs) Handles Label123.Click
        Label124_MouseMove(sender, Nothing)
        ListBox10_DoubleClick(sender, e)
    End Sub
    ''' <summary>
    ''' Cancels the picker and clears the row: the amount becomes 0, the name becomes empty, and the
    ''' cursor returns to column 0. The resulting cell change takes the ordinary-move path and
    ''' recalculates the totals without that amount.
    ''' </summary>
    Private Sub Label83_Click(sender As Object, e As EventArgs) Handles Label83.Click
        Label91_MouseMove(sender, Nothing)
        TextBox8.Text = ""

        ListBox4.Items.Clear()
        GroupBox9.Visible = False
        DataGrid2.Enabled = True
        DataGrid2.Focus()
        Dim c1 As Integer = DataGrid2.CurrentCell.ColumnNumber
        Dim c As Integer = DataGrid2.CurrentCell.RowNumber
        DataGrid2.Item(c, 0) = 0
        DataGrid2.Item(c, 1) = ""
        DataGrid2.CurrentCell = New DataGridCell(c, 0)
    End Sub
    Private Sub Label122_Click(sender As Object, e As EventArgs) Handles Label122.Click
        Label124_MouseMove(sender, Nothing)
        TextBox12.Text = ""

        ListBox10.Items.Clear()
        GroupBox15.Visible = False
        DataGrid6.Enabled = True
        DataGrid6.Focus()
        Dim c1 As Integer = DataGrid6.CurrentCell.ColumnNumber
        Dim c As Integer = DataGrid6.CurrentCell.RowNumber
        DataGrid6.Item(c, 0) = 0
        DataGrid6.Item(c, 1) = ""
        DataGrid6.CurrentCell = New DataGridCell(c, 0)

    End Sub
    ''' <summary>
    ''' Hovering underlines the link with actFontU.
    ''' </summary>
    Private Sub Label90_MouseMove(sender As Object, e As MouseEventArgs) Handles Label90.MouseMove
        Label90.Font = actFontU
    End Sub
    Private Sub Label83_MouseMove(sender As Object, e As MouseEventArgs) Handles Label83.MouseMove
        Label83.Font = actFontU
    End Sub
    ''' <summary>
    ''' Moving over Label91 restores both picker links to linkFont. The accept and cancel paths call
    ''' it directly for the same purpose.
    ''' </summary>
    Private Sub Label91_MouseMove(sender As Object, e As MouseEventArgs) Handles Label91.MouseMove
        Label90.Font = linkFont
        Label83.Font = linkFont
    End Sub
    ''' <summary>
    ''' Restores the DataGrid6 picker links to linkFont.
    ''' </summary>
    Private Sub Label124_MouseMove(sender As Object, e As MouseEventArgs) Handles Label124.MouseMove
        Label123.Font = linkFont
        Label122.Font = linkFont
    End Sub
    ''' <summary>
    ''' Live search into ListBox3. It matches treetable1 rows with mchek = 1 whose mcom contains the
    ''' typed text, and also whose mprime contains ComboBox4's text when that is filled, ordered by
    ''' mname.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            Dim s1 As String
            Dim s2 As String
            Dim s3 As String
            Dim DS As New DataSet
            s3 = TextBox10.Text
            s2 = ComboBox4.Text
            ListBox3.Items.Clear()
            If ComboBox4.Text = "" Then
                s1 = "select * from treetable1 where mchek = 1 AND mcom like @s3 order by mname"
            Else
                s1 = "select * from treetable1 where mchek = 1 AND mcom like @s3 and mprime like @s2 order by mname"
            End If

            Dim adp As New SqlDataAdapter(s1, CSUD)
            adp.SelectCommand.Parameters.AddWithValue("@s3", "%" & s3 & "%")
            ' Both parameters are always added; the query without the ComboBox4 filter simply does
            ' not reference @s2.
            adp.SelectCommand.Parameters.AddWithValue("@s2", "%" & s2 & "%")
            adp.TableMappings.Add("Table", "treetable1")
            adp.Fill(DS)
            ' The list is shown and brought to the front even when the search returned nothing.
            ListBox3.Visible = True
            ListBox3.BringToFront()
            Dim t2 As Integer = DS.Tables("treetable1").Rows.Count - 1
            ' With no match or several, focus stays in the box with the caret at the end, so
            ' typing continues uninterrupted.
            If t2 < 0 Then
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            ElseIf t2 = 0 Then

                Dim DTrow As DataRow
                DTrow = DS.Tables("treetable1").Rows(t2)
                ListBox3.Items.Add(DTrow("mcom"))
                ' A single match replaces the text with the full mcom, which raises TextChanged
                ' again with that value. If the search still returns that one row, the assigned
                ' text is identical, so no further change event follows.
                TextBox10.Text = DTrow("mcom")
            ElseIf t2 > 0 Then
                For j = 0 To t2
                    Dim DTrow As DataRow
                    DTrow = DS.Tables("treetable1").Rows(j)
                    ListBox3.Items.Add(DTrow("mcom"))
                Next

                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0

            End If
        Catch ex As Exception
            ' Query or fill failures are reported and leave ListBox3 as already cleared or partly
            ' filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1541")
        End Try
    End Sub
End Class
