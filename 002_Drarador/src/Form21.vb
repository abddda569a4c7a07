''' <summary>
''' Maintains the rows of table libraa11 through a list, a text box and toolbar buttons, showing
''' each row's taa01 number and taa02 text. Loading fills ListView1 from the database, and picking
''' an item copies its taa02 into the text box and into utxt and switches ne_n to edit mode. Saving
''' either inserts a row numbered one past the last taa01 or updates the row found by utxt. Deleting
''' removes rows whose taa02 equals utxt, and each of these actions then reloads the list. The mode
''' flag ne_n and the key text utxt are the state these handlers share, and the clear button resets
''' the mode to new.
''' </summary>
Public Class Form21
    Private mnuColoring As New MenuColoring
    Dim data_adapter17 As SqlClient.SqlDataAdapter
    Dim data_set17 As New DataSet
    Dim data_row17 As DataRow
    Dim strSQL17 As String
    Dim kk17 As Integer
    Dim Item As New ListViewItem
    ''' <summary>
    ''' Alternating colour switch for list rows: 1 means the next row gets Lavender and 2 means
    ''' Ivory.
    ''' </summary>
    Dim i_col As Integer = 1
    Dim selview As String
    ''' <summary>
    ''' Save mode: "n" inserts a new row and "o" updates the row matched by utxt; any other value
    ''' makes a save only reload the list.
    ''' </summary>
    Dim ne_n As String
    Dim ser17 As Integer
    ''' <summary>
    ''' The taa02 text of the row last picked in the list, used as the lookup key for both update
    ''' and delete.
    ''' </summary>
    Dim utxt As String
    ''' <summary>
    ''' mtg counts down the text length, and mtg1 counts the 70-character chunks in
    ''' TextBox1_TextChanged.
    ''' </summary>
    Dim mtg As Integer
    Dim mtg1 As Integer
    ''' <summary>
    ''' The taa01 number to write: one past the last row's taa01 on insert, or the picked row's own
    ''' taa01 on update.
    ''' </summary>
    Dim snum As Integer
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' The text is cleared before the labels are reset because clearing it can fire
        ' TextChanged, which writes a chunk count of 1 into Label8; the assignments below then
        ' overwrite that with 0.
        TextBox1.Text = ""
        Label5.Text = 0
        Label8.Text = 0
        ne_n = "n"
    End Sub
    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
        ' Running the clear handler here puts the form in new mode before the list is loaded.
        ToolStripButton1_Click(sender, e)
        lod_view()
    End Sub
    Sub lod_view()
        Try
            ListView1.Items.Clear()
            strSQL17 = "select * from libraa11 order by taa01 "
            data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
            data_set17 = New DataSet
            data_adapter17.Fill(data_set17)
            ' Index of the last row, or -1 for an empty table, so the loop body never runs then.
            kk17 = data_set17.Tables(0).Rows.Count - 1
            For n As Integer = CInt("0") To kk17
                data_row17 = data_set17.Tables(0).Rows(n)
                ' The item text is taa01 and its first subitem is taa02; the selection handler
                ' reads that subitem back as its lookup key.
                Item = ListView1.Items.Add(data_row17("taa01"))
                Item.SubItems.Add(data_row17("taa02"))
            Next
            Try
                For col As Integer = 0 To ListView1.Items.Count - 1
                    If i_col = 1 Then
                        ListView1.Items(col).BackColor = Color.Lavender
                        i_col = 2
                    ElseIf i_col = 2 Then
                        ListView1.Items(col).BackColor = Color.Ivory
                        i_col = 1
                    End If
                Next col
                ' Reset so that the next reload starts again with Lavender, whatever the row count
                ' was.
                i_col = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4085")
        End Try
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Dim ltxt As String
        Try
            For Each it As ListViewItem In ListView1.SelectedItems
                ltxt = it.SubItems(1).Text.Trim
                strSQL17 = "select * from libraa11 where taa02 = @taa02 "
                data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@taa02", ltxt)
                data_set17 = New DataSet
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1
                If kk17 >= 0 Then
                    ' When several rows share the same taa02, the last one returned is used.
                    data_row17 = data_set17.Tables(0).Rows(kk17)
                    ' Setting the text fires TextChanged, so the length and chunk labels follow
                    ' the picked row.
                    TextBox1.Text = data_row17("taa02")
                    utxt = data_row17("taa02")
                End If
            Next
            ' Edit mode, set only when a row is picked, makes the next save update the row found by
            ' the text in utxt instead of inserting a new one.
            If ListView1.SelectedItems.Count > 0 Then ne_n = "o"
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4086")
        End Try
    End Sub


    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If ne_n = "n" Then
                strSQL17 = "select * from libraa11 order by taa01 "
                data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
                data_set17 = New DataSet
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1
                If kk17 >= 0 Then
                    ' The rows are ordered by taa01, so the last one holds the number to continue
                    ' from; for example, a last taa01 of 7 gives snum 8, and an empty table starts
                    ' at 1.
                    data_row17 = data_set17.Tables(0).Rows(kk17)
                    snum = CInt(data_row17("taa01")) + 1
                Else
                    snum = 1
                End If
                ' snum goes in as taa01 and the trimmed text as taa02, and the other eight columns
                ' get empty strings.
                insert_record15("libraa11", snum, TextBox1.Text.Trim, "", "", "", "", "", "", "", "")
                ' Clearing afterwards sets the mode back to new.
                ToolStripButton1_Click(sender, e)
            ElseIf ne_n = "o" Then
                strSQL17 = "select * from libraa11 where taa02 = @taa02 "
                data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@taa02", If(utxt, ""))
                data_set17 = New DataSet
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1
                If kk17 >= 0 Then
                    data_row17 = data_set17.Tables(0).Rows(kk17)
                    ' If no row matches utxt, ser17 and snum keep the values they held from
                    ' earlier, and the update runs with those.
                    ser17 = data_row17("serial")
                    snum = data_row17("taa01")
                End If
                ' The row keeps its serial and taa01 number; taa02 takes the trimmed text and the
                ' remaining columns are set to empty.
                update_record15("libraa11", ser17, snum, TextBox1.Text.Trim, "", "", "", "", "", "", "", "")
            End If
            lod_view()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4087")
        End Try
    End Sub
    Public Sub update_record15(ByVal table_name As String, SER1 As Integer, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str_Sql As String
        str_Sql = "update " + table_name + " set  taa01 = @t1,taa02 = @t2, taa03 = @t3, taa04 = @t4, taa05 = @t5, taa06 = @t6, taa07 = @t7, taa08 = @t8, taa09 = @t9, taa10 = @t10 where serial = @serial"
        Dim ocm = New SqlClient.SqlCommand(str_Sql, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For i As Integer = 0 To 9
            ocm.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
        Next
        ocm.Parameters.AddWithValue("@serial", SER1)
        Try
            oCmd.Connection.Open()
            ocm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4089")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row by position, so the ten values must line up with the table's column order;
    ''' errors are shown and swallowed as in update_record15.
    ''' </summary>
    Public Sub insert_record15(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str_Sql As String
        str_Sql = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
        Dim ocm = New SqlClient.SqlCommand(str_Sql, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For i As Integer = 0 To 9
            ocm.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            ocm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4088")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Deletes every row whose taa02 equals utxt, so all rows sharing that text go at once; the
        ' form is then cleared and the list reloaded.
        delet_record90("libraa11", "taa02", utxt)
        ToolStripButton1_Click(sender, e)
        lod_view()
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Public Sub delet_record90(ByVal table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str_Sql As String
        str_Sql = "delete from " + table_name + " where " + t1 + " = @value "

        Dim ocm = New SqlClient.SqlCommand(str_Sql, oCmd.Connection)
        ocm.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            oCmd.Connection.Open()
            ocm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4090")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Label5.Text = TextBox1.Text.Length
        mtg = Val(Label5.Text)
        mtg1 = 0
        ' Counts how many 70-character chunks the text fills, with a minimum of one: a length of 0
        ' to 70 gives 1, 71 gives 2 (1 left after 70), 140 gives 2, and 150 gives 3 (80, then 10
        ' left).
        For n As Integer = 0 To 10000000
            ' Only the first pass can stop on short text; every later pass subtracts another 70.
            If mtg <= 70 And n = 0 Then
                mtg1 = mtg1 + 1
                Exit For
            Else
                mtg = mtg - 70
                mtg1 = mtg1 + 1
                If mtg = 0 Then
                    Exit For
                Else
                    If mtg < 70 Then
                        mtg1 = mtg1 + 1
                        Exit For
                    End If
                End If
            End If
        Next n
        ' Label8 shows the chunk count next to the length in Label5.
        Label8.Text = mtg1
    End Sub
End Class
