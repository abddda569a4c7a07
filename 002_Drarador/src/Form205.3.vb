' Form205 turns grid columns on and off from checkboxes, fills its lookup combo boxes from SQL
' tables when it loads, and offers a search box whose matches appear in a pop-up list. On load the
' form adds 200 blank rows to DataGridView1, stripes and numbers them, and then fills ComboBox1 to
' ComboBox5 from their tables. Choosing a ComboBox5 entry loads a stored date range into
' DateTimePicker3 and DateTimePicker4. TextBox4, ListBox2 and Label19 make up the search over
' treetable's acom values. The handlers reuse the shared strSQL, data_adapter, data_set, kk and
' data_row fields, so each query overwrites the results the previous one left.
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports Microsoft.Reporting.WinForms
Imports System.Management
Imports ZXing
Partial Public Class Form205
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of CheckBox2 to CheckBox6 copies its Checked state onto one grid column, and
    ''' Form205_Load applies the same mapping for CheckBox2 to CheckBox5 once, so those columns
    ''' match the boxes before any click.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Column16.Visible = True
        Else
            Column16.Visible = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Column18.Visible = True
        Else
            Column18.Visible = False
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            Column6.Visible = True
        Else
            Column6.Visible = False
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            Column19.Visible = True
        Else
            Column19.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The values are copied into Form35 only after Show, and ToolStripButton1 is clicked last so
    ''' that Form35's action runs with the item labels and this form's date range already in place.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim msgbx As New Form35
            ' When umatmovs is zero the Form35 instance is created but never shown, and no message
            ' is given.
            If umatmovs <> 0 Then
                msgbx.Show()
                msgbx.Label26.Text = i_kode
                msgbx.Label25.Text = i_name
                msgbx.DateTimePicker1.Value = DateTimePicker1.Value
                msgbx.DateTimePicker2.Value = DateTimePicker2.Value
                msgbx.ToolStripButton1.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5293")
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the header cell of every row except the new-row placeholder from 1 upward, so after
    ''' Form205_Load's 200 blank rows the headers read 1 to 200.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As System.Windows.Forms.DataGridView)

        Try
            ' The width is set on DataGridView1 itself, whatever grid is passed as dgv.
            DataGridView1.RowHeadersWidth = 75

            Dim iRowNumber As Integer = 1
            For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows
                ' Skipping the placeholder keeps the last number equal to the count of real rows.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = iRowNumber.ToString
                    iRowNumber += 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try

    End Sub

    ''' <summary>
    ''' Checking this box forces CheckBox6 on, and through CheckBox6's handler that shows Column21.
    ''' It then reruns the ComboBox5 handler so the newly enabled pickers show the range for the
    ''' current selection. Unchecking only disables the three controls, leaving CheckBox6 and
    ''' Column21 as they were.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then
            CheckBox6.Checked = True
            ComboBox5.Enabled = True
            DateTimePicker3.Enabled = True
            DateTimePicker4.Enabled = True
            ComboBox5_SelectedIndexChanged(sender, e)
        Else
            ComboBox5.Enabled = False
            DateTimePicker3.Enabled = False
            DateTimePicker4.Enabled = False
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            Column21.Visible = True
        Else
            Column21.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Loads the libraa17 rows whose taa02 equals the combo text, ordered by taa01, and uses only
    ''' the last one, the row with the highest taa01.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Try
            Dim user_id As String = ComboBox5.Text

            strSQL4 = "select * from libraa17 where taa02 = @taa02 order by taa01 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa02", user_id)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the index of the last row; for example 3 rows give kk4 = 2, the third row.
            ' With no rows kk4 is -1 and both pickers keep their previous values.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' The stored taa03 and taa04 are parsed as date strings. A
                ' failure is shown in the message box below.
                DateTimePicker3.Value = DateTime.Parse(data_row4("taa03"))
                DateTimePicker4.Value = DateTime.Parse(data_row4("taa04"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5331")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row colours starting with Lavender at index 0, since mm flips after each row:
    ''' index 0 is Lavender, 1 White, 2 Lavender, the same result as testing i Mod 2. An empty grid
    ''' skips the loop.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As System.Windows.Forms.DataGridView)
        Try
            Dim mm As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    mm = 1
                Else
                    If mm = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                        mm = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        mm = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    Private Sub Form205_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' The blank rows must exist before the striping and numbering calls below, because
            ' both only touch rows already in the grid.
            Me.DataGridView1.Rows.Add(200)
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ComboBox3.Items.Clear()

            strSQL5 = "select * from drarador026 "
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count() - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                ' The blank first entry is added only inside the loop, so a table with no rows
                ' leaves the combo with no items at all, not even the blank one.
                If i = 0 Then
                    ComboBox3.Items.Add("")
                End If
                ComboBox3.Items.Add(data_row5("taa01"))
            Next
            ComboBox1.Items.Clear()
            strSQL5 = "select * from stores1 order by sdef asc"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count() - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox1.Items.Add("")
                End If
                ComboBox1.Items.Add(data_row5("sname"))
            Next

            ComboBox2.Items.Clear()
            strSQL5 = "select * from user_gaid order by uname"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count() - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox2.Items.Add("")
                End If
                ComboBox2.Items.Add(data_row5("uname"))
            Next

            ComboBox4.Items.Clear()
            strSQL5 = "select * from employee where agent = 1 "
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count() - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox4.Items.Add("")
                End If
                ComboBox4.Items.Add(data_row5("ename"))
            Next

            ' Unlike the other combos, ComboBox5 gets no blank entry, and its text is set to the
            ' first taa02 value.
            ComboBox5.Items.Clear()
            strSQL1 = "select * from libraa17 order by taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1("taa02"))
                ' Runs only on the first pass, so an empty libraa17 leaves ComboBox5 blank and the
                ' date pickers untouched.
                If i = 0 Then
                    ComboBox5.Text = ComboBox5.Items(0)
                End If
            Next
            ' Repeats the checkbox handlers' mapping because those handlers run only when the
            ' state changes, not for the initial designer value.
            If CheckBox2.Checked = True Then
                Column16.Visible = True
            Else
                Column16.Visible = False
            End If

            If CheckBox3.Checked = True Then
                Column18.Visible = True
            Else
                Column18.Visible = False
            End If

            If CheckBox4.Checked = True Then
                Column6.Visible = True
            Else
                Column6.Visible = False
            End If

            If CheckBox5.Checked = True Then
                Column19.Visible = True
            Else
                Column19.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4246")
        End Try

    End Sub

    ''' <summary>
    ''' Escape (27) hides the list and clears the box; clearing raises TextChanged, which also hides
    ''' the list on empty text. Enter (13) moves focus into ListBox2 only when it holds items.
    ''' e.Handled is not set, so the key still reaches the text box.
    ''' </summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox4.Text = ""
            TextBox4.Select()
            TextBox4.Focus()
            Exit Sub
        End If
        If e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox4.Select()
                TextBox4.Focus()
            End If
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Lists every acom with cchek = 1 ordered by fraction, with no filter from the text box.
    ''' </summary>
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        Try
            ListBox2.Items.Clear()

            strSQL1 = "select * from treetable where cchek = 1 order by fraction asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row2("acom"))
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4137")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the box, a single exact acom match is accepted as the final text; otherwise a
    ''' partial-match search fills ListBox2 and takes focus so the user can pick. Text of only
    ''' spaces passes the empty check and trims to "", so the LIKE query below then matches every
    ''' cchek = 1 row.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        Try

            If TextBox4.Text = "" Then
                Exit Sub
            End If
            Dim m_textboxstr As String

            m_textboxstr = TextBox4.Text.Trim


            ListBox2.Items.Clear()


            strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", m_textboxstr)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one exact match. Two or more exact matches fall through to the
            ' LIKE search as well.
            If kk2 = 0 Then
                Dim i As Integer = kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                TextBox4.Text = data_row2("acom")
                ListBox2.Visible = False
            Else
                ' The typed text goes in as a parameter with % added on both sides in SQL, so "ab"
                ' matches "xaby". Any % or _ the user types also acts as a wildcard.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = 1 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", m_textboxstr)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' With no partial match the box is cleared. That raises TextChanged, which sees
                ' empty text and hides the list.
                If kk2 < 0 Then
                    TextBox4.Text = ""
                    ListBox2.Visible = False
                    TextBox4.Focus()
                    Exit Sub
                Else
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next

                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4135")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same exact-then-partial queries on every edit but never writes TextBox4.Text, so it
    ''' does not set off another TextChanged. Matches are shown without moving focus, so typing can
    ''' continue; focus moves to the list only on Enter or Leave.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Try
            If TextBox4.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ListBox2.Items.Clear()
            Dim m_textboxstr As String

            m_textboxstr = TextBox4.Text.Trim


            strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", m_textboxstr)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' A single exact match hides the list, because nothing remains to choose.
            If kk2 = 0 Then
                Dim i As Integer = kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Visible = False
            Else
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = 1 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", m_textboxstr)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' An empty partial result hides the list and leaves the typed text unchanged,
                ' unlike Leave, which clears it.
                If kk2 < 0 Then
                    ListBox2.Visible = False

                    ListBox2.Visible = False
                    Exit Sub
                Else
                    ' The one-row and many-row branches give the same result: the list is filled
                    ' with the matching acom values and brought to the front.
                    If kk2 = 0 Then
                        Dim i As Integer = kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    Else
                        If kk2 > 0 Then
                            For i As Integer = 0 To kk2
                                data_row2 = data_set2.Tables(0).Rows(i)
                                ListBox2.Items.Add(data_row2("acom"))
                            Next
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                        End If


                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4134")
        End Try
    End Sub
End Class
