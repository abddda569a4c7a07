' Maintains the libraa24 table from a Windows form: rows are listed in ListView2, and selecting a
' row loads it into the edit fields. From there the fields are saved as a new row or as an update
' of the loaded row, or that row is deleted. Label6 carries the mode that every save and delete
' reads: "N" means the fields describe a new record, and any other text is the taa01 key of the
' record loaded by ListView2_DoubleClick. TextBox11 and TextBox3 each get a lookup against
' treetable, with ListBox2 and ListBox1 as their pick lists, filled on typing, on leaving the box,
' or on clicking Label41 or Label3. All reads share the class-level adapter, data set and row
' fields, and writes go through three helper methods that each open a new connection per call.
Imports System.Data.SqlClient

Public Class Form239
    ''' <summary>
    ''' Color table handed to the ToolStrip renderer in Form239_Load; that renderer constructor
    ''' takes a ProfessionalColorTable, so MenuColoring supplies the toolbar colors.
    ''' </summary>
    Dim mnuColoring As New MenuColoring

    ''' <summary>
    ''' The numbered adapter, data set, row and SQL fields are shared by all handlers, and each
    ''' query builds a new adapter and data set into them. A row read from them is good only until
    ''' the next query in any handler.
    ''' </summary>
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter

    Dim data_set5 As New DataSet()
    Dim data_set4 As New DataSet()
    Dim data_set3 As New DataSet()
    Dim data_set2 As New DataSet()
    Dim data_set1 As New DataSet()

    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String

    ''' <summary>
    ''' Each kkN holds the row count of the last filled table minus one, and the code branches on
    ''' it: -1 means no rows, 0 exactly one row, and anything higher several rows. The same value is
    ''' used as the index of the last row.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Holds the item just added by lode_ListView2 so its subitems can be appended; after a load it
    ''' refers to the last row listed.
    ''' </summary>
    Public Item As New ListViewItem
    ''' <summary>
    ''' Applies the toolbar colors first, then runs the same reset as ToolStripButton1, which loads
    ''' the list and puts the form in new-record mode.
    ''' </summary>
    Private Sub Form239_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5168")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to new-record mode: it reloads the list, sets Label6 so the next save
    ''' inserts, clears the four text fields, hides both pick lists and focuses the name box. It
    ''' also runs after a successful insert and from Form239_Load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            lode_ListView2()
            Label6.Text = "N"
            TextBox35.Text = ""
            TextBox11.Text = ""
            ' Clearing TextBox11 and TextBox3 raises TextChanged only when they held text, so the
            ' lists are hidden here explicitly for the case where the boxes were already empty.
            ListBox2.Visible = False
            TextBox1.Text = ""
            TextBox3.Text = ""
            ListBox1.Visible = False
            TextBox35.Select()
            TextBox35.Focus()
            ' Puts the combo back on its first entry; with an empty item list this throws, and the
            ' Catch below shows the message after the earlier steps have already run.
            ComboBox12.Text = ComboBox12.Items.Item(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5169")
        End Try
    End Sub

    Private Sub TextBox35_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox35.TextChanged
        ' Clears the red mark that a rejected save puts on Label107 as soon as the name is edited.
        Label107.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Saves the fields: with Label6 "N" a new row is inserted under the next key, otherwise the
    ''' row whose taa01 is in Label6 is updated. Both paths first reject a name (taa02, compared on
    ''' trimmed text) already held by another row; they mark Label107 red, refocus the name box and
    ''' return with nothing written.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If Label6.Text = "N" Then

                ' Insert path: any row with this name blocks the save, since the new record has no
                ' row yet that could own it.
                strSQL3 = "select * from libraa24 where taa02 = @taa02 order by taa01"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", Me.TextBox35.Text.Trim)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    MsgBox("التحقق من الاسم لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Label107.BackColor = Color.Red
                    TextBox35.Select()
                    TextBox35.Focus()
                    Exit Sub
                End If

                ' Next key: reads every row ordered by taa01, takes the last one and adds 1 to its
                ' taa01 read through Val. For example, a last taa01 of 7 gives iidd 8, and an
                ' empty table gives 1.
                strSQL3 = "select * from libraa24 order by taa01"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    iidd = Val(data_row3.Item("taa01")) + 1
                Else
                    iidd = 1
                End If

                ' Values go by position: iidd, name, TextBox11, TextBox1, TextBox3, the current
                ' user, the combo text, then 13 empty strings, which makes 20 for the 20
                ' parameters of insert_record001. If the insert throws, its message is shown there
                ' and again by the Catch below, and the success message and reset are skipped.
                insert_record001("libraa24", iidd, TextBox35.Text.Trim, TextBox11.Text.Trim,
                                 TextBox1.Text.Trim, TextBox3.Text.Trim, user_name,
                                ComboBox12.Text, "", "", "", "", "", "", "", "", "", "", "", "", "")

                MsgBox("لقد تم حفظ التطبيق بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' The reset sets Label6 back to "N", so saving again after an insert adds another
                ' row rather than editing this one.
                ToolStripButton1_Click(sender, e)
            Else
                ' Update path: a row with this name is accepted only if it is the record being
                ' edited. The last matching row's taa01 is compared as text with Label6; for
                ' example, editing record 5 and keeping its name finds taa01 5 and passes, while a
                ' name held by record 9 stops the save.
                strSQL3 = "select * from libraa24 where taa02 = @taa02 order by taa01"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", Me.TextBox35.Text.Trim)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Dim taa01a As String = data_row3.Item("taa01")
                    If Label6.Text <> taa01a Then
                        MsgBox("التحقق من الاسم لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Label107.BackColor = Color.Red
                        TextBox35.Select()
                        TextBox35.Focus()
                        Exit Sub
                    End If
                End If

                ' Key column taa01 with Label6 as its value, then column and value pairs for taa02
                ' to taa20. These are the edited fields, the current user in taa06, the combo text
                ' in taa07 and empty strings for taa08 to taa20, which overwrites whatever those
                ' columns held.
                update_record20c("libraa24", "taa01", Label6.Text, "taa02", Me.TextBox35.Text.Trim, "taa03", Me.TextBox11.Text.Trim,
                                 "taa04", Me.TextBox1.Text.Trim, "taa05", Me.TextBox3.Text.Trim,
                                 "taa06", Module1.user_name,
                                 "taa07", ComboBox12.Text, "taa08", "", "taa09", "", "taa10", "", "taa11", "",
                                 "taa12", "", "taa13", "", "taa14", "", "taa15", "", "taa16", "", "taa17", "", "taa18", "", "taa19", "", "taa20", "")

                MsgBox("لقد تم تعديل التطبيق بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Only the list is reloaded; Label6 and the fields stay, so a later save updates
                ' the same record again.
                lode_ListView2()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5170")
        End Try
    End Sub

    ''' <summary>
    ''' Runs one UPDATE on table_name where column t1 equals t2, setting the 19 columns named in t3,
    ''' t5 up to t39 to the value that follows each name. Table and column names are joined into the
    ''' SQL text as given, while every value goes in as a parameter.
    ''' </summary>
    Public Sub update_record20c(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                                ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                                ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String,
                                ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String,
                                ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                                ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String,
                                ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String,
                                ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String)

        ' A new command and connection are stored in oCmd on each call; only its Connection is
        ' used, and the SQL runs through SqlCommaa on that connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlc As String = "update " & table_name & " set " & t3 & " = @t4," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40 where " & t1 & " = @t2"
        Dim SqlCommaa As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlc, oCmd.Connection)
        ' The values array lists t2, t4 up to t40, and entry k is bound as "@t" & (k + 1) * 2: k =
        ' 0 gives @t2, k = 1 gives @t4, and k = 19 gives @t40, matching the placeholders built in
        ' sqlc.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40}
        For k As Integer = 0 To values.Length - 1
            ' Nothing values are sent as empty strings, so this method never sets a column to
            ' NULL.
            SqlCommaa.Parameters.AddWithValue("@t" & (k + 1) * 2, If(values(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            SqlCommaa.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown here and rethrown, so the caller can tell that the update did not
            ' run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5173")
            Throw
        Finally
            ' The connection is closed whether the update succeeded or threw.
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                            ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                            ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String,
                            ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The command starts with empty text and gets its SQL only after the connection is open.
        Dim sqlInsertCmmStr As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            sqlInsertCmmStr.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            For k As Integer = 0 To values.Length - 1
                ' Nothing values become empty strings, as in update_record20c.
                sqlInsertCmmStr.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
            Next
            sqlInsertCmmStr.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown here and rethrown, so the caller stops when the insert fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5172")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the full pick list for TextBox11: every treetable row whose cchek is not 2, ordered by
    ''' aname and listed by its acom value. Focus then goes to ListBox2, whose Enter handler
    ''' highlights the first entry, or takes it straight into TextBox11 when it is the only one.
    ''' </summary>
    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Try
            ListBox2.Items.Clear()
            Me.ListBox2.Visible = True
            Me.ListBox2.BringToFront()
            strSQL1 = "select * from treetable where cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                Me.ListBox2.Items.Add(data_row1.Item("acom"))
            Next
            Me.ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5177")
        End Try
    End Sub

    ''' <summary>
    ''' Same full list as Label41_Click, for TextBox3, shown in ListBox1.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Try
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            ListBox1.BringToFront()
            strSQL1 = "select * from treetable where cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                Me.ListBox1.Items.Add(data_row1.Item("acom"))
            Next
            ListBox1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5178")
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Deletes the loaded record after OK is pressed in the confirmation box. Label6 holds a key
    ''' only for a record loaded from the list, and the fields keep their text after the delete.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            If MessageBox.Show("هل تريد حذف التطبيق؟ ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                If Label6.Text <> "N" Then
                    ' If the delete throws, delet_record1 shows the error and rethrows; the lines
                    ' below are then skipped and Label6 keeps the key.
                    delet_record1("libraa24", "taa01", Label6.Text)
                    ' Back to new-record mode, so a later save inserts instead of updating the
                    ' removed row.
                    Label6.Text = "N"
                End If

                MsgBox("لقد تم حذف التطبيق بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                lode_ListView2()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5171")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Names are joined into the SQL,
    ''' the value is a parameter, and Nothing is sent as an empty string; the connection is closed
    ''' either way.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str30 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim SqlCommand30 As SqlClient.SqlCommand = New SqlClient.SqlCommand(str30, oCmd.Connection)
        SqlCommand30.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            SqlCommand30.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown here and rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5174")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds ListView2 from all libraa24 rows ordered by taa01. Each item's text is its
    ''' position, subitem 1 is the name taa02 and subitem 2 is the key taa01. ListView2_DoubleClick
    ''' reads the key from subitem 2, so the order of these Add calls has to stay.
    ''' </summary>
    Public Sub lode_ListView2()
        Try
            Me.ListView2.Items.Clear()

            strSQL3 = "select * from libraa24 order by taa01"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ' i + 1 numbers the rows from 1 on every reload; this number is not the key.
                    Item = Me.ListView2.Items.Add(i + 1)
                    Item.SubItems.Add(data_row3.Item("taa02"))
                    Item.SubItems.Add(data_row3.Item("taa01"))
                Next

                ' Stripes the rows: vcount flips between 1 and 2, so items 0, 2 and 4 get
                ' LemonChiffon and items 1, 3 and 5 get White.
                Dim vcount As Integer = 1
                Try
                    Dim j As Integer
                    For j = 0 To ListView2.Items.Count - 1
                        If vcount = 1 Then
                            ListView2.Items(j).BackColor = Color.LemonChiffon
                            vcount += 1
                        ElseIf vcount = 2 Then
                            ListView2.Items(j).BackColor = Color.White
                            vcount = 1
                        End If
                    Next
                    vcount = 1
                Catch ex As Exception
                End Try

                Dim i7 As Decimal
                i7 = 0
                Dim k7 As Integer
                For k7 = 0 To ListView2.Items.Count - 1
                    i7 += Val(ListView2.Items(k7).SubItems.Item(1).Text)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5175")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected record into the edit fields and switches to edit mode by writing its key
    ''' into Label6. It also runs for a single click, a selection change and the Enter key, so each
    ''' of these reloads the fields from the database.
    ''' </summary>
    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Try
            Dim V7 As String
            For Each ItemS As ListViewItem In Me.ListView2.SelectedItems
                Dim N1 As String = ItemS.SubItems(1).Text.Trim
                ' With several rows selected, the last one wins. With none, V7 stays Nothing, and
                ' the fields and Label6 are left as they are.
                V7 = ItemS.SubItems(2).Text.Trim
            Next
            If V7 Is Nothing Then Exit Sub

            ' Label6 takes the key before the query runs, so if no row is found the form is in
            ' edit mode for that key with the fields unchanged.
            Label6.Text = V7
            ' Looks the row up by its key; if several rows share it, the last one fills the
            ' fields.
            strSQL3 = "select * from libraa24 where taa01 = @taa01 order by taa01"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", V7 & "")
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' taa06 is not shown in the form; the next save writes the current user there.
                TextBox35.Text = data_row3.Item("taa02")
                TextBox11.Text = data_row3.Item("taa03")
                TextBox1.Text = data_row3.Item("taa04")
                TextBox3.Text = data_row3.Item("taa05")
                ComboBox12.Text = data_row3.Item("taa07")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    Private Sub ListView2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Enter

    End Sub

    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        ' Enter in the list loads the selected record, as a double click does.
        If e.KeyChar = Chr(13) Then
            Call ListView2_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        ' Loads the record as soon as the selection moves, including by arrow keys, without
        ' waiting for a double click.
        Call ListView2_DoubleClick(sender, e)
    End Sub

    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click
        ' Clicking a row that is already selected raises no selection change, so this handler
        ' reloads that row from the database and replaces any unsaved edits in the fields.
        Call ListView2_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Live lookup for TextBox11 against treetable rows whose cchek is not 2. Nothing is queried
    ''' until the trimmed text has at least two characters; a single character just clears
    ''' ListBox2's items. The first query looks for an exact match on acom or trea13; AND binds
    ''' tighter than OR in SQL, so each comparison carries its own cchek test.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        Try
            Dim data4 As String = TextBox11.Text.Trim
            ListBox2.Items.Clear()

            If data4 = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            If data4.Length > 1 Then

                strSQL1 = "select * from treetable where acom = @data4 AND cchek <> 2 or trea13 = @data4 AND cchek <> 2 order by aname asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' Exactly one exact match means the text already names one entry, so the list is
                ' hidden and no search runs. Zero or several matches fall through to the substring
                ' search.
                If kk1 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If

                ' Substring search on trea9: the parameter is wrapped in % on the server, so
                ' typing "ab" lists every entry whose trea9 contains "ab". A % or _ typed by the
                ' user acts as a LIKE wildcard.
                strSQL1 = "select * from treetable where trea9 like '%' + @data4 + '%' AND cchek <> 2 order by aname asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 < 0 Then
                    ListBox2.Visible = False
                    TextBox11.Focus()
                    TextBox11.SelectionStart = TextBox11.Text.Length
                    TextBox11.SelectionLength = 0
                    Exit Sub
                ElseIf kk1 >= 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row1.Item("acom"))
                    Next

                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ' Focus stays in the text box with the caret put back at the end, so typing
                    ' continues while the list shows beside it.
                    TextBox11.Focus()
                    TextBox11.SelectionStart = TextBox11.Text.Length
                    TextBox11.SelectionLength = 0

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5176")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving TextBox11, the text is settled against treetable. With no substring match it is
    ''' cleared, with exactly one it is replaced by that entry's acom, and with several the list is
    ''' shown and focused for a choice. The exact-match check runs first, as in
    ''' TextBox11_TextChanged, but without the two-character minimum.
    ''' </summary>
    Private Sub TextBox11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.Leave
        Try
            Dim data4 As String
            ListBox2.Items.Clear()

            data4 = TextBox11.Text.Trim
            If data4 = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where acom = @data4 AND cchek <> 2 or trea13 = @data4 AND cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where trea9 like '%' + @data4 + '%' AND cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                TextBox11.Focus()
                TextBox11.SelectAll()
                ListBox2.Visible = False
                ' The entered text is discarded, leaving TextBox11 empty.
                TextBox11.Text = ""
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Replacing the text raises TextChanged, which queries again with the new value.
                ' For example, "ab" matching only an entry with acom "Cab" leaves "Cab" in the
                ' box.
                TextBox11.Text = data_row1.Item("acom")
                ListBox2.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1.Item("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ' Focus moves to the list, whose Enter handler highlights the first entry.
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1051")
        End Try
    End Sub

    ''' <summary>
    ''' Enter hands focus to ListBox2, where ListBox2_Enter highlights the first entry or takes a
    ''' lone entry directly. Escape, character 27, empties the box and hides the list.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            TextBox11.Text = ""
            ListBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Takes the highlighted entry into TextBox11. The list is hidden after the text is set,
    ''' because setting the text reruns TextChanged, which may show the list again.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try
            TextBox11.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4102")
        End Try
    End Sub
    ''' <summary>
    ''' When the list gains focus, the first entry is highlighted so that Enter picks it at once. If
    ''' it is the only entry, it is taken into TextBox11 right away and the list is hidden.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox11.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter takes the highlighted entry as a double click would; Escape closes the list and
    ''' returns to TextBox11 with its text selected for retyping.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            Call ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox11.Focus()
            TextBox11.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same two-step lookup as TextBox11_TextChanged, applied to TextBox3 with ListBox1 as its
    ''' list: there is no query below two characters, the list is hidden on a single exact match,
    ''' and otherwise the trea9 substring matches are listed.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            Dim data4 As String = TextBox3.Text.Trim
            ListBox1.Items.Clear()

            If data4 = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If

            If data4.Length > 1 Then

                strSQL1 = "select * from treetable where acom = @data4 AND cchek <> 2 or trea13 = @data4 AND cchek <> 2 order by aname asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    ListBox1.Visible = False
                    Exit Sub
                End If

                strSQL1 = "select * from treetable where trea9 like '%' + @data4 + '%' AND cchek <> 2 order by aname asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 < 0 Then
                    ListBox1.Visible = False
                    TextBox3.Focus()
                    TextBox3.SelectionStart = TextBox3.Text.Length
                    TextBox3.SelectionLength = 0
                    Exit Sub
                ElseIf kk1 >= 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row1.Item("acom"))
                    Next

                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    TextBox3.Focus()
                    TextBox3.SelectionStart = TextBox3.Text.Length
                    TextBox3.SelectionLength = 0

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5176")
        End Try
    End Sub

    ''' <summary>
    ''' Same settling as TextBox11_Leave, for TextBox3 and ListBox1: the text is cleared on no
    ''' match, replaced by a single match, or the list is focused when there are several.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            ListBox1.Items.Clear()

            Dim data4 As String = TextBox3.Text.Trim
            If data4 = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where acom = @data4 AND cchek <> 2 or trea13 = @data4 AND cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where trea9 like '%' + @data4 + '%' AND cchek <> 2 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@data4", data4)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                TextBox3.Focus()
                TextBox3.SelectAll()
                ListBox1.Visible = False
                TextBox3.Text = ""
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                TextBox3.Text = data_row1.Item("acom")
                ListBox1.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row1.Item("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1051")
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to ListBox1 for a choice; Escape empties TextBox3 and hides the list.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1.Select()
            ListBox1.Focus()
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            TextBox3.Text = ""
            ListBox1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The list is hidden after the text is set, since setting TextBox3 reruns its lookup, which
    ''' may show the list again.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Try
            TextBox3.Text = ListBox1.SelectedItem
            ListBox1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4102")
        End Try
    End Sub
    ''' <summary>
    ''' Highlights the first entry on focus, and takes a lone entry straight into TextBox3.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox3.Text = ListBox1.SelectedItem
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter takes the highlighted entry; Escape returns to TextBox3 with its text selected.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            Call ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub

End Class
