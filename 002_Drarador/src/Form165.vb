' Prepares a filter form: on load it fills the toolbar label, date pickers and several lookup
' combo boxes from separate tables, then shows or hides extra grid columns and labels according to
' bas653. Each lookup runs a new SqlDataAdapter on CSUD into a fresh data set and walks the rows
' by index. ComboBox1 drives a second query that copies a date range from a matching libraa17 row
' into DateTimePicker3 and DateTimePicker4, and CheckBox8 enables that trio and reruns the lookup.
' Load and that handler share the adapter, SQL text, row and count fields below, overwriting them
' on every query. Exceptions in either path end up in a message box.
Imports DevComponents.DotNetBar
Partial Public Class Form165
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Adapters, rows, SQL text and counts come in two sets, 1 and 4, reused by every query in the
    ''' load and by the ComboBox1 handler, so they hold only the results of the most recent query
    ''' that used them.
    ''' </summary>
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_row4 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL4 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each count is Rows.Count - 1, so it is -1 for an empty result and the For loops that use it
    ''' as an upper bound run zero times.
    ''' </summary>
    Dim kk4 As Integer
    Dim kk1 As Integer

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click

    End Sub

    ''' <summary>
    ''' Checking turns CheckBox1 on, unlocks ComboBox1 and both range pickers, and reloads the range
    ''' for the current ComboBox1 text.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then
            CheckBox1.Checked = True
            ComboBox1.Enabled = True
            DateTimePicker3.Enabled = True
            DateTimePicker4.Enabled = True
            ' The handler is called directly so the pickers show the range for the item already
            ' selected, not just after the user picks another one.
            ComboBox1_SelectedIndexChanged(sender, e)
        Else
            ' Unchecking only locks the controls; CheckBox1 and the picker values stay as they
            ' were.
            ComboBox1.Enabled = False
            DateTimePicker3.Enabled = False
            DateTimePicker4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Toggles only Column19, Label25 and Label26; the load also controls Label27, Label37 and
    ''' Column18 itself.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
        If CheckBox9.Checked = True Then
            Me.Column19.Visible = True
            Me.Label25.Visible = True
            Me.Label26.Visible = True
        Else
            Me.Column19.Visible = False
            Me.Label25.Visible = False
            Me.Label26.Visible = False
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim hj As String
            hj = ComboBox1.Text
            ' The name shown in ComboBox1 is matched against taa02 through a parameter, so the
            ' text is never spliced into the SQL.
            strSQL4 = "select * from libraa17 where taa02 = @taa02 order by taa01 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa02", hj)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            ' The last row in taa01 order supplies the range: with three matches kk4 is 2 and row
            ' 2 is used. No match gives -1 and the pickers keep their values.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' taa03 and taa04 go through DateTime.Parse, so a value that does not parse raises
                ' an exception, which the Catch reports, and the second picker is then left
                ' unchanged.
                Me.DateTimePicker3.Value = DateTime.Parse(data_row4("taa03"))
                Me.DateTimePicker4.Value = DateTime.Parse(data_row4("taa04"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4874")
        End Try

    End Sub

    ''' <summary>
    ''' Queries run in a fixed order inside one Try, so an exception stops the load at that point
    ''' and every combo box after it stays empty.
    ''' </summary>
    Private Sub Form165_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mnuColoring = New MenuColoring()
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStripLabel1.Text = comp_name
            ' An empty bas730 falls back to the fixed caption text.
            If bas730 <> "" Then
                Me.Label9.Text = bas730
            Else
                Me.Label9.Text = "المندوب"
            End If
            Me.TabControl1.SelectedTab = Me.TabItem1
            Me.DateTimePicker1.Value = Now
            Me.DateTimePicker2.Value = Now
            Me.ComboBox2.Text = "عرض الكل"
            Me.ComboBox3.Items.Clear()
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' The fixed first entry is added only on the first pass, so an empty table leaves
            ' ComboBox3 with no items at all. The same holds for ComboBox19, ComboBox5, ComboBox7
            ' and ComboBox6.
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    Me.ComboBox3.Items.Add("عرض الكل")
                End If
                ' close_lan picks the display column: "1" or "3" adds taa01, "2" adds taa02, and
                ' any other value adds no table rows, leaving only the show-all entry.
                If close_lan = "1" Or close_lan = "3" Then
                    Me.ComboBox3.Items.Add(data_row1("taa01"))
                ElseIf close_lan = "2" Then
                    Me.ComboBox3.Items.Add(data_row1("taa02"))
                End If
            Next
            ' A blank value, "1" or the show-all text leaves the picker free. Any other value is
            ' written in and the picker is locked.
            If uc172 = "عرض الكل" Or uc172 = "1" Or uc172 = "" Then
                Me.ComboBox3.Text = "عرض الكل"
                Me.ComboBox3.Enabled = True
            Else
                Me.ComboBox3.Text = uc172
                Me.ComboBox3.Enabled = False
            End If
            Me.ComboBox19.Items.Clear()
            strSQL1 = "select * from mklfa where mklfa8 ='1' order by mklfa2 asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    ' A blank first entry lets the user leave this filter empty; ComboBox7 and
                    ' ComboBox6 follow the same pattern.
                    Me.ComboBox19.Items.Add("")
                End If
                Me.ComboBox19.Items.Add(data_row1("mklfa2"))
            Next
            Me.ComboBox4.Items.Clear()
            ' Only rows whose cchek is neither 1 nor 0 are listed, ordered by fraction, with no
            ' blank or fixed entry in front.
            strSQL1 = "select * from treetable where cchek <> 1 and cchek <> 0 order by fraction"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                Me.ComboBox4.Items.Add(data_row1("acom"))
            Next
            Me.ComboBox5.Items.Clear()
            strSQL1 = "select * from stores1 order by sdef asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    Me.ComboBox5.Items.Add("كل المستودعات")
                End If
                Me.ComboBox5.Items.Add(data_row1("sname"))
            Next
            ' Same rule as ComboBox3: blank, "1" or the fixed entry text leaves the box free on
            ' that entry; any other uc135 is written in and the box is locked.
            If uc135 = "كل المستودعات" Or uc135 = "1" Or uc135 = "" Then
                Me.ComboBox5.Text = "كل المستودعات"
                Me.ComboBox5.Enabled = True
            Else
                Me.ComboBox5.Text = uc135
                Me.ComboBox5.Enabled = False
            End If
            Me.ComboBox7.Items.Clear()
            strSQL4 = "select * from user_gaid order by uname"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                If i = 0 Then
                    Me.ComboBox7.Items.Add("")
                End If
                Me.ComboBox7.Items.Add(data_row4("uname"))
            Next
            Me.ComboBox6.Items.Clear()
            strSQL4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                If i = 0 Then
                    Me.ComboBox6.Items.Add("")
                End If
                Me.ComboBox6.Items.Add(data_row4("ename"))
            Next
            Me.ComboBox1.Items.Clear()
            strSQL1 = "select * from libraa17 order by taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                Me.ComboBox1.Items.Add(data_row1("taa02"))
                ' The first taa02 value becomes the current text, so ComboBox1 never starts blank
                ' when libraa17 has rows. Assigning Text that matches an item normally selects it,
                ' which raises SelectedIndexChanged and loads that item's range.
                If i = 0 Then
                    Me.ComboBox1.Text = Me.ComboBox1.Items(0)
                End If
            Next
            If bas653 = "1" Then
                ' Setting Checked raises CheckBox9_CheckedChanged only when the value actually
                ' changes, so the lines after it set every affected label and column explicitly
                ' either way.
                Me.CheckBox9.Checked = True
                Me.Label25.Visible = True
                Me.Label26.Visible = True
                Me.Label27.Visible = True
                Me.Label37.Visible = True
                Me.Column18.Visible = True
                Me.Column19.Visible = True
            Else
                Me.CheckBox9.Checked = False
                Me.Label25.Visible = False
                Me.Label26.Visible = False
                Me.Label27.Visible = False
                Me.Label37.Visible = False
                Me.Column18.Visible = False
                Me.Column19.Visible = False
            End If
        Catch ex As Exception
            ' Any load failure, from the database or a row value, ends up here with its own
            ' message code.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4145")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form; nothing on it is saved first.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

End Class
