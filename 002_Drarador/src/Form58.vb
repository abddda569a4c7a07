' Shows a grid of materials with each one's unit, latest cost and six per-unit values, lets the
' user switch that grid among three units through ComboBox7, and writes edited values back.
' Form58_Load reads plist. For each material it then looks up the material's treetable1 row by
' name and the last row of the table that Get_t names for it. The unit switch re-reads treetable1
' by the number in column 0 and picks another set of columns and a scaled cost. lap_datagridveiw1
' must run before the switch or the save, because both loop only up to the row index it leaves in
' cr11.
Imports System.Data.SqlClient

Public Class Form58
    Dim mnuColoring As MenuColoring = New MenuColoring
    Dim data_adapter2, data_adapter4 As SqlDataAdapter
    Dim data_set2 As DataSet = New DataSet, data_set4 As DataSet = New DataSet
    Dim data_row2, data_row4 As DataRow
    ''' <summary>
    ''' Each holds the last row index of its most recent fill (row count minus one), so -1 means the
    ''' query returned no rows.
    ''' </summary>
    Dim kk2, kk4 As Integer
    Dim strSQL2, strSQL4, name2 As String
    Dim cost As Decimal
    ''' <summary>
    ''' Reset at the start of each save and set by update_record4 when any row's write fails; it
    ''' decides whether the success message is shown.
    ''' </summary>
    Dim update_failed As Boolean

    ''' <summary>
    ''' Index of the last grid row with text in column 0 or 1, or -1 when there is none; set by
    ''' lap_datagridveiw1 and used as the loop bound by the unit switch and the save.
    ''' </summary>
    Public cr11 As Integer
    ''' <summary>
    ''' Reapplies the striping and the row numbering; Load calls it after the grid has been rebuilt.
    ''' </summary>
    Public Sub color_datagrid()
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    ''' <summary>
    ''' Stripes rows by flipping W, so rows 0, 2 and 4 are Lavender and rows 1, 3 and 5 are Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim W As Integer
        Try
            For R = 0 To dgv.Rows.Count - 1
                If R = 0 Then
                    dgv.Rows(R).DefaultCellStyle.BackColor = Color.Lavender
                    W = 1
                ElseIf W = 1 Then
                    dgv.Rows(R).DefaultCellStyle.BackColor = Color.Ivory
                    W = 0
                Else
                    dgv.Rows(R).DefaultCellStyle.BackColor = Color.Lavender
                    W = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2579")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row header cells, skipping the placeholder row for new
    ''' entries so it stays unnumbered.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim X As Integer
        Try
            ' The header width is set on DataGridView1 itself, whatever grid is passed in.
            DataGridView1.RowHeadersWidth = 62 '# HeaderText width
            X = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = X.ToString
                    X += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2578")
        End Try
    End Sub

    Private Sub Form58_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            Call lap_datagridveiw1()
            ' Starts in the first of the three unit texts, which matches the unite1 and pro1 to
            ' pro6 columns the loop below fills.
            ComboBox7.Text = "الوحدة الاولى"

            ' plist supplies the material list through CSQD, while treetable1 and the per-material
            ' tables are read through CSUD.
            strSQL2 = "select * from plist "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSQD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Clearing first keeps grid row i aligned with data row i, since each pass adds
            ' exactly one grid row.
            DataGridView1.Rows.Clear()

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                DataGridView1.Rows.Add()

                DataGridView1.Item(0, i).Value = data_row2("amo")
                DataGridView1.Item(1, i).Value = data_row2("material")
                ' Matched by material name; when several rows match, the last one returned is used
                ' because kk3 is the last index.
                query3 = "select * from treetable1 where mname = @mname "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mname", Convert.ToString(data_row2("material")))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' A material with no treetable1 row keeps only its amo and material, and columns 2
                ' to 9 stay empty.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    DataGridView1.Item(2, i).Value = data_row3("unite1")
                    name2 = Get_t(data_row2("material"), 2)
                    ' Ordering by bdate and then orderz makes the last row the latest entry, and
                    ' its mmed is shown as the cost; an empty table gives a cost of 0.
                    strSQL4 = "select * from " & name2 & " order by bdate,orderz"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1

                    If kk4 >= 0 Then
                        data_row4 = data_set4.Tables(0).Rows(kk4)
                        cost = data_row4("mmed")

                    Else
                        cost = 0
                    End If
                    ' countn is the format string applied to every numeric cell in this form.
                    DataGridView1.Item(3, i).Value = cost.ToString(countn)

                    Dim b, b1, b2, b3, b4, b5 As Decimal
                    ' Val takes the leading number of the value's text, so text such as 12abc
                    ' gives 12.
                    b = Val(data_row3("pro1"))
                    DataGridView1.Item(4, i).Value = b.ToString(countn)

                    b1 = Val(data_row3("pro2"))
                    DataGridView1.Item(5, i).Value = b1.ToString(countn)

                    b2 = Val(data_row3("pro3"))
                    DataGridView1.Item(6, i).Value = b2.ToString(countn)

                    b3 = Val(data_row3("pro4"))
                    DataGridView1.Item(7, i).Value = b3.ToString(countn)

                    b4 = Val(data_row3("pro5"))
                    DataGridView1.Item(8, i).Value = b4.ToString(countn)

                    b5 = Val(data_row3("pro6"))
                    DataGridView1.Item(9, i).Value = b5.ToString(countn)

                End If
            Next

            Call color_datagrid()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2575")
        End Try
    End Sub

    ''' <summary>
    ''' Redisplays the unit, cost and six values for the unit chosen in ComboBox7, row by row up to
    ''' cr11, without reloading plist.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        Try
            Dim mm As String = ComboBox7.Text
            Call lap_datagridveiw1()

            For i = 0 To cr11

                ' Looked up by mnumber against the amo value in column 0, whereas Load matches by
                ' material name.
                query3 = "select * from treetable1 where mnumber = @mnumber "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(Me.DataGridView1.Item(0, i).Value))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)

                    Dim d1, d2 As Decimal
                    ' sub1 and sub2 scale the first-unit cost to the second and third units; they
                    ' are converted directly, so a null value raises an error and the outer Catch
                    ' ends the pass at that row.
                    d1 = data_row3("sub1")
                    d2 = data_row3("sub2")

                    ' The first unit repeats Load's logic: unite1, the unscaled mmed and pro1 to
                    ' pro6.
                    If mm = "الوحدة الاولى" Then
                        DataGridView1.Item(2, i).Value = data_row3("unite1")

                        name2 = Get_t(Me.DataGridView1.Item(1, i).Value, 2)
                        strSQL4 = "select * from " & name2 & " order by bdate,orderz"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1

                        If kk4 >= 0 Then
                            data_row4 = data_set4.Tables(0).Rows(kk4)
                            cost = data_row4("mmed")

                        Else
                            cost = 0
                        End If
                        DataGridView1.Item(3, i).Value = cost.ToString(countn)

                        Dim b, b1, b2, b3, b4, b5 As Decimal
                        b = Val(data_row3("pro1"))
                        DataGridView1.Item(4, i).Value = b.ToString(countn)

                        b1 = Val(data_row3("pro2"))
                        DataGridView1.Item(5, i).Value = b1.ToString(countn)

                        b2 = Val(data_row3("pro3"))
                        DataGridView1.Item(6, i).Value = b2.ToString(countn)

                        b3 = Val(data_row3("pro4"))
                        DataGridView1.Item(7, i).Value = b3.ToString(countn)

                        b4 = Val(data_row3("pro5"))
                        DataGridView1.Item(8, i).Value = b4.ToString(countn)

                        b5 = Val(data_row3("pro6"))
                        DataGridView1.Item(9, i).Value = b5.ToString(countn)


                    ElseIf mm = "الوحدة الثانية" Then
                        DataGridView1.Item(2, i).Value = data_row3("unite2")

                        name2 = Get_t(Me.DataGridView1.Item(1, i).Value, 2)
                        strSQL4 = "select * from " & name2 & " order by bdate,orderz"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1

                        If kk4 >= 0 Then
                            data_row4 = data_set4.Tables(0).Rows(kk4)
                            ' For example, a latest mmed of 12 with sub1 of 10 shows 120 as the
                            ' second-unit cost.
                            cost = Val(data_row4("mmed")) * d1

                        Else
                            cost = 0
                        End If
                        DataGridView1.Item(3, i).Value = cost.ToString(countn)

                        Dim b, b1, b2, b3, b4, b5 As Decimal
                        ' The second unit's six values come from trem12 to trem17, mapped in order
                        ' to columns 4 to 9.
                        b = Val(data_row3("trem12"))
                        DataGridView1.Item(4, i).Value = b.ToString(countn)

                        b1 = Val(data_row3("trem13"))
                        DataGridView1.Item(5, i).Value = b1.ToString(countn)

                        b2 = Val(data_row3("trem14"))
                        DataGridView1.Item(6, i).Value = b2.ToString(countn)

                        b3 = Val(data_row3("trem15"))
                        DataGridView1.Item(7, i).Value = b3.ToString(countn)

                        b4 = Val(data_row3("trem16"))
                        DataGridView1.Item(8, i).Value = b4.ToString(countn)

                        b5 = Val(data_row3("trem17"))
                        DataGridView1.Item(9, i).Value = b5.ToString(countn)

                    ElseIf mm = "الوحدة الثالثة" Then
                        DataGridView1.Item(2, i).Value = data_row3("unite3")

                        name2 = Get_t(Me.DataGridView1.Item(1, i).Value, 2)
                        strSQL4 = "select * from " & name2 & " order by bdate,orderz"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1

                        If kk4 >= 0 Then
                            data_row4 = data_set4.Tables(0).Rows(kk4)
                            ' The third unit scales by sub2 instead; mmed 12 with sub2 of 100
                            ' gives 1200.
                            cost = Val(data_row4("mmed")) * d2

                        Else
                            cost = 0
                        End If
                        DataGridView1.Item(3, i).Value = cost.ToString(countn)

                        Dim b, b1, b2, b3, b4, b5 As Decimal
                        ' The third unit's six values come from trem18 to trem23.
                        b = Val(data_row3("trem18"))
                        DataGridView1.Item(4, i).Value = b.ToString(countn)

                        b1 = Val(data_row3("trem19"))
                        DataGridView1.Item(5, i).Value = b1.ToString(countn)

                        b2 = Val(data_row3("trem20"))
                        DataGridView1.Item(6, i).Value = b2.ToString(countn)

                        b3 = Val(data_row3("trem21"))
                        DataGridView1.Item(7, i).Value = b3.ToString(countn)

                        b4 = Val(data_row3("trem22"))
                        DataGridView1.Item(8, i).Value = b4.ToString(countn)

                        b5 = Val(data_row3("trem23"))
                        DataGridView1.Item(9, i).Value = b5.ToString(countn)

                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2576")
        End Try
    End Sub
    ''' <summary>
    ''' Finds the last used row by scanning indexes 0 to 1000. Once i passes the grid's last row,
    ''' Rows(i) raises an error and the empty Catch ends the scan, leaving cr11 at the last index
    ''' found with a value.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For i = 0 To 1000
                Dim v1, v2 As String
                With Me.DataGridView1
                    v1 = .Rows(i).Cells(0).Value
                    v2 = .Rows(i).Cells(1).Value
                    ' An empty cell's Nothing compares equal to "" in Visual Basic, so a row
                    ' counts only if column 0 or 1 holds text; blank rows in between do not lower
                    ' cr11.
                    If v1 <> "" Or v2 <> "" Then
                        cr11 = i
                    End If
                End With
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves columns 4 to 9 of every row up to cr11 into treetable1, using the column set of the
    ''' unit currently chosen.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Commits the cell being edited so its value is in the grid before the rows are read.
            DataGridView1.EndEdit()
            ' Recounting here means rows added since the last pass are saved too.
            Call lap_datagridveiw1()
            update_failed = False

            For i = 0 To cr11
                ' The combo's current text picks the column set, so the values go back to the same
                ' unit they were displayed for; any other text writes nothing for the row.
                If ComboBox7.Text = "الوحدة الاولى" Then
                    ' Each row is keyed by the material name in column 1.
                    update_record4("treetable1",
                                "pro1", Me.DataGridView1.Item(4, i).Value,
                                "pro2", Me.DataGridView1.Item(5, i).Value,
                                "pro3", Me.DataGridView1.Item(6, i).Value,
                                "pro4", Me.DataGridView1.Item(7, i).Value,
                                "pro5", Me.DataGridView1.Item(8, i).Value,
                                "pro6", Me.DataGridView1.Item(9, i).Value,
                                "mname", Me.DataGridView1.Item(1, i).Value)
                ElseIf ComboBox7.Text = "الوحدة الثانية" Then
                    update_record4("treetable1",
                                "trem12", Me.DataGridView1.Item(4, i).Value,
                                "trem13", Me.DataGridView1.Item(5, i).Value,
                                "trem14", Me.DataGridView1.Item(6, i).Value,
                                "trem15", Me.DataGridView1.Item(7, i).Value,
                                "trem16", Me.DataGridView1.Item(8, i).Value,
                                "trem17", Me.DataGridView1.Item(9, i).Value,
                                "mname", Me.DataGridView1.Item(1, i).Value)
                ElseIf ComboBox7.Text = "الوحدة الثالثة" Then
                    update_record4("treetable1",
                                "trem18", Me.DataGridView1.Item(4, i).Value,
                                "trem19", Me.DataGridView1.Item(5, i).Value,
                                "trem20", Me.DataGridView1.Item(6, i).Value,
                                "trem21", Me.DataGridView1.Item(7, i).Value,
                                "trem22", Me.DataGridView1.Item(8, i).Value,
                                "trem23", Me.DataGridView1.Item(9, i).Value,
                                "mname", Me.DataGridView1.Item(1, i).Value)
                End If
            Next

            ' update_record4 reports errors itself and does not rethrow, so a failed row does not
            ' stop the others, and this message appears only when every row was written.
            If Not update_failed Then
                MsgBox("تمت عملية التعديل بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2577")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    '  تعديل الاصناف 

    Sub update_record4(ByVal table_name As String,
                       ByVal t1 As String, ByVal t2 As String,
                       ByVal t3 As String, ByVal t4 As String,
                       ByVal t5 As String, ByVal t6 As String,
                       ByVal t7 As String, ByVal t8 As String,
                       ByVal t9 As String, ByVal t10 As String,
                       ByVal t11 As String, ByVal t12 As String,
                       ByVal t13 As String, ByVal t14 As String)
        ' Takes six column-name and value pairs (t1 and t2 through t11 and t12), plus a key pair
        ' t13 and t14 for the where clause. The names go into the SQL text and the values go in as
        ' @v1 to @v7.
        oCmd = New SqlCommand
        ' A new connection is made for each call and opened only around this one statement, so
        ' each row's update stands on its own.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set " &
                        t1 & " = @v1 ," & t3 & " = @v2," & t5 & " = @v3," & t7 & " = @v4," & t9 & " = @v5," & t11 & " = @v6 where " & t13 & " = @v7 "
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        ' If(t2, "") sends an empty string in place of Nothing, so an empty grid cell is written
        ' as an empty string.
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))
        cmd.Parameters.AddWithValue("@v4", If(t8, ""))
        cmd.Parameters.AddWithValue("@v5", If(t10, ""))
        cmd.Parameters.AddWithValue("@v6", If(t12, ""))
        cmd.Parameters.AddWithValue("@v7", If(t14, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Flags the failure for ToolStripButton2_Click and returns normally, so the caller's
            ' loop moves on to the next row.
            update_failed = True
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2502")
        Finally
            ' Closing in Finally releases the connection whether or not the update succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without saving, so unsaved grid edits are discarded.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
End Class
