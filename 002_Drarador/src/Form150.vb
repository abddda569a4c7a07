' Keeps the rows of table drarador029 in step with a list and two text boxes. Loading fills
' ListView1 with a running number plus taa01 and taa02, and selecting a row copies that record
' into the boxes and remembers its serial and taa01. The ne_n flag chooses the save path: "n", set
' by the clear button, inserts a row, and "o", set after a selection, updates the row with the
' remembered serial. Both paths first run chk_name, which blocks the save when another row already
' holds the same taa01. Deleting removes rows matching the remembered taa01, then the form clears
' and reloads.
Imports System.Data.SqlClient

Public Class Form150
    Dim mnuColoring As New MenuColoring
    Private Sub Form150_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

        ' Clearing first puts the form in insert mode, so a save with nothing selected adds a new
        ' row.
        ToolStripButton1_Click(sender, e)
        lod_view()

    End Sub
    ''' <summary>
    ''' The fields numbered 3 are shared by lod_view and chk_name, and each call replaces them, so
    ''' they reflect only the latest query.
    ''' </summary>
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_set3 As New DataSet
    Dim data_row3 As DataRow
    Dim kk3 As Integer
    Dim strSQL3 As String
    Dim data_adapter17 As SqlClient.SqlDataAdapter
    Dim data_set17 As New DataSet
    Dim data_row17 As DataRow
    Dim kk17 As Integer
    Dim strSQL17 As String
    Dim Item As New ListViewItem
    Public Sub lod_view()
        Try
            Me.ListView1.Items.Clear()
            ' ro_1 restarts at zero so the first column numbers rows 1, 2, 3 in the order the
            ' query returns them, not by serial.
            ro_1 = 0
            strSQL3 = "select * from drarador029 "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' With an empty table kk3 is -1 and the loop body never runs.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            For j = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(j)
                ro_1 = ro_1 + 1
                Item = Me.ListView1.Items.Add(ro_1)

                ' SubItems(1) holds taa01, which the selection handler reads back to look the
                ' record up again.
                Item.SubItems.Add(data_row3.Item("taa01"))
                Item.SubItems.Add(data_row3.Item("taa02"))

            Next
        Catch ex As Exception
            ' Any failure stops the load with a message, and rows added before it stay in the
            ' list.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3081")
        End Try
    End Sub
    ''' <summary>
    ''' useid is 2 after chk_name finds a duplicate and 0 otherwise, SER1 is the serial an update
    ''' targets, and sav_err reports a failed insert.
    ''' </summary>
    Dim useid As Integer
    Dim SER1 As Integer
    Dim ro_1 As Integer
    Dim ne_n As String
    Dim sav_err As Boolean
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim cod1 As String
            ' With several rows selected, each is queried in turn, and the boxes, SER1 and ert end
            ' up holding the last one's values.
            For Each sel_item As ListViewItem In Me.ListView1.SelectedItems
                cod1 = sel_item.SubItems(1).Text.Trim

                strSQL17 = "select * from drarador029 where taa01 = @taa01 "
                data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@taa01", cod1)
                data_set17 = New DataSet
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1
                If kk17 >= 0 Then
                    ' If several rows share that taa01, the last returned row is taken, so its
                    ' serial is the one a later update targets.
                    data_row17 = data_set17.Tables(0).Rows(kk17)
                    SER1 = data_row17("serial")
                    ' ert keeps the taa01 that the delete button uses as its key.
                    ert = data_row17("taa01")
                    TextBox1.Text = data_row17("taa01")
                    TextBox2.Text = data_row17("taa02")

                End If
            Next
            ' Edit mode is set after the loop only when a record is selected.
            If Me.ListView1.SelectedItems.Count > 0 Then ne_n = "o"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3081")
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        ne_n = "n"
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If ne_n = "n" Then
                ' Excluding serial 0 means any existing row with this taa01 counts as a duplicate,
                ' so typing a name already listed blocks the insert.
                chk_name(TextBox1.Text.Trim, 0)
                If useid = 2 Then Exit Sub
                ' Only taa01 and taa02 come from the form; taa03 is written as "0" and the other
                ' twelve columns as empty strings.
                insert_record15("drarador029", TextBox1.Text.Trim, TextBox2.Text.Trim, "0", "", "", "", "", "", "", "", "", "", "", "", "")
                If sav_err Then Exit Sub
                ' The form is cleared only after a successful insert, so on failure the typed
                ' values remain for correction.
                ToolStripButton1_Click(sender, e)
            ElseIf ne_n = "o" Then
                ' Excluding the record's own serial lets it keep its current name while still
                ' rejecting a name held by another row.
                chk_name(TextBox1.Text.Trim, SER1)
                If useid = 2 Then Exit Sub
                update_record("drarador029", SER1, TextBox1.Text.Trim, TextBox2.Text.Trim, "0", "", "", "", "", "", "", "", "", "", "", "", "")

            End If
            ' An update leaves the text boxes and edit mode as they were, so further saves keep
            ' updating the same serial.
            lod_view()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3122")
        End Try
    End Sub
    Sub chk_name(ByVal aname As String, t1 As String)
        Try
            ' useid is reset on each call so an earlier duplicate does not block a later save; if
            ' the query fails it stays 0 and the save goes ahead.
            useid = 0
            strSQL3 = "select * from drarador029 where taa01 = @taa01 and serial <> @serial"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", If(aname, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@serial", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                MsgBox("الرجاء التحقق من اسم المصنع لأنه مستخدم  ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                useid = 2
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3124")
        End Try
    End Sub
    Sub update_record(ByVal table_name As String, SER1 As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Only the table name is joined into the SQL text; all 15 column values and the serial are
        ' bound as parameters.
        Dim strSQL As String = "update " & table_name & " set  " &
                                      "taa01 = @t1," &
                                    "taa02 = @t2, " &
                                    "taa03 = @t3, " &
                                    "taa04 = @t4, " &
                                    "taa05 = @t5, " &
                                    "taa06 = @t6, " &
                                    "taa07 = @t7, " &
                                    "taa08 = @t8, " &
                                    "taa09 = @t9, " &
                                    "taa10 = @t10, " &
                                    "taa11 = @t11, " &
                                    "taa12 = @t12, " &
                                    "taa13 = @t13, " &
                                    "taa14 = @t14, " &
                                    "taa15 = @t15 " &
                               "where serial = @serial"
        Dim xCmd As New SqlCommand(strSQL, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15}
        For i = 0 To vals.Length - 1
            ' Names come from the loop index, so vals(0) binds @t1 and vals(14) binds @t15, and
            ' Nothing becomes an empty string.
            xCmd.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
        Next
        xCmd.Parameters.AddWithValue("@serial", CStr(SER1))
        Try
            oCmd.Connection.Open()
            xCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3123")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' With no column list, the 15 values fill the table's columns in their defined order.
        Dim strSQL As String = "insert into " & table_name & " values ( " &
                               "@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15)"
        ' sav_err is cleared before the attempt so the caller sees only this insert's outcome.
        sav_err = False
        Dim xCmd As New SqlCommand(strSQL, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15}
        For i = 0 To vals.Length - 1
            xCmd.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            xCmd.ExecuteNonQuery()
        Catch ex As Exception
            sav_err = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3123")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    Dim ert As String
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' close_lan picks the language of the prompt; for any other value no prompt appears and
        ' the delete proceeds at once.
        If close_lan = "1" Then
            If MessageBox.Show("هل تريد حذف المصنع الشركة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If
        ElseIf close_lan = "2" Then
            If MessageBox.Show("Do you want to delete company branch", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If
        ElseIf close_lan = "3" Then
            If MessageBox.Show("هل تريد حذف المصنع", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If
        End If
        ' Every row whose taa01 equals ert is removed, not only the selected serial.
        delet_record90("drarador029", "taa01", ert)
        ToolStripButton1_Click(sender, e)
        lod_view()
    End Sub
    Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The table and column names are joined into the statement; only the compared value is a
        ' parameter.
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim xCmd As New SqlCommand(strSQL, oCmd.Connection)
        xCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            xCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1068")
        Finally
            ' Closing in Finally releases the connection whether or not the delete succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
