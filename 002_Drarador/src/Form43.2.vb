' Searches treetable1 in two ways and shows the matches in pop-up lists. Text in TextBox1 is
' matched against mcom among rows whose mchek is 0, 2 or 3, and the matches fill ListBox1. Three
' or more characters in TextBox3 are matched against trem2 among rows whose mchek is 1, 4 or 5,
' and the matches fill ListView2 with mnumber and mname. Picking from ListBox1 puts the mcom text
' into TextBox1 and clears Label10 and Label20; picking from ListView2 fills those labels and
' clears both text boxes, so only one kind of choice is held at a time. The handlers share the
' data_adapter2/data_set2/kk2 fields and depend on each other's TextChanged events, because
' setting a box's text re-runs its search. On load the form fills the store combo from stores1 and
' prepares a numbered, striped 200-row DataGridView1.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports Microsoft
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data
Imports System.Management
Imports DevComponents.DotNetBar.Controls
Imports PrintStyle.PrintDataGridView

Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Colour table handed to ToolStripProfessionalRenderer when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    'form variable
    Dim data_adapter5, data_adapter2 As SqlDataAdapter
    ''' <summary>
    ''' The 5 fields serve only the stores1 query in the load handler. The 2 fields are reused by
    ''' every treetable1 search, and each search replaces the adapter and dataset left by the
    ''' previous one.
    ''' </summary>
    Dim data_set5, data_set2 As DataSet
    Dim data_row5, data_row2 As DataRow
    Dim strSQL5, strSQL2 As String
    ''' <summary>
    ''' Holds the row count minus one, so -1 means no rows and 0 means exactly one row.
    ''' </summary>
    Dim kk5, kk2 As Integer
    ''' <summary>
    ''' Each flag is 1 when the matching CheckedListBox1 item is checked and 0 otherwise; only the
    ''' load handler sets them.
    ''' </summary>
    Dim pic_1, pic_2, pic_3, pic_4, pic_5, pic_6 As Integer
    Dim item As ListViewItem

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Runs a two-stage search. An exact mcom match that finds exactly one row needs no list;
    ''' otherwise a substring match fills ListBox1.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Dim aa As String = TextBox1.Text.Trim
            ' Blank or whitespace-only input hides the list and runs no query.
            If aa = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If
            ListBox1.Items.Clear()
            ' Clearing TextBox3 raises its TextChanged handler only if it held text. That handler
            ' empties ListView2 and leaves TextBox1 as typed.
            TextBox3.Text = ""
            ' AND binds tighter than OR, so each OR branch means mcom equals the text and mchek is
            ' that one value.
            strSQL2 = "select * from treetable1 where mcom = @aa AND mchek = '0' OR mcom = @aa AND mchek = '2' OR mcom = @aa AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@aa", aa)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' If exactly one row matches exactly, the name is already complete and the list stays
            ' hidden. With no exact match (kk2 = -1) or with two or more, the code falls through
            ' to the substring search.
            If kk2 = 0 Then '================ فقط سجل واحد لمباشر مطابق
                ListBox1.Visible = False
                Exit Sub
            End If
            ' The wildcards on both sides mean that typing "ab" matches any mcom containing "ab"
            ' anywhere, such as "xaby".
            strSQL2 = "select * from treetable1 where mcom like '%' + @aa + '%' AND mchek = '0' OR mcom like '%' + @aa + '%' AND mchek = '2' OR mcom like '%' + @aa + '%' AND mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@aa", aa)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2.Item("mcom")) '=============== اسم العميل
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4168")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every mcom in the 0/2/3 group with no filter. Clearing TextBox3 first empties
    ''' ListView2 through its handler; TextBox1 keeps its text.
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        Try
            ListBox1.Items.Clear()
            TextBox3.Text = ""
            strSQL2 = "select * from treetable1 where mchek = '0' OR mchek = '2' OR mchek = '3' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2.Item("mcom")) '=============== اسم العميل
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4169")
        End Try
    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Escape clears TextBox3, and its TextChanged handler then empties ListView2.
        If e.KeyChar = Chr(27) Then '---------- الهروب
            ListView2.Visible = False
            TextBox3.Text = ""
            ListView2.Visible = False
            TextBox3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs the second search, which fills ListView2. Each match appears as an mnumber item with an
    ''' mname subitem, striped in two colours.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim i As Integer
        Try
            ListView2.Items.Clear()
            ' Clearing TextBox1 makes its handler hide ListBox1. This happens only for non-empty
            ' text, so clearing TextBox3 from elsewhere leaves TextBox1 alone.
            If TextBox3.Text <> "" Then TextBox1.Text = ""
            Dim aa As String = TextBox3.Text.Trim
            ' Short input is ignored: "ab" hides the list and runs no query, while "abc" searches.
            If aa = "" Or aa.Length < 3 Then
                ListView2.Visible = False
                Exit Sub
            End If
            ' An exact mname match that finds exactly one row hides the list and stops, as in
            ' TextBox1's handler.
            strSQL2 = "select * from treetable1 where mname = @aa AND mchek = '1' OR mname = @aa AND mchek = '4' OR mname = @aa AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@aa", aa)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then '================ فقط سجل واحد لمباشر مطابق
                ListView2.Visible = False
                Exit Sub
            End If
            ' This stage matches trem2, not mname, so the listed rows are chosen by trem2 content
            ' even though mname is what is shown.
            strSQL2 = "select * from treetable1 where trem2 like '%' + @aa + '%' AND mchek = '1' or trem2 like '%' + @aa + '%' AND mchek = '4' or trem2 like '%' + @aa + '%' AND mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@aa", aa)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ' Column order matters: ListView2_DoubleClick reads mnumber back from
                    ' SubItems(0) and mname from SubItems(1).
                    item = ListView2.Items.Add(data_row2.Item("mnumber"))
                    item.SubItems.Add(data_row2.Item("mname"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' coloring rows
            Dim ss As Integer
            ' Alternates from the first item: items 0, 2, 4… are LemonChiffon and items 1, 3… are
            ' White. With no items the loop does nothing.
            ss = 1
            Try
                For i1 = 0 To ListView2.Items.Count - 1
                    If ss = 1 Then
                        ListView2.Items(i1).BackColor = Color.LemonChiffon
                        ss = 2
                    ElseIf ss = 2 Then
                        ListView2.Items(i1).BackColor = Color.White
                        ss = 1
                    End If
                Next
                ss = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4170")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every row of the 1/4/5 group with no filter, using the same columns and striping as
    ''' the TextBox3 search. It does not touch TextBox3.
    ''' </summary>
    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        Try
            ListView2.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    item = ListView2.Items.Add(data_row2.Item("mnumber"))
                    item.SubItems.Add(data_row2.Item("mname"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' coloring rows
            Dim ss As Integer
            ss = 1
            Try
                For i1 = 0 To ListView2.Items.Count - 1
                    If ss = 1 Then
                        ListView2.Items(i1).BackColor = Color.LemonChiffon
                        ss = 2
                    ElseIf ss = 2 Then
                        ListView2.Items(i1).BackColor = Color.White
                        ss = 1
                    End If
                Next
                ss = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4171")
        End Try
    End Sub
    ''' <summary>
    ''' Setting TextBox1 re-runs its search. When several rows match exactly, that search reopens
    ''' ListBox1, so the list is hidden again right after. The search also clears TextBox3.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
        TextBox3.Text = ""
        Label10.Text = ""
        Label20.Text = ""
    End Sub
    ''' <summary>
    ''' Preselects the first entry so that pressing Enter in the KeyPress handler has a SelectedItem
    ''' to copy.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter reuses the double-click path. Escape hides the list and selects TextBox1's text
        ' for retyping.
        If e.KeyChar = ChrW(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then '---------- الهروب
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Copies the number and name of the selected row into Label10 and Label20. If several rows are
    ''' selected, the last one in the loop wins.
    ''' </summary>
    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Try
            Dim m_id As String
            Dim ff As String
            For Each i As ListViewItem In ListView2.SelectedItems
                m_id = i.SubItems(0).Text.Trim
                ff = i.SubItems(1).Text.Trim
            Next
            Label10.Text = m_id
            Label20.Text = ff
            ' Each cleared box triggers its own handler: clearing TextBox1 hides ListBox1, and
            ' clearing TextBox3 empties ListView2.
            TextBox1.Text = ""
            TextBox3.Text = ""
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub
    ''' <summary>
    ''' Selects the first item on entry so that Enter in ListView2_KeyPress finds a selection.
    ''' </summary>
    Private Sub ListView2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = ChrW(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then '---------- الهروب
            ListView2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Handles Form43's own Load event. It sets up the toolbar, the grid, the store combo and the
    ''' column checkboxes.
    ''' </summary>
    Private Sub Form205_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Rows must exist before striping and numbering, because both helpers walk only the
            ' rows already in the grid.
            DataGridView1.Rows.Add(200)
            Call coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ComboBox2.Text = "الوحدة الاولى"
            ComboBox1.Items.Clear()
            strSQL5 = "select * from stores1 order by sdef asc"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            For i = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                ' The "show all" entry is added inside the loop at i = 0. It therefore heads the
                ' list only when stores1 returns at least one row, and the store names follow in
                ' sdef order.
                If i = 0 Then
                    ComboBox1.Items.Add("عرض الكل")
                End If
                ComboBox1.Items.Add(data_row5.Item("sname"))
            Next
            ComboBox1.Text = "عرض الكل"
            ' Items 0 to 4 are unchecked and Column4 to Column8 hidden. Item 5 is checked and
            ' Column9 shown. Any item past index 5 is left as it is.
            For i = 0 To CheckedListBox1.Items.Count - 1
                If i = 0 Then
                    CheckedListBox1.SetItemChecked(i, False)
                    Me.Column4.Visible = False
                End If
                If i = 1 Then
                    CheckedListBox1.SetItemChecked(i, False)
                    Me.Column5.Visible = False
                End If
                If i = 2 Then
                    CheckedListBox1.SetItemChecked(i, False)
                    Me.Column6.Visible = False
                End If
                If i = 3 Then
                    CheckedListBox1.SetItemChecked(i, False)
                    Me.Column7.Visible = False
                End If
                If i = 4 Then
                    CheckedListBox1.SetItemChecked(i, False)
                    Me.Column8.Visible = False
                End If
                If i = 5 Then
                    CheckedListBox1.SetItemChecked(i, True)
                    Me.Column9.Visible = True
                End If
            Next
            ' Every pass reads the same six fixed indexes, so the result is the same as one pass.
            ' Index 5 is read, so the list must hold at least six items or the Catch reports the
            ' error.
            For i = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemChecked(0) = True Then
                    pic_1 = 1
                Else
                    pic_1 = 0
                End If
                If CheckedListBox1.GetItemChecked(1) = True Then
                    pic_2 = 1
                Else
                    pic_2 = 0
                End If
                If CheckedListBox1.GetItemChecked(2) = True Then
                    pic_3 = 1
                Else
                    pic_3 = 0
                End If
                If CheckedListBox1.GetItemChecked(3) = True Then
                    pic_4 = 1
                Else
                    pic_4 = 0
                End If
                If CheckedListBox1.GetItemChecked(4) = True Then
                    pic_5 = 1
                Else
                    pic_5 = 0
                End If
                If CheckedListBox1.GetItemChecked(5) = True Then
                    pic_6 = 1
                Else
                    pic_6 = 0
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4172")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers and skips the new-row placeholder, so the 200 rows
    ''' added at load get headers 1 to 200. The header width is always set on DataGridView1,
    ''' whichever grid is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim rowNumber As Integer
        Try
            DataGridView1.RowHeadersWidth = 62
            rowNumber = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString
                    rowNumber += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Even-indexed rows get Lavender and odd-indexed rows get White, so rows 0 to 3 come out
    ''' Lavender, White, Lavender, White. Only rows that exist at the time of the call are coloured.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim ss As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    ss = 1
                ElseIf ss = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    ss = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    ss = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
End Class
