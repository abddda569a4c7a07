' Finds catalogue entries in treetable1 that have nothing under them, lets the user tick them in
' DataGridView1, and deletes them together with their related rows and tables. In item mode
' (RadioButton2), each item of kind 1, 4 or 5 names its own table through a triple Modify_table
' call, and the item is listed only when that table returns no row. In group mode (RadioButton1),
' groups of kind 0 or 3 are listed only when no treetable1 row names them in mprime. TextBox2 and
' ListBox2 give a lookup of group codes that narrows item mode to one branch, and Button1 searches
' items by name prefix instead. The numbered adapter/dataset fields are shared by all handlers, so
' each query overwrites whatever the previous handler left in the same set.
Imports System.Data.SqlClient
Imports System.IO
Public Class Form243
    ''' <summary>
    ''' Supplies the colours for the professional renderer that Form243_Load installs on ToolStrip1.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numbered group holds an adapter, dataset, current row, SQL text and kk value; kk is
    ''' always Rows.Count - 1, so -1 means no rows, 0 means exactly one row and larger values mean
    ''' several.
    ''' </summary>
    Private data_adapter7 As SqlDataAdapter
    Private data_set7 As New DataSet
    Private data_row7 As DataRow
    Private strSQL7 As String
    Private kk7 As Integer
    Private data_adapter6 As SqlDataAdapter
    Private data_set6 As New DataSet
    Private data_row6 As DataRow
    Private strSQL6 As String
    Private kk6 As Integer
    Private data_adapter5 As SqlDataAdapter
    Private data_set5 As New DataSet
    Private data_row5 As DataRow
    Private strSQL5 As String
    Private kk5 As Integer
    Private data_adapter4 As SqlDataAdapter
    Private data_set4 As New DataSet
    Private data_row4 As DataRow
    Private strSQL4 As String
    Private kk4 As Integer
    Private data_adapter3 As SqlDataAdapter
    Private data_set3 As New DataSet
    Private data_row3 As DataRow
    Private strSQL3 As String
    Private kk3 As Integer
    Private data_adapter2 As SqlDataAdapter
    Private data_set2 As New DataSet
    Private data_row2 As DataRow
    Private strSQL2 As String
    Private kk2 As Integer
    Private data_adapter1 As SqlDataAdapter
    Private data_set1 As New DataSet
    Private data_row1 As DataRow
    Private strSQL1 As String
    Private kk1 As Integer
    ''' <summary>
    ''' Last grid index the delete loops visit; lap_datagridveiw1 sets it to the number of rows with
    ''' text in cell 2, minus one.
    ''' </summary>
    Dim dr121 As Integer
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Installs the toolbar renderer and shows comp_name; a failure is reported in a message box
    ''' and the form still opens.
    ''' </summary>
    Private Sub Form243_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5383")
        End Try
    End Sub
    ''' <summary>
    ''' Ticks or clears Column11 on every row from 0 to Rows.Count - 2, which leaves the last grid
    ''' row untouched; with two rows only row 0 changes, and with one row or none the loop does not
    ''' run.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Try
            Dim dr As Integer = DataGridView1.Rows.Count - 2
            If CheckBox2.Checked = True Then
                For i As Integer = 0 To dr
                    DataGridView1.Rows(i).Cells("Column11").Value = True
                Next
            ElseIf CheckBox2.Checked = False Then
                For i As Integer = 0 To dr
                    DataGridView1.Rows(i).Cells("Column11").Value = False
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5389")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the grid for the selected mode and then resets the select-all box, the row colours
    ''' and the row numbers; ToolStripButton4_Click also calls it to refresh the grid after
    ''' deleting.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim krw As String
            Dim fild1 As String
            ' Index of the last grid row filled; it starts at -1 and rises with each Rows.Add, so
            ' it matches the new row's index because the grid was just cleared.
            Dim poi1 As Integer = -1
            If RadioButton2.Checked = True Then
                Column4.Visible = True
                Column5.Visible = True
                Column6.Visible = True
                DataGridView1.Rows.Clear()
                krw = TextBox2.Text.Trim
                Me.Cursor = Cursors.WaitCursor
                ' With no code typed, the query lists top-level items (empty mprime) of kinds 1, 4
                ' and 5; since AND binds tighter than OR, each "mchek = n and mprime = ''" pair is
                ' one alternative.
                If krw = "" Then
                    'يقوم بعرض كل المجموعات الرئيسية
                    strSQL4 = "select * from treetable1 where mchek = 1 and mprime ='' or mchek = 4 and mprime ='' or mchek = 5 and mprime ='' order by mfraction"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    ' For each candidate, the name from three passes of Modify_table is used as a
                    ' table, and the item is shown only if that table returns no row; a missing
                    ' table throws and ends the whole load in the catch below.
                    For i2 = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(i2)
                        'فحص الجداول الفرعية
                        fild1 = Modify_table(data_row4.Item("mcom"))
                        fild1 = Modify_table(fild1)
                        fild1 = Modify_table(fild1)
                        strSQL1 = "select top 1 * from " & fild1 & " order by orderz DESC"
                        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 < 0 Then
                            DataGridView1.Rows.Add()
                            poi1 = poi1 + 1
                            DataGridView1.Rows(poi1).Cells("Column2").Value = data_row4.Item("mnumber")
                            DataGridView1.Rows(poi1).Cells("Column3").Value = data_row4.Item("mname")
                            DataGridView1.Rows(poi1).Cells("Column4").Value = data_row4.Item("unite1")
                            DataGridView1.Rows(poi1).Cells("Column5").Value = data_row4.Item("unite2")
                            DataGridView1.Rows(poi1).Cells("Column6").Value = data_row4.Item("unite3")
                            DataGridView1.Rows(poi1).Cells("Column1").Value = data_row4.Item("mprime")
                            DataGridView1.Rows(poi1).Cells("Column7").Value = data_row4.Item("mcom")
                        End If
                        ' Sppr receives the current and last index, and the ppr value it leaves is
                        ' copied into the progress bar; DoEvents keeps the form repainting during
                        ' the long loop.
                        Sppr(i2, kk4)
                        ProgressBar1.Value = ppr
                        Application.DoEvents()
                    Next i2
                Else
                    ' البحث ضمن عن اسم حساب
                    strSQL3 = "select * from treetable1 where mcom = @mcom"
                    ' The typed text must match one mcom exactly; kk3 = 0 means one match, and
                    ' with none or several the grid stays empty.
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", krw)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        fild1 = data_row3.Item("mfraction")
                        ' Prefix match on mfraction picks every item of kind 1, 4 or 5 in the
                        ' chosen node's branch; for an mfraction of "0102" the pattern is "0102%",
                        ' which matches "010203" but not "0103".
                        strSQL4 = "select * from treetable1 where mchek = 1 and mfraction like @frac or mchek = 4 and mfraction like @frac or mchek = 5 and mfraction like @frac order by mfraction"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@frac", fild1 & "%")
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For i2 = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(i2)
                            'فحص الجداول الفرعية
                            fild1 = Modify_table(data_row4.Item("mcom"))
                            fild1 = Modify_table(fild1)
                            fild1 = Modify_table(fild1)
                            strSQL1 = "select top 1 * from " & fild1 & " order by orderz DESC"
                            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                            data_set1 = New DataSet
                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            If kk1 < 0 Then
                                DataGridView1.Rows.Add()
                                poi1 = poi1 + 1
                                DataGridView1.Rows(poi1).Cells("Column2").Value = data_row4.Item("mnumber")
                                DataGridView1.Rows(poi1).Cells("Column3").Value = data_row4.Item("mname")
                                DataGridView1.Rows(poi1).Cells("Column4").Value = data_row4.Item("unite1")
                                DataGridView1.Rows(poi1).Cells("Column5").Value = data_row4.Item("unite2")
                                DataGridView1.Rows(poi1).Cells("Column6").Value = data_row4.Item("unite3")
                                DataGridView1.Rows(poi1).Cells("Column1").Value = data_row4.Item("mprime")
                                DataGridView1.Rows(poi1).Cells("Column7").Value = data_row4.Item("mcom")
                            End If
                            Sppr(i2, kk4)
                            ProgressBar1.Value = ppr
                            Application.DoEvents()
                        Next i2
                    End If
                End If
            ElseIf RadioButton1.Checked = True Then
                ' Group mode ignores the lookup box, so it is cleared and the unit columns are
                ' hidden.
                TextBox2.Text = ""
                Column4.Visible = False
                Column5.Visible = False
                Column6.Visible = False
                Dim i4 As Integer = -1
                DataGridView1.Rows.Clear()
                krw = TextBox2.Text.Trim
                Me.Cursor = Cursors.WaitCursor
                ' قسم عرض المجموعات
                strSQL4 = "select * from treetable1 where mchek = 3 or mchek = 0 order by mfraction"
                ' Takes every group of kind 0 or 3, ordered by mfraction, as a candidate.
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i2 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i2)
                    'فحص الجداول الفرعية
                    strSQL1 = "select * from treetable1 where mprime = @mprime order by mfraction"
                    ' A group is empty when no treetable1 row has its mcom in mprime; only such
                    ' groups are added, with blank unit cells.
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mprime", data_row4.Item("mcom").ToString)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 < 0 Then
                        DataGridView1.Rows.Add()
                        i4 = i4 + 1
                        DataGridView1.Rows(i4).Cells("Column2").Value = data_row4.Item("mnumber")
                        DataGridView1.Rows(i4).Cells("Column3").Value = data_row4.Item("mname")
                        DataGridView1.Rows(i4).Cells("Column4").Value = ""
                        DataGridView1.Rows(i4).Cells("Column5").Value = ""
                        DataGridView1.Rows(i4).Cells("Column6").Value = ""
                        DataGridView1.Rows(i4).Cells("Column1").Value = data_row4.Item("mprime")
                        DataGridView1.Rows(i4).Cells("Column7").Value = data_row4.Item("mcom")
                    End If
                    Sppr(i2, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next i2
            End If
            ' Clearing the select-all box runs CheckBox2_CheckedChanged, which sets Column11 to
            ' False on the new rows.
            CheckBox2.Checked = False
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5387")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every ticked row after two Yes/No confirmations, where any answer other than Yes
    ''' stops before anything is removed, and then reloads the grid through ToolStripButton1_Click.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            Dim mcom As String
            Dim mtable As String
            If RadioButton2.Checked = True Then
                If MessageBox.Show("هل أنت متاكد من حذف المواد المحددة ؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                If MessageBox.Show("هل أنت فعلا متاكد من حذف المواد المحددة لن تستطيع التراجع بعد؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                Me.Cursor = Cursors.WaitCursor
                ' Counts the filled rows into dr121 first; EndEdit commits a checkbox still being
                ' edited so its value is seen by the test below.
                lap_datagridveiw1()
                DataGridView1.EndEdit()
                For ii = 0 To dr121
                    ' Reads the tick from column index 0; a row is removed only if it has a
                    ' non-empty code in Column7.
                    If DataGridView1(0, ii).Value = True Then
                        mcom = DataGridView1.Rows(ii).Cells("Column7").Value
                        If mcom <> "" Then
                            ' Each step reports its own error and continues, so if one delete
                            ' fails the later steps still run and the loop moves to the next row.
                            delet_record10("bshow3", "bshow3", mcom)
                            delet_record10("treetable1", "mcom", mcom)
                            ' The same triple Modify_table call as the load handlers gives the
                            ' item's own table, which is then dropped.
                            mtable = Modify_table(mcom)
                            mtable = Modify_table(mtable)
                            mtable = Modify_table(mtable)
                            delet_table1(mtable)
                            delet_record10("drarador009", "taa01", mcom)
                            delet_record10("drarador43", "taa01", mcom)
                        End If
                    End If
                    Sppr(ii, dr121)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next ii
                MsgBox("لقد تم حذف المواد المحددة بنجاح", MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            ElseIf RadioButton1.Checked = True Then
                ' Group deletion removes the treetable1 row and drops the group's derived table,
                ' but touches none of the other tables used for items.
                If MessageBox.Show("هل أنت متاكد من حذف المجموعات المحددة ؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                If MessageBox.Show("هل أنت فعلا متاكد من حذف المجموعات المحددة لن تستطيع التراجع بعد؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
                lap_datagridveiw1()
                DataGridView1.EndEdit()
                For ii = 0 To dr121
                    If DataGridView1(0, ii).Value = True Then
                        mcom = DataGridView1.Rows(ii).Cells("Column7").Value
                        If mcom <> "" Then
                            delet_record10("treetable1", "mcom", mcom)
                            mtable = Modify_table(mcom)
                            mtable = Modify_table(mtable)
                            mtable = Modify_table(mtable)
                            delet_table1(mtable)
                        End If
                    End If
                    Sppr(ii, dr121)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next ii
                MsgBox("لقد تم حذف المواد المحددة بنجاح", MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            End If
            ' Reruns the load for the current mode so deleted entries disappear and the row
            ' numbers and colours are applied again.
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5388")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2; the value is passed as a
    ''' parameter, while the table and column names are joined into the SQL text.
    ''' </summary>
    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim str As String = "delete from " & table_name & " where " & t1 & " = @t2"
        ' Borrows the connection of the shared oCmd, so oCmd must already hold a connection;
        ' delet_table1 and delet_hamzaphp replace it with a new one on each call.
        Dim oCmd3 = New SqlCommand(str, oCmd.Connection)
        oCmd3.Parameters.AddWithValue("@t2", t2)
        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5391")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops table_name on a fresh connection stored in the shared oCmd, so later delet_record10
    ''' calls reuse that connection.
    ''' </summary>
    Sub delet_table1(ByVal table_name As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oCmd1 = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            oCmd1.CommandText = "drop table " & table_name
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5390")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts the rows whose cell 2 has text; the loop bound is never reached, because indexing
    ''' past the last row throws and the empty catch ends the count.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            dr121 = -1
            ' The delete loops visit indexes 0 to dr121, that is, the first dr121 + 1 rows; with
            ' three filled rows dr121 ends at 2.
            For ii = 0 To 1000000000
                If CStr(DataGridView1.Rows(ii).Cells(2).Value) <> "" Then
                    dr121 = dr121 + 1
                End If
            Next ii
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When the lookup box loses focus, looks up groups of kind 2 or 3 whose code contains the
    ''' typed text; one match fills the box, several open the list, and none keeps focus in the box
    ''' with the text selected.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            Dim krw As String
            ListBox2.Items.Clear()
            krw = TextBox2.Text.Trim
            If krw = "" Then Exit Sub
            ' The same @krw value is used in both OR branches; "ab" becomes "%ab%" and matches any
            ' code containing it.
            strSQL2 = "select * from treetable1 where mcom like @krw and mchek = 2 or mcom like @krw and mchek = 3 order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@krw", "%" & krw & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                If TextBox2.Text.Trim = "" Then
                    ListBox2.Visible = False
                Else
                    TextBox2.Focus()
                    TextBox2.SelectAll()
                End If
            ElseIf kk2 = 0 Then
                ' Setting the text fires TextBox2_TextChanged, which shows the list again, so it
                ' is hidden only after the assignment.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2.Item("mcom")
                ListBox2.Visible = False
                TextBox2.Focus()
            ElseIf kk2 > 0 Then
                ListBox2.Visible = True
                ListBox2.BringToFront()
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5384")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the suggestion list on every keystroke with the same query as the Leave handler;
    ''' an empty box hides the list without querying.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            Dim krw As String
            krw = TextBox2.Text.Trim
            If krw = "" Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable1 where mcom like @krw and mchek = 2 or mcom like @krw and mchek = 3 order by mname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@krw", "%" & krw & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ListBox2.Items.Add(data_row1.Item("mcom"))
                ListBox2.Visible = True
                ListBox2.BringToFront()
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1.Item("mcom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5385")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every group of kind 2 or 3 in mfraction order, whatever was typed.
    ''' </summary>
    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        Try
            ListBox2.Items.Clear()
            Dim krw = TextBox2.Text.Trim
            strSQL2 = "select * from treetable1 where mchek = 2 or mchek = 3 order by mfraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then Exit Sub
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row2.Item("mcom"))
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5386")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the chosen code into the lookup box; that fires TextChanged, which may show the list
    ''' again before it is hidden here.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Selects the first entry on entry; with only one entry it is taken at once and the list
    ''' closes.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count < 1 Then Exit Sub
        ListBox2.SetSelected(0, True)
        If ListBox2.Items.Count = 1 Then
            ListBox2.SetSelected(0, True)
            TextBox2.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Character 13 (Enter) accepts the selection as a double-click would, and Escape closes the
    ''' list without choosing.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Gives the rows alternating background colours starting with Lavender at row 0; the co flag
    ''' flips on each row, so rows 0, 1, 2 and 3 get Lavender, Ivory, Lavender and Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim ii, co As Integer
        Try
            For ii = 0 To dgv.Rows.Count - 1
                If ii = 0 Then
                    dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender
                    co = 1
                ElseIf co = 1 Then
                    dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Ivory
                    co = 0
                Else
                    dgv.Rows(ii).DefaultCellStyle.BackColor = Color.Lavender
                    co = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers of dgv, skipping the new-row placeholder so it stays
    ''' unnumbered; the header column is widened to 75 to fit the numbers.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim ii As Integer
        Try
            DataGridView1.RowHeadersWidth = 75
            ii = 1
            'line number code
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = ii.ToString()
                    ii = ii + 1
                End If
            Next
            'end line number code for all forms
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Prepares and opens the empty-items deletion report.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try
            Dim dr3 As Integer = DataGridView1.Rows.Count - 2
            ' Before anything else, clears the caltevik rows where hamza40 equals tarkhname.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim bas7 As Double
            If bas63 <> "" Then
                bas7 = bas63
            Else
                bas7 = 0
            End If
            Dim sto As String = "تقرير حذف المواد الفارغة"
            ' Fetches the hamzatt row for this report title and the current user_name; data_row is
            ' set only when exactly one row is found.
            query3 = "select * from hamzatt where hamza1 = @sto and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@sto", sto)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To dr3
                Dim ij = ii + 1
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                End If
            Next
            ' Stores the report title's image in hamzaphp; both modes then use Report210.rdlc, and
            ' Form76 opens the preview.
            r_print_photo(sto)
            If RadioButton1.Checked = True Then
                lode_rep = "Report210.rdlc"
            ElseIf RadioButton2.Checked = True Then
                lode_rep = "Report210.rdlc"
            End If
            Dim frm As New Form76
            frm.Text = "معاينة تقرير حذف المواد الفارغة"
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5392")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the content of hamzaphp with a single image: the photo stored in hamzaph for
    ''' r_photo, or wph.jpg from the pp1 folder when there is not exactly one such row.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            ' Emptying first means the insert below leaves only this image in the table, provided
            ' it succeeds.
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk4 = data_set4.Tables(0).Rows.Count - 1
            ' Disposes of the previous image before it is replaced so its memory is freed.
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            If kk4 = 0 Then
                Dim Imge() As Byte = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ' The stream stays open because an Image made by Image.FromStream needs its stream
                ' for as long as it lives.
                Dim imgeStream = New MemoryStream(Imge)
                PictureBox1.Image = Image.FromStream(imgeStream)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            Dim Ms As New MemoryStream
            ' Encodes the image again in its own RawFormat to get the bytes saved as the
            ' image-typed @Photo parameter.
            PictureBox1.Image.Save(Ms, PictureBox1.Image.RawFormat)
            Dim Imge1() As Byte = Ms.ToArray()
            Ms.Close()
            Dim Conn As New SqlConnection(CSUD)
            Dim Cmd As New SqlCommand
            Dim Str As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim Cmd1 = New SqlCommand(Str, Conn)
            Cmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = Imge1
            Try
                Conn.Open()
                Cmd1.ExecuteNonQuery()
            Finally
                Conn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5393")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name on a fresh connection that it stores in the shared oCmd; it
    ''' opens the connection before its Try, so a failure to open reaches the caller's catch.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim str1 As String = "delete from " & table_name
        Dim oCmd1 = New SqlCommand(str1, oCmd.Connection)
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5394")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Searches items by name prefix rather than by group; it applies the same empty-table test as
    ''' ToolStripButton1_Click, and the list is always built in item-mode layout.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim krw As String
            Dim fild1 As String
            Dim poi1 As Integer = -1
            DataGridView1.Rows.Clear()
            krw = TextBox1.Text.Trim
            ' Fewer than three characters clears the grid and returns, so a very broad prefix
            ' never starts the slow per-item scan.
            If krw = "" Or krw.Length < 3 Then
                ListBox2.Visible = False
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor

            ' The name must start with the text typed: "abc" becomes "abc%", and the alternatives
            ' are grouped by AND before OR as in the other queries.
            strSQL4 = "select * from treetable1 where mchek = 1 and mname like @krw or mchek = 4 and mname like @krw or mchek = 5 and mname like @krw order by mfraction"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@krw", krw & "%")
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i2 = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i2)
                'فحص الجداول الفرعية
                fild1 = Modify_table(data_row4.Item("mcom"))
                fild1 = Modify_table(fild1)
                fild1 = Modify_table(fild1)
                strSQL1 = "select top 1 * from " & fild1 & " order by orderz DESC"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' As elsewhere, only items whose derived table returns no row are added.
                If kk1 < 0 Then
                    DataGridView1.Rows.Add()
                    poi1 = poi1 + 1
                    DataGridView1.Rows(poi1).Cells("Column2").Value = data_row4.Item("mnumber")
                    DataGridView1.Rows(poi1).Cells("Column3").Value = data_row4.Item("mname")
                    DataGridView1.Rows(poi1).Cells("Column4").Value = data_row4.Item("unite1")
                    DataGridView1.Rows(poi1).Cells("Column5").Value = data_row4.Item("unite2")
                    DataGridView1.Rows(poi1).Cells("Column6").Value = data_row4.Item("unite3")
                    DataGridView1.Rows(poi1).Cells("Column1").Value = data_row4.Item("mprime")
                    DataGridView1.Rows(poi1).Cells("Column7").Value = data_row4.Item("mcom")
                End If
                Sppr(i2, kk4)
                ProgressBar1.Value = ppr
                Application.DoEvents()
            Next i2
            CheckBox2.Checked = False
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5395")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
End Class
