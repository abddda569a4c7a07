''' <summary>
''' Lists the bshow2 records of the plant picked in ComboBox14 in DataGridView1, and keeps a
''' blinking count of bshow2 records whose bshow11 is empty across all plants. Process1_Exited is
''' the shared refresh path. It runs tt_e, which sets the count on ToolStripButton1 and starts or
''' stops the Timer2/Timer3 blink, then tt_d, which reloads the grid; load, Timer1, ToolStripButton2
''' and the delete button all go through it. A row opens Form142 by double-click, or by typing its
''' Column3 number in TextBox1, with the row's values handed over in the shared roro_ variables.
''' Ticked rows are deleted from bshow2 after drarador36 is updated, and Button2 steps through
''' matching rows using the cr11 and mtgg state kept between clicks.
''' </summary>
Public Class Form141
    ''' <summary>
    ''' Its colours feed the ToolStripProfessionalRenderer set on ToolStrip1 at load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring()
    Dim data_adapter37 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter23 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter101 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter100 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter89 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter36 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter35 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter34 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter33 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter32 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter31 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter30 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter22 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter21 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter20 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter19 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter18 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter17 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter16 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter15 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter14 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter13 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter12 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter11 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter10 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter9 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter8 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter7 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter6 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter4 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter3 As System.Data.SqlClient.SqlDataAdapter
    Dim data_adapter As System.Data.SqlClient.SqlDataAdapter

    Dim data_set37 As New System.Data.DataSet
    Dim data_set23 As New System.Data.DataSet
    Dim data_set101 As New System.Data.DataSet
    Dim data_set100 As New System.Data.DataSet
    Dim data_set89 As New System.Data.DataSet
    Dim data_set36 As New System.Data.DataSet
    Dim data_set35 As New System.Data.DataSet
    Dim data_set34 As New System.Data.DataSet
    Dim data_set33 As New System.Data.DataSet
    Dim data_set31 As New System.Data.DataSet
    Dim data_set32 As New System.Data.DataSet
    Dim data_set30 As New System.Data.DataSet
    Dim data_set22 As New System.Data.DataSet
    Dim data_set21 As New System.Data.DataSet
    Dim data_set20 As New System.Data.DataSet
    Dim data_set19 As New System.Data.DataSet
    Dim data_set18 As New System.Data.DataSet
    Dim data_set17 As New System.Data.DataSet
    Dim data_set16 As New System.Data.DataSet
    Dim data_set15 As New System.Data.DataSet
    Dim data_set14 As New System.Data.DataSet
    Dim data_set13 As New System.Data.DataSet
    Dim data_set12 As New System.Data.DataSet
    Dim data_set11 As New System.Data.DataSet
    Dim data_set10 As New System.Data.DataSet
    Dim data_set9 As New System.Data.DataSet
    Dim data_set8 As New System.Data.DataSet
    Dim data_set7 As New System.Data.DataSet
    Dim data_set6 As New System.Data.DataSet
    Dim data_set4 As New System.Data.DataSet
    Dim data_set3 As New System.Data.DataSet
    Dim data_set As New System.Data.DataSet

    Dim data_row37 As System.Data.DataRow
    Dim data_row10 As System.Data.DataRow
    Dim data_row101 As System.Data.DataRow
    Dim data_row23 As System.Data.DataRow
    Dim data_row100 As System.Data.DataRow
    Dim data_row89 As System.Data.DataRow
    Dim data_row36 As System.Data.DataRow
    Dim data_row35 As System.Data.DataRow
    Dim data_row34 As System.Data.DataRow
    Dim data_row33 As System.Data.DataRow
    Dim data_row32 As System.Data.DataRow
    Dim data_row31 As System.Data.DataRow
    Dim data_row30 As System.Data.DataRow
    Dim data_row22 As System.Data.DataRow
    Dim data_row21 As System.Data.DataRow
    Dim data_row20 As System.Data.DataRow
    Dim data_row19 As System.Data.DataRow
    Dim data_row18 As System.Data.DataRow
    Dim data_row17 As System.Data.DataRow
    Dim data_row16 As System.Data.DataRow
    Dim data_row15 As System.Data.DataRow
    Dim data_row14 As System.Data.DataRow
    Dim data_row12 As System.Data.DataRow
    Dim data_row11 As System.Data.DataRow
    Dim data_row13 As System.Data.DataRow
    Dim data_row9 As System.Data.DataRow
    Dim data_row8 As System.Data.DataRow
    Dim data_row7 As System.Data.DataRow
    Dim data_row6 As System.Data.DataRow
    Dim data_row4 As System.Data.DataRow
    Dim data_row3 As System.Data.DataRow
    Dim data_row As System.Data.DataRow

    Dim kk37 As Integer
    Dim kk23 As Integer
    Dim kk101 As Integer
    Dim kk100 As Integer
    Dim kk89 As Integer
    Dim kk36 As Integer
    Dim kk35 As Integer
    Dim kk34 As Integer
    Dim kk33 As Integer
    Dim kk32 As Integer
    Dim kk30 As Integer
    Dim kk22 As Integer
    Dim kk21 As Integer
    Dim kk20 As Integer
    Dim kk19 As Integer
    Dim kk18 As Integer
    Dim kk17 As Integer
    Dim kk16 As Integer
    Dim kk15 As Integer
    Dim kk14 As Integer
    Dim kk13 As Integer
    Dim kk12 As Integer
    Dim kk11 As Integer
    Dim kk10 As Integer
    Dim kk4 As Integer
    Dim k3 As Integer

    Dim query101 As String
    Dim query35 As String
    Dim query34 As String
    Dim query31 As String
    Dim query22 As String
    Dim query21 As String
    Dim query20 As String
    Dim query19 As String
    Dim query17 As String
    Dim query13 As String
    Dim query9 As String
    Dim query8 As String
    Dim query6 As String
    Dim query4 As String
    Dim query3 As String

    Dim strSQL37 As String
    Dim strSQL23 As String
    Dim strSQL20 As String
    Dim strSQL100 As String
    Dim strSQL89 As String
    Dim strSQL36 As String
    Dim strSQL32 As String
    Dim strSQL30 As String
    Dim strSQL19 As String
    Dim strSQL18 As String
    Dim strSQL17 As String
    Dim strsql16 As String
    Dim strsql15 As String
    Dim strsql14 As String
    Dim strsql11 As String
    Dim strSQL10 As String
    Dim strSQL As String
    Dim strSQL2 As String
    Dim strSQL3 As String
    Dim strSQL1 As String
    Dim strSQL13 As String
    Dim data_adapter2 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set2 As New System.Data.DataSet
    Dim data_row2 As System.Data.DataRow
    Dim kk2 As Integer

    Dim sql_connection34 As System.Data.SqlClient.SqlConnection

    Dim data_adapter1 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set1 As New System.Data.DataSet
    Dim query1 As String

    ''' <summary>
    ''' Index of the last grid row whose second cell is non-empty, as found by lap_datagridveiw1; -1
    ''' means no such row, so loops up to cr11 run zero times. The delete and the search both call
    ''' lap_datagridveiw1 first, so it is recomputed before each use.
    ''' </summary>
    Dim cr11 As Integer = -1

    ''' <summary>
    ''' Index of the row Button2 last found; the next click searches only rows after it. -1 makes
    ''' the search start at row 0, and it is reset to -1 once a search runs past cr11.
    ''' </summary>
    Dim mtgg As Integer = -1

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub Form141_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name

        ' The combo is filled before its Text is set, so the stored name can match an item.
        ' Setting Text to an item can raise SelectedIndexChanged and load the grid once before the
        ' refresh at the end.
        lod_c14()
        ComboBox14.Text = bas253
        ' When uc36 is "1" the stored plant is fixed and the combo is disabled, so the grid only
        ' ever shows that plant.
        If uc36 = "1" Then
            ComboBox14.Text = bas253
            ComboBox14.Enabled = False
        Else
            ComboBox14.Enabled = True
            If bas253 = "" Then

                ' When no plant is stored, the first item is used, if lod_c14 added one.
                If ComboBox14.Items.Count > 0 Then ComboBox14.Text = ComboBox14.Items.Item(0)
            Else
                ComboBox14.Text = bas253
            End If
        End If

        ' Same refresh as Timer1 and ToolStripButton2: the pending count first, then the grid for
        ' the current plant.
        Process1_Exited(sender, e)

    End Sub

    Sub lod_c14()
        Try
            ' Cleared first so a repeated call does not add each name twice.
            ComboBox14.Items.Clear()

            strSQL1 = "select * from drarador029 "
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count() - 1
            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' close_lan picks the name column: 1 or 3 use taa01, 2 uses taa02; any other
                    ' value adds no items and leaves the combo empty.
                    If close_lan = 1 Or close_lan = 3 Then
                        ComboBox14.Items.Add((data_row1.Item("taa01")))
                    ElseIf close_lan = 2 Then
                        ComboBox14.Items.Add((data_row1.Item("taa02")))
                    End If
                Next
            Else
                ' With no rows the combo stays empty and whatever Text the caller sets is used as
                ' is by tt_d's filter.
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3204")
        End Try
    End Sub

    Sub tt_d()
        Try
            ' Old rows are removed first, so the rows added below sit at indexes 0 to kk15 and
            ' Rows(F) lines up with record F.
            DataGridView1.Rows.Clear()
            ' Only records whose bshow14 equals ComboBox14.Text, matched on the text rather than
            ' the selected index, and whose bshow15 is '1' are shown; the plant name goes in as a
            ' parameter.
            strsql15 = "select * from bshow2 where bshow14 = @bshow14 and bshow15 = '1'"
            data_adapter15 = New System.Data.SqlClient.SqlDataAdapter(strsql15, CSUD)
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bshow14", ComboBox14.Text)
            data_set15 = New System.Data.DataSet

            data_adapter15.Fill(data_set15)

            kk15 = data_set15.Tables(0).Rows.Count - 1
            ' All rows are added in one call. Example: 3 records give kk15 = 2, Rows.Add(3), and F
            ' runs 0 to 2; with no records kk15 is -1, nothing is added and the loop does not run.
            If kk15 >= 0 Then DataGridView1.Rows.Add(kk15 + 1)
            For F = 0 To kk15
                data_row15 = data_set15.Tables(0).Rows(F)
                DataGridView1.Rows(F).Cells("Column1").Value = (data_row15.Item("bshow1"))
                DataGridView1.Rows(F).Cells("Column2").Value = (data_row15.Item("bshow2"))
                ' Grid column names don't follow field order: bshow3 goes to Column15 and bshow16
                ' to Column12. The double-click and Button1 read them back by these same names.
                DataGridView1.Rows(F).Cells("Column15").Value = (data_row15.Item("bshow3"))
                DataGridView1.Rows(F).Cells("Column3").Value = (data_row15.Item("bshow4"))
                DataGridView1.Rows(F).Cells("Column4").Value = (data_row15.Item("bshow5"))

                DataGridView1.Rows(F).Cells("Column5").Value = (data_row15.Item("bshow6"))
                DataGridView1.Rows(F).Cells("Column6").Value = (data_row15.Item("bshow7"))
                DataGridView1.Rows(F).Cells("Column12").Value = (data_row15.Item("bshow16"))
                DataGridView1.Rows(F).Cells("Column7").Value = (data_row15.Item("bshow8"))

                DataGridView1.Rows(F).Cells("Column8").Value = (data_row15.Item("bshow9"))
                DataGridView1.Rows(F).Cells("Column9").Value = (data_row15.Item("bshow10"))


                ' An empty bshow11 marks the record as pending: the cell gets a fixed label and
                ' the row red text; otherwise the stored value is shown in black. This is the same
                ' condition tt_e counts.
                If data_row15.Item("bshow11") = "" Then
                    DataGridView1.Rows(F).Cells("Column11").Value = "غير مطبوع"
                    DataGridView1.Rows(F).DefaultCellStyle.ForeColor = Color.Red
                Else
                    DataGridView1.Rows(F).Cells("Column11").Value = (data_row15.Item("bshow11"))
                    DataGridView1.Rows(F).DefaultCellStyle.ForeColor = Color.Black
                End If
            Next
            ' Colouring and numbering run after the fill, since both walk the rows that now exist.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3189")
        End Try
    End Sub
    ''' <summary>
    ''' Gives rows alternating backgrounds starting with Lavender at row 0, with ccslct remembering
    ''' what the previous row got. Example with five rows: 0 Lavender, 1 Ivory, 2 Lavender, 3 Ivory,
    ''' 4 Lavender. Only BackColor is set, so the red or black text from tt_d stays.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim ccslct As Integer
            For x = 0 To dgv.Rows.Count() - 1
                If x = 0 Then
                    dgv.Rows(x).DefaultCellStyle.BackColor = Color.Lavender
                    ccslct = 1
                Else
                    If ccslct = 1 Then
                        dgv.Rows(x).DefaultCellStyle.BackColor = Color.Ivory
                        ccslct = 0
                    Else
                        dgv.Rows(x).DefaultCellStyle.BackColor = Color.Lavender
                        ccslct = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and on into the row headers of dgv, skipping the new-row placeholder so only
    ''' data rows are counted. The header width is always set on DataGridView1, whatever grid is
    ''' passed.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Me.DataGridView1.RowHeadersWidth() = 55
            Dim ncount As Integer = 1
            For Each crow As DataGridViewRow In dgv.Rows
                If crow.IsNewRow = False Then
                    crow.HeaderCell.Value = ncount.ToString
                    ncount += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        Try


            ' CurrentRow is Nothing when no row is current, and a cell with no value makes
            ' ToString fail; either way the Catch shows the message and Form142 is not shown.
            Dim aa55 As Integer = DataGridView1.CurrentRow.Index
            Dim f As New Form142
            ' The row's values reach Form142 through the shared roro_ variables, all set before
            ' f.Show(); only the plant name is written straight onto the new form.
            roro_rk = DataGridView1.Rows(aa55).Cells("Column3").Value.ToString()
            roro_z = DataGridView1.Rows(aa55).Cells("Column4").Value.ToString()
            roro_z1 = DataGridView1.Rows(aa55).Cells("Column12").Value.ToString()
            roro_ff = DataGridView1.Rows(aa55).Cells("Column15").Value.ToString()
            roro_tk = DataGridView1.Rows(aa55).Cells("Column1").Value.ToString()
            roro_w = DataGridView1.Rows(aa55).Cells("Column2").Value.ToString()
            roro_tt = DataGridView1.Rows(aa55).Cells("Column7").Value.ToString()
            roro_tr = DataGridView1.Rows(aa55).Cells("Column6").Value.ToString()
            roro_az = DataGridView1.Rows(aa55).Cells("Column8").Value.ToString()
            roro_ch = DataGridView1.Rows(aa55).Cells("Column9").Value.ToString()
            roro_nnm = DataGridView1.Rows(aa55).Cells("Column5").Value.ToString()
            f.Label27.Text = ComboBox14.Text
            f.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4066")
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2 and column t3 equals t4. Table and
    ''' column names are joined into the SQL text, while the two values go in as parameters with
    ''' Nothing turned into "". Errors show a message, and the connection is closed in Finally
    ''' either way.
    ''' </summary>
    Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim Sql As String
        Sql = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4"
        Dim cmd As New SqlClient.SqlCommand(Sql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1068")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Try
            ' cr11 is set to the last filled row before the loop uses it as its start.
            lap_datagridveiw1()
            ' EndEdit commits a checkbox the user just ticked, so its value is seen below.
            DataGridView1.EndEdit()
            ' The rows are walked from the last one up, so RemoveAt shifts only rows already
            ' read.
            For IX As Integer = cr11 To 0 Step -1
                ' Column 0 holds the tick box. The row's Column3 and Column15 values, which came
                ' from bshow4 and bshow3, identify the record.
                If DataGridView1(0, IX).Value = True Then
                    Dim aa2, aa3 As String
                    ' Both values are read before RemoveAt, since the row is gone afterwards.
                    aa2 = DataGridView1.Rows(IX).Cells("Column3").Value
                    aa3 = DataGridView1.Rows(IX).Cells("Column15").Value
                    DataGridView1.Rows.RemoveAt(IX)
                    ' The order is marked in drarador36 before its bshow2 row is deleted.
                    ' update_record15 shows its own error and returns, so the delete still runs
                    ' when the update fails.
                    update_record15("drarador36", "taa47", "2", "taa07", aa3, "taa01", aa2)
                    delet_record90("bshow2", "bshow4", aa2, "bshow3", aa3)
                End If

            Next
            ' The grid is rebuilt from bshow2 once every ticked order is done, since the reload
            ' clears every checkbox.
            Process1_Exited(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4204")
        End Try
    End Sub
    Sub update_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, t5 As String, t6 As String)
        Try


            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim Sql As String
            Sql = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4 where " & t5 & " = @t6"
            Dim cmd As New SqlClient.SqlCommand(Sql, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3188")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Walks rows from 0, keeping in cr11 the last index whose cell 1 text is non-empty; blank rows
    ''' in between don't stop it. It ends when Rows(MC3) runs past the last row and throws, which
    ''' the empty Catch absorbs with cr11 already set, or after row 1000 is checked. Example: rows 0
    ''' to 4 with row 4 blank give cr11 = 3.
    ''' </summary>
    Sub lap_datagridveiw1()
        Dim MC3 As Integer
        Try
            cr11 = -1
            MC3 = 0
            Do
                If CStr(DataGridView1.Rows(MC3).Cells(1).Value) = "" Then
                Else
                    cr11 = MC3
                End If
                MC3 = MC3 + 1
                If MC3 > 1000 Then
                    Exit Do
                End If
            Loop

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Timer1 reruns the full refresh at its interval, so new pending records and grid changes show
    ''' without user action.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Process1_Exited(sender, e)

    End Sub
    Sub tt_e()
        Try
            Cursor = Cursors.WaitCursor
            ' Counted over the whole table, not the selected plant, so the number on
            ' ToolStripButton1 can differ from the red rows in the grid. Rows where bshow11 is
            ' NULL don't equal '' and are not counted.
            query4 = "select * from bshow2 where bshow11 = ''"
            data_adapter4 = New System.Data.SqlClient.SqlDataAdapter(query4, CSUD)
            data_set4 = New System.Data.DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then
                ' Example: two matching records give kk4 = 1 and the button shows 2. The beep
                ' sounds on every refresh while the count is above zero.
                ToolStripButton1.Text = kk4 + 1
                Beep()
                Timer2.Enabled = True
            Else
                ' With nothing pending both blink timers stop, so no later tick overwrites the
                ' green colour.
                ToolStripButton1.Text = "0"
                Timer2.Enabled = False
                Timer3.Enabled = False
                ToolStripButton1.ForeColor = Color.Green
            End If
            ' The grid reload is inside the same Try, so when the count query throws, tt_d is
            ' skipped without any message because this Catch is empty.
            tt_d()
        Catch ex As Exception

        Finally
            ' Restores the cursor even when a query fails.
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Timer2 and Timer3 hand off to each other: each tick sets a colour, enables the other timer
    ''' and disables itself, so ToolStripButton1 alternates red and navy until tt_e stops both.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ToolStripButton1.ForeColor = Color.Red
        Timer3.Enabled = True

        Timer2.Enabled = False
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ToolStripButton1.ForeColor = Color.Navy

        Timer2.Enabled = True
        Timer3.Enabled = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Process1_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Handles Process1.Exited and is also the shared refresh called by load, Timer1,
    ''' ToolStripButton2 and the delete button.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process1.Exited
        tt_e()
    End Sub

    Private Sub ComboBox14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox14.SelectedIndexChanged
        ' A plant change reloads only the grid; the pending count covers all plants and is left as
        ' is.
        tt_d()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Val turns TextBox1 into a number, 0 when the text doesn't start with digits, and it is
    ''' compared with each row's Column3. The first equal row opens Form142 as a double-click would
    ''' and the method returns. With no match BB100 stays 0 and an information message is shown;
    ''' errors are dropped by the empty Catch.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim BB100 As Integer = 0
            For df1 As Integer = 0 To DataGridView1.Rows.Count - 1
                If Val(TextBox1.Text.Trim()) = DataGridView1.Rows(df1).Cells("Column3").Value Then
                    BB100 = 1
                    Dim f As New Form142
                    roro_rk = DataGridView1.Rows(df1).Cells("Column3").Value.ToString()
                    roro_z = DataGridView1.Rows(df1).Cells("Column4").Value.ToString()
                    roro_z1 = DataGridView1.Rows(df1).Cells("Column12").Value.ToString()
                    roro_ff = DataGridView1.Rows(df1).Cells("Column15").Value.ToString()
                    roro_tk = DataGridView1.Rows(df1).Cells("Column1").Value.ToString()
                    roro_w = DataGridView1.Rows(df1).Cells("Column2").Value.ToString()
                    roro_tt = DataGridView1.Rows(df1).Cells("Column7").Value.ToString()
                    roro_tr = DataGridView1.Rows(df1).Cells("Column6").Value.ToString()
                    roro_az = DataGridView1.Rows(df1).Cells("Column8").Value.ToString()
                    roro_ch = DataGridView1.Rows(df1).Cells("Column9").Value.ToString()
                    roro_nnm = DataGridView1.Rows(df1).Cells("Column5").Value.ToString()
                    f.Label27.Text = ComboBox14.Text
                    f.Show()
                    Exit Sub
                End If
            Next

            If BB100 = 0 Then
                MsgBox("لا يوجد امر تشغيل بهذا الرقم", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If


        Catch ex As Exception

        End Try


    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the box runs the same lookup as Button1.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1_Click(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Finds the next row after mtgg whose cell 5 equals the TextBox1 number, selects it and makes
    ''' it the first displayed row. Reaching cr11 without a match scrolls back to row 0 and resets
    ''' mtgg, so the next click starts over. Example: matches at rows 2 and 7 with cr11 = 9: clicks
    ''' select 2, then 7, then wrap, then 2 again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            lap_datagridveiw1()
            For IX As Integer = 0 To cr11
                If IX > mtgg Then

                    ' Cell 5 is read by index, while Button1 reads Column3 by name. A cell with no
                    ' value makes ToString throw, and the Catch reports it.
                    If CInt(Val(DataGridView1(5, IX).Value.ToString)) = Val(TextBox1.Text.Trim()) Then
                        DataGridView1.Rows(IX).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = IX
                        mtgg = IX
                        Exit For
                    End If
                End If
                ' A match at cr11 itself leaves by Exit For before this check, so mtgg becomes
                ' cr11 and the wrap happens on the following click.
                If IX = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4230")
        End Try
    End Sub


End Class
