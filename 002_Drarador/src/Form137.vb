' Lets a user view and change numeric values per item and per branch in a grid, and stores them in
' drarador023. On load the branch list is filled from drarador026. Once ComboBox1 and ComboBox2
' both have text, lod_grid lists the drarador025 items whose taa03 equals ComboBox1 and adds each
' item's drarador023 row for the ComboBox2 branch. The save button writes every grid row back,
' updating the single matching row by serial or inserting a new one. Button1 sets one chosen
' column to the TextBox1 value for every listed item. The write helpers each open and close their
' own connection from CSUD, and both buttons reload the grid afterwards.
Imports System.Data.SqlClient
Public Class Form137
    ''' <summary>
    ''' Colour table for the ToolStrip renderer set in Form137_Load. ToolStripProfessionalRenderer
    ''' takes a ProfessionalColorTable, so MenuColoring has to be one.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ' sql => data adaptr => data set => Row 
    Dim data_adapter37 As SqlDataAdapter
    ''' <summary>
    ''' lod_grid uses the numbered fields 11 and 12, and the two buttons use 14. Each query assigns
    ''' a new adapter, so a field only ever refers to its latest query.
    ''' </summary>
    Dim data_adapter23 As SqlDataAdapter
    Dim data_adapter101 As SqlDataAdapter
    Dim data_adapter100 As SqlDataAdapter
    Dim data_adapter89 As SqlDataAdapter
    Dim data_adapter36 As SqlDataAdapter
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter33 As SqlDataAdapter
    Dim data_adapter32 As SqlDataAdapter
    Dim data_adapter31 As SqlDataAdapter
    Dim data_adapter30 As SqlDataAdapter
    Dim data_adapter22 As SqlDataAdapter
    Dim data_adapter21 As SqlDataAdapter
    Dim data_adapter20 As SqlDataAdapter
    Dim data_adapter19 As SqlDataAdapter
    Dim data_adapter18 As SqlDataAdapter
    Dim data_adapter17 As SqlDataAdapter
    Dim data_adapter16 As SqlDataAdapter
    Dim data_adapter15 As SqlDataAdapter
    Dim data_adapter14 As SqlDataAdapter
    Dim data_adapter13 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter10 As SqlDataAdapter
    Dim data_adapter9 As SqlDataAdapter
    Dim data_adapter8 As SqlDataAdapter
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter

    ''' <summary>
    ''' The queries below assign a fresh DataSet before each Fill, so rows from an earlier query
    ''' never mix with the new result.
    ''' </summary>
    Dim data_set37 As New DataSet
    Dim data_set23 As New DataSet
    Dim data_set101 As New DataSet
    Dim data_set100 As New DataSet
    Dim data_set89 As New DataSet
    Dim data_set36 As New DataSet
    Dim data_set35 As New DataSet
    Dim data_set34 As New DataSet
    Dim data_set33 As New DataSet
    Dim data_set31 As New DataSet
    Dim data_set32 As New DataSet
    Dim data_set30 As New DataSet
    Dim data_set22 As New DataSet
    Dim data_set21 As New DataSet
    Dim data_set20 As New DataSet
    Dim data_set19 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set16 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_set14 As New DataSet
    Dim data_set13 As New DataSet
    Dim data_set12 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set9 As New DataSet
    Dim data_set8 As New DataSet
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set As New DataSet

    ''' <summary>
    ''' data_row11 walks the items in lod_grid, data_row12 holds an item's drarador023 row, and
    ''' data_row14 holds the single matching row found before an update.
    ''' </summary>
    Dim data_row37, data_row10, data_row101, data_row23, data_row100, data_row89, data_row36, data_row35, data_row34, data_row33, data_row32, data_row31, data_row30, data_row22, data_row21, data_row20, data_row19, data_row18, data_row17, data_row16, data_row15, data_row14, data_row12, data_row11, data_row13, data_row9, data_row8, data_row7, data_row6, data_row4, data_row3, data_row As DataRow
    ''' <summary>
    ''' Each kk holds Rows.Count - 1 of its query. An empty result therefore gives -1, which skips a
    ''' For loop from 0 and fails both the kk &gt;= 0 and the kk = 0 tests.
    ''' </summary>
    Dim kk37, kk23, kk101, kk100, kk89, kk36, kk35, kk34, kk33, kk32, kk30, kk22, kk21, kk20, kk19, kk18, kk17, kk16, kk15, kk14, kk13, kk12, kk11, kk10, kk4, k3 As Integer
    ''' <summary>
    ''' rer is the index of the grid row lod_grid has just added, starting from -1. ser takes the
    ''' serial of the row about to be updated.
    ''' </summary>
    Dim rer, ser As Integer
    ''' <summary>
    ''' Index of the last grid row with a non-empty first cell. It is set by lap_datagridveiw1 and
    ''' used as the upper bound of the save loop, where -1 makes that loop run zero times.
    ''' </summary>
    Dim cr11 As Integer = -1
    Dim strsql11, strSQL12, strSQL14, r1_n1, r1_n2 As String
    Private Sub Form137_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
        ' lod_c2 only fills ComboBox2's list and selects nothing, so the grid stays empty until
        ' both ComboBox1 and ComboBox2 have text.
        lod_c2()
    End Sub
    ''' <summary>
    ''' Gives rows alternating back colours, Lavender on even indexes and Ivory on odd ones. For
    ''' four rows: r1 = 0 sets Lavender and xc = 1, r1 = 1 sees xc = 1 and sets Ivory, r1 = 2 sees
    ''' xc = 0 and sets Lavender, r1 = 3 sets Ivory. A new-row placeholder is part of Rows.Count, so
    ''' it is coloured as well.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim xc As Integer
        Try
            For r1 As Integer = 0 To dgv.Rows.Count - 1
                If r1 = 0 Then
                    dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Lavender
                    xc = 1
                ElseIf xc = 1 Then
                    dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Ivory
                    xc = 0
                Else
                    dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Lavender
                    xc = 1
                End If
            Next
        Catch ex As Exception
            ' A failure shows its message and leaves the rows coloured so far as they are.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers and skips the new-row placeholder. A grid with
    ''' three data rows plus the placeholder ends with headers 1 to 3 and rowIdx at 4.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim rowIdx As Integer = 1
        Try
            ' The width is set on DataGridView1, the grid that lod_grid passes in.
            DataGridView1.RowHeadersWidth = 62

            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowIdx.ToString()
                    rowIdx += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the branch picker from drarador026.taa01. The chosen text is later matched against
    ''' drarador023.taa12. Clearing first keeps a repeat call from adding duplicates.
    ''' </summary>
    Sub lod_c2()
        Try
            ComboBox2.Items.Clear()
            ' Every drarador026 row is read without a filter, and the query has no order by, so
            ' the list follows the order the server returns.
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' An empty table gives kk1 = -1, and the loop below adds nothing.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For n33 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(n33)
                ' Each taa01 value becomes one item, so repeated values in the table appear as
                ' repeated entries.
                ComboBox2.Items.Add(data_row1("taa01"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3126")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 for branch ttf (ComboBox2 text) and ttk (ComboBox1 text). It adds one
    ''' row per drarador025 item whose taa03 is ttk. Columns 0 to 2 come from the item, and columns
    ''' 3 to 10 come from the item's drarador023 row for the branch. Both buttons write columns 0 to
    ''' 10 back in these same positions, so this layout must stay in step with them.
    ''' </summary>
    Sub lod_grid(ByVal ttf As String, ByVal ttk As String)
        Dim rty As String
        Try
            ' Clearing the rows and resetting rer to -1 keeps rer equal to the grid index: the
            ' first Rows.Add makes row 0, and rer becomes 0.
            DataGridView1.Rows.Clear()
            rer = -1
            ' Only drarador025 rows whose taa440 is '1' are listed, in taa01 order.
            strsql11 = "select * from drarador025 where taa03 = @taa03 and taa440 ='1' order by taa01"
            ' The adapter is given a connection string, so Fill opens and closes its own
            ' connection.
            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
            ' A Nothing argument is sent as an empty string, which matches only an empty taa03.
            data_adapter11.SelectCommand.Parameters.AddWithValue("@taa03", If(ttk, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            For n11 = 0 To kk11
                data_row11 = data_set11.Tables(0).Rows(n11)
                ' rty keeps the item code for the per-item lookup below.
                rty = data_row11("taa01")
                DataGridView1.Rows.Add()
                rer = rer + 1
                ' Column 0 holds the item code, which the save loops read back as the taa03 key.
                DataGridView1.Item(0, rer).Value = data_row11("taa01")
                DataGridView1.Item(1, rer).Value = data_row11("taa02")
                DataGridView1.Item(2, rer).Value = data_row11("taa04")
                ' Runs one query per listed item, looked up by item code and branch, so n items
                ' cost n + 1 round trips.
                strSQL12 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", If(rty, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa12", If(ttf, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                ' Items with no drarador023 row for this branch keep columns 3 to 10 empty. The
                ' save button then inserts a row for them.
                If kk12 >= 0 Then
                    ' Taking Rows(kk12) picks the last row returned when several match. The query
                    ' has no order by, so which row that is depends on the server.
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    ' Val reads the leading number of the stored value, so "12.5" shows as 12.5
                    ' and text with no leading digits shows as 0.
                    DataGridView1.Item(3, rer).Value = Val(data_row12("taa06"))
                    DataGridView1.Item(4, rer).Value = Val(data_row12("taa07"))
                    DataGridView1.Item(5, rer).Value = Val(data_row12("taa08"))
                    DataGridView1.Item(6, rer).Value = Val(data_row12("taa09"))
                    DataGridView1.Item(7, rer).Value = Val(data_row12("taa10"))
                    ' Columns 8, 9 and 10 never show zero or a negative value. A stored 0 or -3 is
                    ' displayed as 1, and a later save writes that 1 back.
                    If Val(data_row12("taa11")) > 0 Then
                        DataGridView1.Item(8, rer).Value = Val(data_row12("taa11"))
                    Else
                        DataGridView1.Item(8, rer).Value = 1
                    End If
                    If Val(data_row12("taa14")) > 0 Then
                        DataGridView1.Item(9, rer).Value = Val(data_row12("taa14"))
                    Else
                        DataGridView1.Item(9, rer).Value = 1
                    End If
                    If Val(data_row12("taa15")) > 0 Then
                        DataGridView1.Item(10, rer).Value = Val(data_row12("taa15"))
                    Else
                        DataGridView1.Item(10, rer).Value = 1
                    End If

                End If
            Next
            ' Colouring and numbering run only after all rows exist, because each walks the whole
            ' grid once.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3129")
        End Try
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The grid reloads only when both boxes have text, so picking the first of the two does
        ' nothing. ComboBox2 goes in as ttf and ComboBox1 as ttk, matching lod_grid's parameter
        ' order.
        If ComboBox1.Text <> "" And ComboBox2.Text <> "" Then lod_grid(ComboBox2.Text, ComboBox1.Text)
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox1.Text <> "" And ComboBox2.Text <> "" Then lod_grid(ComboBox2.Text, ComboBox1.Text)
    End Sub
    ''' <summary>
    ''' Writes grid rows 0 to cr11 to drarador023, storing the ComboBox2 text as taa12 and the
    ''' ComboBox1 text as taa13.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' EndEdit commits the cell still being edited, so its typed value is in Value before
            ' the rows are read.
            DataGridView1.EndEdit()
            ' This call must come first because it sets cr11, the loop bound.
            lap_datagridveiw1()
            ' Rows between 0 and cr11 with an empty code are still visited. With codes in rows 0,
            ' 1 and 3, cr11 is 3, and row 2 is looked up with an empty taa03.
            For r1 = 0 To cr11
                strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                ' Joining with "" turns a Nothing cell into an empty string before it is bound.
                data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", "" & DataGridView1.Item(0, r1).Value)
                ' The branch is read from ComboBox2 at save time, so changing it after the grid
                ' loaded stores the shown values under the newly chosen branch.
                data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                data_set14 = New DataSet
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1
                ' kk14 = 0 means exactly one matching row, which is updated in place by its
                ' serial. No match, or several, leads to an insert instead.
                If kk14 = 0 Then
                    data_row14 = data_set14.Tables(0).Rows(kk14)
                    ' The serial of the matched row is what update_recordk uses to find the row;
                    ' nothing else narrows that update.
                    ser = data_row14("serial")
                    ' The arguments follow taa01 to taa50 in order. taa01 and taa02 get 0, taa03
                    ' to taa05 get grid columns 0 to 2, and taa06 to taa11 get columns 3 to 8.
                    ' taa12 gets the branch, taa13 gets ComboBox1, taa14 and taa15 get columns 9
                    ' and 10, and taa16 to taa50 get empty strings.
                    update_recordk("drarador023", ser, 0, 0, DataGridView1.Item(0, r1).Value, DataGridView1.Item(1, r1).Value, DataGridView1.Item(2, r1).Value, Val(DataGridView1.Item(3, r1).Value), Val(DataGridView1.Item(4, r1).Value), Val(DataGridView1.Item(5, r1).Value), Val(DataGridView1.Item(6, r1).Value), Val(DataGridView1.Item(7, r1).Value), Val(DataGridView1.Item(8, r1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, r1).Value), Val(DataGridView1.Item(10, r1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' The insert passes the same fifty values in the same order, so a new row
                    ' holds what the update branch would have written.
                    insert_rec("drarador023", 0, 0, DataGridView1.Item(0, r1).Value, DataGridView1.Item(1, r1).Value, DataGridView1.Item(2, r1).Value, Val(DataGridView1.Item(3, r1).Value), Val(DataGridView1.Item(4, r1).Value), Val(DataGridView1.Item(5, r1).Value), Val(DataGridView1.Item(6, r1).Value), Val(DataGridView1.Item(7, r1).Value), Val(DataGridView1.Item(8, r1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, r1).Value), Val(DataGridView1.Item(10, r1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' insert_rec and update_recordk show their own errors and then rethrow, so this
            ' message appears only when every row was written.
            MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' Reloading rereads drarador023, so the grid shows the stored values rather than what
            ' was typed.
            lod_grid(ComboBox2.Text, ComboBox1.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3130")
        End Try
    End Sub
    Sub insert_rec(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' cmd shares the connection held by oCmd, which is the one opened and closed below.
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names As New List(Of String)
            For i As Integer = 0 To values.Length - 1
                names.Add("@p" & (i + 1))
                cmd.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
            Next
            ' The table name is joined into the command text because a table name cannot be a
            ' parameter; only the values are bound. The text ends with "values ( @p1,@p2, …
            ' ,@p50)".
            cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3016")
            ' Throw passes the error on after the message, so the save loop stops at the failing
            ' row and never reaches its success message.
            Throw
        Finally
            ' Finally closes the connection whether the insert succeeded or failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_recordk(ByVal table_name As String, ByVal S1 As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim assignments As New List(Of String)
        For i As Integer = 0 To values.Length - 1
            ' ToString("00") pads the column number: i = 0 gives "taa01 = @p1", i = 8 gives "taa09
            ' = @p9", and i = 49 gives "taa50 = @p50".
            assignments.Add("taa" & (i + 1).ToString("00") & " = @p" & (i + 1))
        Next
        ' Only table_name is joined into the text; every value and the serial are bound
        ' parameters.
        Dim strSQL21 As String = "update " & table_name & " set  " & String.Join(", ", assignments) & " where serial = @serial"
        Dim SQLcommand As New SqlCommand(strSQL21, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            SQLcommand.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        ' An S1 that matches no serial runs without error and changes nothing.
        SQLcommand.Parameters.AddWithValue("@serial", S1)
        Try
            oCmd.Connection.Open()
            SQLcommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2995")
            ' As in insert_rec, the error reaches the caller after the message, and Finally still
            ' closes the connection.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Finds the last grid row whose first cell is not empty and stores its index in cr11, starting
    ''' again from -1 on each call. Indexes 0 to 1000 are tried in turn. Asking for a row past the
    ''' end of the grid throws, the empty Catch absorbs it, and cr11 keeps the last match. With rows
    ''' 0 to 4 filled and a placeholder at 5, cr11 ends at 4, because CStr of the placeholder's
    ''' Nothing is empty.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For n11 = 0 To 1000
                If CStr(DataGridView1.Rows(n11).Cells(0).Value) <> "" Then
                    cr11 = n11
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Closes the form without writing any grid edits.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets one drarador023 column to the TextBox1 value for every listed item in the ComboBox2
    ''' branch, with ComboBox3 choosing the column. Nothing happens unless ComboBox1, ComboBox2 and
    ''' ComboBox3 all have non-blank text.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text.Trim <> "" And ComboBox2.Text.Trim <> "" And ComboBox3.Text.Trim <> "" Then
                ' r11 is the last data row index. With five data rows and a placeholder,
                ' Rows.Count is 6 and NewRowIndex is 5, so r11 = 6 - 1 - 1 = 4. Without a
                ' placeholder, NewRowIndex is -1 and r11 = Rows.Count - 1.
                Dim r11 As Integer = DataGridView1.Rows.Count - 1 - If(DataGridView1.NewRowIndex >= 0, 1, 0)
                Dim aa As String
                Dim hhhh As Decimal
                ' Val reads only the leading number, so "15" and "15x" both give 15, and an empty
                ' box gives 0, which is then written to every item.
                hhhh = Val(TextBox1.Text.Trim)
                ' The ComboBox3 text picks the target column: "جملة" taa06, "1/2جملة" taa07,
                ' "موزع" taa08, "تصدير" taa09, "مستهلك" taa10, "حد عرض" taa11, "حد ارتفاع" taa14,
                ' "حد مساحة" taa15. A text matching none of these runs no loop but still shows the
                ' success message and reloads.
                If ComboBox3.Text = "جملة" Then
                    For p1 = 0 To r11
                        ' aa is the item code, used both for the lookup and as the taa03 match in
                        ' update_record20.
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        ' With exactly one price row, only the chosen column is set. Otherwise the
                        ' row is inserted with the values shown in the grid, as the save button
                        ' does, and the chosen column is then set.
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            ' update_record20 matches on taa03 and taa12 rather than on serial, so
                            ' it sets the column in every row with that code and branch.
                            update_record20("drarador023", "taa06", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            ' The row must exist before update_record20 can match it, which is why
                            ' the insert comes first.
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa06", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next
                ElseIf ComboBox3.Text = "1/2جملة" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa07", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa07", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                ElseIf ComboBox3.Text = "موزع" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa08", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa08", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                ElseIf ComboBox3.Text = "تصدير" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa09", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa09", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                ElseIf ComboBox3.Text = "مستهلك" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa10", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa10", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                ElseIf ComboBox3.Text = "حد عرض" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa11", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa11", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                ElseIf ComboBox3.Text = "حد ارتفاع" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa14", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa14", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                ElseIf ComboBox3.Text = "حد مساحة" Then
                    For p1 = 0 To r11
                        aa = DataGridView1.Rows(p1).Cells("Column1").Value
                        strSQL14 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa03", If(aa, ""))
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox2.Text)
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            ser = data_row14("serial")
                            update_record20("drarador023", "taa15", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        Else
                            insert_rec("drarador023", 0, 0, DataGridView1.Item(0, p1).Value, DataGridView1.Item(1, p1).Value, DataGridView1.Item(2, p1).Value, Val(DataGridView1.Item(3, p1).Value), Val(DataGridView1.Item(4, p1).Value), Val(DataGridView1.Item(5, p1).Value), Val(DataGridView1.Item(6, p1).Value), Val(DataGridView1.Item(7, p1).Value), Val(DataGridView1.Item(8, p1).Value), ComboBox2.Text, ComboBox1.Text, Val(DataGridView1.Item(9, p1).Value), Val(DataGridView1.Item(10, p1).Value), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            update_record20("drarador023", "taa15", hhhh, "taa03", aa, "taa12", ComboBox2.Text)
                        End If
                    Next

                End If

                ' Reached once the selected loop ends. Only an error from insert_rec or from a
                ' lookup stops the loop before this message.
                MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Reloading shows the chosen column as it is now stored.
                lod_grid(ComboBox2.Text, ComboBox1.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4238")
        End Try
    End Sub
    ''' <summary>
    ''' Sets column t1 to value t2 in every row of table_name where column t3 equals t4 and column
    ''' t5 equals t6. The three column names go into the command text, and the three values are
    ''' bound, with Nothing sent as an empty string.
    ''' </summary>
    Sub update_record20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL21 As String = "update " & table_name & " set " & t1 & " = @v1 where " & t3 & " = @v2 and " & t5 & " = @v3"
        Dim SQLcommand As New SqlCommand(strSQL21, oCmd.Connection)
        ' Example: ("drarador023", "taa06", 12.5, "taa03", code, "taa12", branch) runs "update
        ' drarador023 set taa06 = @v1 where taa03 = @v2 and taa12 = @v3".
        SQLcommand.Parameters.AddWithValue("@v1", If(t2, ""))
        SQLcommand.Parameters.AddWithValue("@v2", If(t4, ""))
        SQLcommand.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            SQLcommand.ExecuteNonQuery()
        Catch ex As Exception
            ' There is no Throw here, unlike insert_rec and update_recordk, so the caller carries
            ' on after the message as if the update had run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4239")
        Finally
            ' Finally closes the connection whether the update succeeded or failed.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
