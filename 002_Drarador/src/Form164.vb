' Lists the libraa01 records whose taa04 is '1', ordered by taa05, in DataGridView1, filtered by
' branch, store and agent. Load fills the three filter combo boxes from drarador026, stores1 and
' the employee rows marked as agents, picks default selections, then calls tt_e. tt_e chooses a
' query from which boxes are non-empty, copies the result into the grid, hides the columns of the
' active filters, then recolours and renumbers the rows. The refresh button reruns tt_e with the
' current selections. Double-clicking a row hands its Column11 value and the branch text to a new
' Form146 through shared variables.
Imports System.Data.SqlClient


Public Class Form164
    Private mnuColoring As MenuColoring = New MenuColoring()

    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter

    Private data_set5 As DataSet = New DataSet()
    Private data_set4 As DataSet = New DataSet()
    Private data_set3 As DataSet = New DataSet()
    Private data_set2 As DataSet = New DataSet()
    Private data_set1 As DataSet = New DataSet()

    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow

    Private strSQL5 As String
    Private strSQL4 As String
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String

    ''' <summary>
    ''' Each kk field holds a row count minus one, so -1 means the query returned nothing and the
    ''' following loops run zero times.
    ''' </summary>
    Private kk5 As Integer
    Private kk4 As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer

    Private Sub Form164_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The professional renderer draws the tool strip with the colour table held in
            ' mnuColoring.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name

            ComboBox1.Items.Clear()
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' An empty drarador026 leaves Load here, so the warehouse and agent lists stay empty and
            ' the grid is never filled.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Exit Sub
            End If
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' The blank first entry lets the user clear the branch box, and tt_e treats empty
                ' text as no branch filter.
                If i = 0 Then ComboBox1.Items.Add("")
                ' close_lan selects the source column: "1" or "3" lists taa01, "2" lists taa02,
                ' and any other value leaves only the blank entry. In each case the chosen text is
                ' later matched against libraa01.taa02.
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox1.Items.Add(data_row1("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox1.Items.Add(data_row1("taa02"))
                End If
            Next
            ComboBox1.Text = bas245

            ComboBox2.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no warehouses, the form shows a notice, closes itself, sets stor to 1 and opens
            ' Form62. The Exit Sub keeps the agent list and tt_e from running.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim open_form = New Form62
                Me.Close()
                stor = 1
                open_form.Show()
                Exit Sub
            End If
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then ComboBox2.Items.Add("")
                ComboBox2.Items.Add(data_row2("sname"))
            Next
            ' The default store is the last row in ascending sdef order. For example, three stores
            ' give kk2 = 2, so the third name is used, but only when selp is blank.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            Dim nn As String = data_row2("sname")
            If selp.Trim = "" Then
                ComboBox2.Text = nn
            Else
                ComboBox2.Text = selp
            End If

            ComboBox3.Items.Clear()
            ' The store query's variables are reused here because the store list has already been
            ' consumed. With no agents, no blank entry is added and ComboBox3 stays empty, so the
            ' agent filter is off.
            strSQL2 = "select * from employee where agent = 1 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then ComboBox3.Items.Add("")
                ComboBox3.Items.Add(data_row2("ename"))
            Next

            ' The first query runs with the default branch and store already selected, so the grid
            ' opens filtered rather than showing every row.
            tt_e()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4142")
        End Try
    End Sub

    ''' <summary>
    ''' Rows alternate Lavender, Ivory, Lavender and so on, starting from Lavender at row 0. The
    ''' color_Row flag toggles on each row, so even rows are Lavender and odd rows are Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try
            Dim color_Row As Integer

            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    color_Row = 1
                Else
                    If color_Row = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        color_Row = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        color_Row = 1
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' The header column width is set on DataGridView1, whatever grid is passed in. The numbering
    ''' itself walks dgv and skips the new-row placeholder, so the data rows read 1, 2, 3 without
    ''' gaps.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 65
            Dim n As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = n.ToString
                    n += 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        tt_e()
    End Sub

    ''' <summary>
    ''' Clearing the grid first makes each run replace the previous rows instead of appending to
    ''' them.
    ''' </summary>
    Sub tt_e()
        ' The outer Try discards silently any exception that escapes the inner handler.
        Try
            Try
                DataGridView1.Rows.Clear()

                ' A filter counts as active only when its box text is non-empty. The eight
                ' branches cover every combination. For example, a branch and an agent with no
                ' store select the query on taa02 and taa09.
                If ComboBox1.Text = "" And ComboBox2.Text = "" And ComboBox3.Text = "" Then
                    strSQL1 = "select * from libraa01 where  taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text = "" And ComboBox3.Text = "" Then
                    strSQL1 = "select * from libraa01 where taa02 = @branch and taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text = "" Then
                    strSQL1 = "select * from libraa01 where taa02 = @branch and taa10 = @store and taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text <> "" Then
                    strSQL1 = "select * from libraa01 where taa02 = @branch and taa10 = @store and taa09 = @agent and taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text = "" And ComboBox3.Text <> "" Then
                    strSQL1 = "select * from libraa01 where taa02 = @branch and taa09 = @agent and taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text = "" And ComboBox2.Text <> "" And ComboBox3.Text <> "" Then
                    strSQL1 = "select * from libraa01 where taa10 = @store and taa09 = @agent and taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text = "" And ComboBox2.Text <> "" And ComboBox3.Text = "" Then
                    strSQL1 = "select * from libraa01 where taa10 = @store and taa04 = '1' order by taa05"
                ElseIf ComboBox1.Text = "" And ComboBox2.Text = "" And ComboBox3.Text <> "" Then
                    strSQL1 = "select * from libraa01 where taa09 = @agent and taa04 = '1' order by taa05"
                Else
                    strSQL1 = "select * from libraa01 where  taa04 = '1' order by taa05"
                End If
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                ' All three values are always bound even when the chosen text uses fewer of them,
                ' and none is concatenated into the SQL.
                data_adapter1.SelectCommand.Parameters.AddWithValue("@branch", ComboBox1.Text)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@store", ComboBox2.Text)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@agent", ComboBox3.Text)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 >= 0 Then
                    ' The button shows the row count, for example 5 rows give kk1 = 4 and the
                    ' label "5". Timer2 is switched on only when rows exist.
                    ToolStripButton1.Text = kk1 + 1
                    Beep()
                    Timer2.Enabled = True
                    ' Adding kk1 + 1 blank rows at once lets the loop write cells by row and
                    ' column index. The grid therefore needs at least 17 columns in this order.
                    ' The cell order does not follow the taa numbering: cell 4 gets taa10, and
                    ' cell 12 gets taa18.
                    DataGridView1.Rows.Add(kk1 + 1)
                    With DataGridView1
                        For i = 0 To kk1
                            .Rows(i).Cells(0).Value = data_set1.Tables(0).Rows(i).Item("taa01")
                            .Rows(i).Cells(1).Value = data_set1.Tables(0).Rows(i).Item("taa05")
                            .Rows(i).Cells(2).Value = data_set1.Tables(0).Rows(i).Item("taa02")
                            .Rows(i).Cells(3).Value = data_set1.Tables(0).Rows(i).Item("taa03")
                            .Rows(i).Cells(4).Value = data_set1.Tables(0).Rows(i).Item("taa10")
                            .Rows(i).Cells(5).Value = data_set1.Tables(0).Rows(i).Item("taa06")
                            .Rows(i).Cells(6).Value = data_set1.Tables(0).Rows(i).Item("taa11")
                            .Rows(i).Cells(7).Value = data_set1.Tables(0).Rows(i).Item("taa07")
                            .Rows(i).Cells(8).Value = data_set1.Tables(0).Rows(i).Item("taa08")
                            .Rows(i).Cells(9).Value = data_set1.Tables(0).Rows(i).Item("taa12")
                            .Rows(i).Cells(10).Value = data_set1.Tables(0).Rows(i).Item("taa13")
                            .Rows(i).Cells(11).Value = data_set1.Tables(0).Rows(i).Item("taa14")
                            .Rows(i).Cells(12).Value = data_set1.Tables(0).Rows(i).Item("taa18")
                            .Rows(i).Cells(13).Value = data_set1.Tables(0).Rows(i).Item("taa15")
                            .Rows(i).Cells(14).Value = data_set1.Tables(0).Rows(i).Item("taa17")
                            .Rows(i).Cells(15).Value = data_set1.Tables(0).Rows(i).Item("taa09")
                            .Rows(i).Cells(16).Value = data_set1.Tables(0).Rows(i).Item("taa16")
                        Next
                    End With
                    ' The data set is emptied once its values have been copied into the grid
                    ' cells.
                    data_set1.Reset()
                Else
                    ' An empty result still adds one blank row, sets the count to "0" and green,
                    ' and turns off Timer2 and Timer3.
                    DataGridView1.Rows.Add(1)
                    ToolStripButton1.Text = "0"
                    Timer2.Enabled = False
                    Timer3.Enabled = False
                    ToolStripButton1.ForeColor = Color.Green
                End If

                ' Column10 is hidden whenever a branch is chosen, Column1 whenever a store is
                ' chosen, and Column12 whenever an agent is chosen. Otherwise each of them is
                ' shown, since every branch below applies that rule.
                If ComboBox1.Text = "" And ComboBox2.Text = "" And ComboBox3.Text = "" Then
                    Column10.Visible = True
                    Column1.Visible = True
                    Column12.Visible = True
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text = "" And ComboBox3.Text = "" Then
                    Column10.Visible = False
                    Column1.Visible = True
                    Column12.Visible = True
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text = "" Then
                    Column10.Visible = False
                    Column1.Visible = False
                    Column12.Visible = True
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text <> "" Then
                    Column10.Visible = False
                    Column1.Visible = False
                    Column12.Visible = False
                ElseIf ComboBox1.Text <> "" And ComboBox2.Text = "" And ComboBox3.Text <> "" Then
                    Column10.Visible = False
                    Column1.Visible = True
                    Column12.Visible = False
                ElseIf ComboBox1.Text = "" And ComboBox2.Text <> "" And ComboBox3.Text <> "" Then
                    Column10.Visible = True
                    Column1.Visible = False
                    Column12.Visible = False
                ElseIf ComboBox1.Text = "" And ComboBox2.Text <> "" And ComboBox3.Text = "" Then
                    Column10.Visible = True
                    Column1.Visible = False
                    Column12.Visible = True

                ElseIf ComboBox1.Text = "" And ComboBox2.Text = "" And ComboBox3.Text <> "" Then
                    Column10.Visible = True
                    Column1.Visible = True
                    Column12.Visible = False
                Else
                    Column10.Visible = True
                    Column1.Visible = True
                    Column12.Visible = True
                End If

                ' Colouring and numbering run after the rows exist, including the single blank row
                ' of an empty result.
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4140")
            End Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' With no current row, or on the blank row of an empty result, the lookup of CurrentRow or of
    ''' the Column11 value throws. The catch then shows message A4154 and Form146 is not opened.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Try
            Dim row_index As Integer = DataGridView1.CurrentRow.Index
            Dim Open_Form As New Form146
            ' The shared values are set before Show so that Form146 can read them, with inv_recp3
            ' fixed to "rama".
            inv_recp1 = DataGridView1.Rows(row_index).Cells("Column11").Value.ToString
            inv_recp2 = ComboBox1.Text
            inv_recp3 = "rama"
            Open_Form.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4154")
        End Try
    End Sub

End Class
