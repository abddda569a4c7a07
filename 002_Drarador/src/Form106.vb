' Fills combo boxes from SQL Server lookup tables when the form loads, and lets the user find
' treetable1 records by typing into two text boxes. Matches appear in drop-down list boxes.
' Form106_Load runs the three loaders, sets both date pickers from shared values and pre-creates
' rows in both grids. The TextBox3 and TextBox4 handlers put a unique match straight into the box,
' or fill ListBox3 or ListBox4 with candidates. The list boxes' Enter, double-click and key
' handlers then copy the chosen entry back. The adapter, dataset, row and count fields are shared
' by every handler, so each query overwrites whatever the previous one left there.
Imports System.Data.SqlClient

Partial Public Class Form106
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Color table handed to the ToolStrip's professional renderer when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim data_adapter20 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_set20 As DataSet
    Dim data_set2 As DataSet
    Dim data_row20 As DataRow
    Dim data_row2 As DataRow
    Dim query20 As String
    ''' <summary>
    ''' Holds the index of the last returned row, that is the row count minus one, so -1 means the
    ''' query returned nothing and For loops up to it run zero times.
    ''' </summary>
    Dim kk20 As Integer
    Dim kk2 As Integer
    Dim i As Integer
    ''' <summary>
    ''' Set to 2 in TextBox3_TextChanged's Finally block, just before it is passed to r_press.
    ''' </summary>
    Dim n_press As Integer
    Dim strSQL2 As String
    Dim strSQL12 As String
    '*************************************
    Private Sub Form106_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Gives the toolbar its custom colors before any other setup is done.
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        ' The three loaders must run before ComboBox5.Text is set below, because lod_mst clears
        ' ComboBox5's item list.
        Call lod_klfa()
        Call lod_rnt()
        Call lod_mst()
        DateTimePicker1.Value = ffdate
        DateTimePicker2.Value = new_date
        ' The loop runs for j = 0 through 100, so each grid starts with 101 empty rows before the
        ' coloring and numbering helpers are applied to them.
        Dim j As Integer = 0
        While j <= 100
            DataGridView1.Rows.Add()
            DataGridView2.Rows.Add()
            j += 1
        End While
        ' Uses the same literal that lod_mst inserts ahead of the store names, so the box opens on
        ' that entry.
        ComboBox5.Text = "كل المستودعات"
        ComboBox3.Text = "الاولى"
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
        Call coloring_rows_DataGridView(DataGridView2)
        Call AutoNumberDataGridRows(DataGridView2)
    End Sub
    '*********************************************

    Public Sub lod_klfa()
        Try
            ' Gets every mklfa row sorted by mklfa2 and lists the mklfa2 values in ComboBox2. On
            ' an empty table the box is simply left empty.
            query20 = "select * from mklfa order by mklfa2 asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count() - 1
            ComboBox2.Items.Clear()
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row20("mklfa2"))
            Next
        Catch ex As Exception
            ' Any failure to connect or fill shows a message box and leaves ComboBox2 as it was
            ' when the error occurred.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2783")
        End Try
    End Sub
    '*************************************************
    Public Sub lod_rnt()
        Dim cb1, cb2 As String
        Try
            ' Rows come back sorted by bnumber in descending order, so equal bill numbers sit next
            ' to each other. Comparing each one with the last value added then gives a list of
            ' distinct numbers, largest first.
            strSQL12 = "select * from bill12 order by bnumber DESC"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count() - 1
            ComboBox1.Items.Clear()
            For j As Integer = 0 To kk12
                data_row12 = data_set12.Tables(0).Rows(j)
                ' The first row always seeds cb2, which is the value the later rows are compared
                ' against.
                If j = 0 Then
                    cb1 = Val(data_row12("bnumber"))
                    ComboBox1.Items.Add(cb1)
                    cb2 = cb1
                Else
                    cb1 = Val(data_row12("bnumber"))
                    ' Example: bnumbers 9, 9, 7 add 9 and then 7, and the second 9 is skipped.
                    If cb1 <> cb2 Then
                        ComboBox1.Items.Add(cb1)
                        cb2 = cb1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2784")
        End Try
    End Sub
    '*************************************************
    Public Sub lod_mst()
        Try
            ' Store names are listed in sdef order.
            query13 = "select * from stores1 order by sdef asc"
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count() - 1
            ComboBox5.Items.Clear()
            For j As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(j)
                ' The fixed first entry is added only when the first row is processed. If stores1
                ' returns no rows, ComboBox5 gets no entries at all, not even that one.
                If j = 0 Then
                    ComboBox5.Items.Add("كل المستودعات")
                    ComboBox5.Items.Add(data_row13("sname"))
                Else
                    ComboBox5.Items.Add(data_row13("sname"))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2785")
        End Try
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Escape (character 27) empties the search box and hides its candidate list.
        If e.KeyChar = ChrW(27) Then
            TextBox3.Text = ""
            ListBox3.Items.Clear()
            ListBox3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves TextBox3, it runs a partial-match search on mcom, limited to rows with
    ''' mchek = 1.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            If TextBox3.Text = "" Then
                ListBox3.Visible = False
            Else
                ListBox3.Items.Clear()
                Dim aa As String = TextBox3.Text.Trim()
                strSQL2 = "select * from treetable1 where mcom like @aa AND mchek = 1 order by mname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                ' The trimmed text is wrapped in % wildcards and passed as a parameter, so "abc"
                ' matches any mcom that contains abc.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@aa", "%" & aa & "%")
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count() - 1
                ' No match clears the box. Exactly one match (kk2 = 0) replaces the typed text
                ' with the full mcom. Several matches fill ListBox3 and move focus to it.
                If kk2 < 0 Then
                    ListBox3.Visible = False
                    TextBox3.Text = ""
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox3.Text = data_row2("mcom")
                    ListBox3.Visible = False
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox3.Items.Add(data_row2("mcom"))
                    Next
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                    ListBox3.Select()
                    ListBox3.Focus()
                    ' Preselects the first candidate so that pressing Enter in ListBox3 picks it
                    ' right away.
                    ListBox3.SetSelected(0, True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2800")
        End Try
    End Sub

    ''' <summary>
    ''' Works like TextBox3_Leave, but searches trem1 and lists trem1 values in ListBox4.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Dim a, aa, b As String
        Try
            If TextBox4.Text = "" Then
                ListBox4.Visible = False
            Else
                ListBox4.Items.Clear()
                aa = TextBox4.Text.Trim()
                ' Rows are sorted by mname rather than trem1, so the check below drops a trem1
                ' value only when it repeats the value just added. Repeats that are not next to
                ' each other still appear more than once.
                strSQL2 = "select * from treetable1 where trem1 like @aa AND mchek = 1 order by mname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@aa", "%" & aa & "%")
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count() - 1
                If kk2 < 0 Then
                    ListBox4.Visible = False
                    TextBox4.Text = ""
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox4.Text = data_row2("trem1")
                    ListBox4.Visible = False
                ElseIf kk2 > 0 Then
                    ListBox4.Items.Clear()
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        If i = 0 Then
                            a = data_row2("trem1")
                            ListBox4.Items.Add(a)
                            b = a
                        Else
                            a = data_row2("trem1")
                            ' Example: trem1 values A, A, B, A add A, B and A.
                            If a <> b Then
                                ListBox4.Items.Add(a)
                                b = a
                            End If
                        End If
                    Next
                    ListBox4.Visible = True
                    ListBox4.BringToFront()
                    ListBox4.Select()
                    ListBox4.Focus()
                    ListBox4.SetSelected(0, True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2799")
        End Try
    End Sub

    ''' <summary>
    ''' On every edit, looks the trimmed text up three ways in turn: an exact mnumber match, then an
    ''' exact mcom match, then a partial mcom match.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim n_mname As String
        Try
            n_mname = TextBox3.Text.Trim()
            ' Exit Try leaves the Try block, but the Finally block below still runs for empty text
            ' and for both early exits.
            If n_mname = "" Then Exit Try
            query20 = "select * from treetable1 where mnumber = @n_mname AND mchek = 1 "
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@n_mname", n_mname)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count() - 1
            ' Only a single matching row counts as resolved. With two or more exact matches the
            ' code falls through to the next lookup.
            If kk20 = 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                ' Assigning a different value to TextBox3.Text raises TextChanged again, so this
                ' handler runs once more with the resolved mcom.
                TextBox3.Text = data_row20("mcom")
                ListBox3.Visible = False
                Exit Try
            End If
            query20 = "select * from treetable1 where mcom = @n_mname AND mchek = 1 "
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@n_mname", n_mname)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count() - 1
            If kk20 = 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                TextBox3.Text = data_row20("mcom")
                ListBox3.Visible = False
                Exit Try
            End If
            '*************************************************************************
            query20 = "select * from treetable1 where mcom like @n_mname AND mchek = 1 order by mname asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            ' The partial search lists every match, even a single one, but unlike the Leave
            ' handler it does not move focus to the list.
            data_adapter20.SelectCommand.Parameters.AddWithValue("@n_mname", "%" & n_mname & "%")
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count() - 1
            If kk20 < 0 Then
                ListBox3.Items.Clear()
                ListBox3.Visible = False
            ElseIf kk20 >= 0 Then
                ListBox3.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    Dim n_group As String = data_row20("mcom")
                    ListBox3.Items.Add(n_group)
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2786")
        Finally
            ' Whatever the outcome, each edit of TextBox3 passes 2 to r_press and empties
            ' TextBox4.
            n_press = 2
            Call r_press(n_press)
            TextBox4.Text = ""
        End Try
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        Try
            TextBox3.Text.Trim()
            ListBox3.Items.Clear()
            ' Lists every treetable1 row whose mchek is 1, 4 or 5, which is a wider set than the
            ' mchek = 1 filter used by the typed searches.
            query20 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mname asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count() - 1
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                Dim n_group As String = data_row20("mcom")
                ListBox3.Items.Add(n_group)
            Next
            ListBox3.Visible = True
            ListBox3.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2787")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the chosen entry into TextBox1, then hides and empties the list.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
        ListBox1.Items.Clear()
    End Sub

    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        ' On entering the list the first item is selected. When it is the only item, it is copied
        ' into TextBox1 at once and the list is hidden.
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox1.Text = ListBox1.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter (13) picks the item the same way a double-click does. Escape (27) hides the list
        ' and sends focus back to TextBox1 with its text selected.
        If e.KeyChar = ChrW(13) Then ListBox1_DoubleClick(sender, e)
        If e.KeyChar = ChrW(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Writing to TextBox3.Text here raises TextBox3_TextChanged, which looks the chosen mcom up
    ''' again.
    ''' </summary>
    Private Sub ListBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        TextBox3.Text = ListBox3.SelectedItem
        ListBox3.Visible = False
        ListBox3.Items.Clear()
    End Sub

    ''' <summary>
    ''' Same entering rule as ListBox1_Enter: a single candidate is accepted automatically.
    ''' </summary>
    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
            If ListBox3.Items.Count = 1 Then
                ListBox3.SetSelected(0, True)
                ListBox3.Visible = False
                TextBox3.Text = ListBox3.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress
        ' Enter accepts the selection. Escape returns to TextBox3 with its text selected so the
        ' user can retype.
        If e.KeyChar = ChrW(13) Then ListBox3_DoubleClick(sender, e)
        If e.KeyChar = ChrW(27) Then
            ListBox3.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Escape clears TextBox4 and hides its list without running a query.
        If e.KeyChar = ChrW(27) Then
            TextBox4.Text = ""
            ListBox4.Items.Clear()
            ListBox4.Visible = False
        End If
    End Sub
End Class
