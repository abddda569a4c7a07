' Shows stock details for a selected grid row and writes rows to the database. The insert routines
' each replace the shared oCmd with a new command whose connection is built from CSUD.
' update_record9 has no connection of its own and borrows oCmd.Connection, so one of the insert
' routines must have run first. infooo reads the item code and unit from DataGridView1, queries
' treetable1 and lib_ph, and fills ListView1 and PictureBox2. Errors from inserts and updates are
' shown in a message box; errors in infooo are silently swallowed.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4 where " & t5 & " = @t6"
        ' Reuses the connection of the shared oCmd, so oCmd must already hold a connection, such
        ' as one left by an insert routine.
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4160")
        Finally
            ' Runs on success and on failure, so the shared connection is closed again after each
            ' call.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        ' Leaving the toolbar text box runs the same handler as Process3_Exited.
        Process3_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Fills ListView1 and PictureBox2 for grid row t1. tgbn holds the last row shown, and -1 means
    ''' none yet. A repeat call for the same positive row returns at once without querying. Row 0 is
    ''' reloaded on each call, because of the tgbn &gt; 0 test. Example: tgbn = 3 with t1 = 3 exits,
    ''' and t1 = 5 sets tgbn = 5 and reloads.
    ''' </summary>
    Public Sub infooo(ByVal t1 As Integer)
        Try
            If tgbn = -1 Then
                tgbn = t1
            Else
                If tgbn = t1 And tgbn > 0 Then
                    Exit Sub
                Else
                    tgbn = t1
                End If

            End If


            ' Clears the list before the row is read. A failure after this point, caught by the
            ' outer Try, leaves the list empty.
            ListView1.Items.Clear()
            Dim mnumber As String, unite As String
            mnumber = DataGridView1.Rows(t1).Cells("Column1").Value
            unite = DataGridView1.Rows(t1).Cells("Column4").Value
            ' In Visual Basic, comparing a String with Nothing treats Nothing as "", so both tests
            ' agree. A null or empty item code goes to the Else branch, which shows blank rows.
            If Not mnumber = Nothing Or Not mnumber = "" Then
                ' One parameter is matched against three columns, so the main code, trem10 or
                ' trem11 can all find the item.
                strSQL34 = "select * from treetable1 where mnumber = @mnumber or trem10 = @mnumber or trem11 = @mnumber"
                data_adapter34 = New SqlDataAdapter(strSQL34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@mnumber", mnumber)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                ' Only the last matching row is used (Count - 1). With no match kk34 is -1, so
                ' nothing is added: the list stays empty and the picture is unchanged.
                kk34 = data_set34.Tables(0).Rows.Count - 1
                If kk34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(kk34)
                    ' The quantity row is always added for a found item. The price rows below
                    ' depend on which of the item's three units matches the grid's unit.
                    item = ListView1.Items.Add("الكمية")
                    item.SubItems.Add(data_row34.Item("trem34"))
                    ' Each unit has its own set of six price columns, shown in the same tier
                    ' order. unite1 reads pro6 down to pro1, unite2 reads trem17 down to trem12,
                    ' and unite3 reads trem23 down to trem18. If the unit matches none of them,
                    ' only the quantity row is shown.
                    If unite = data_row34.Item("unite1") Then
                        ' Each bas30x flag must equal "1" for its tier to appear. bas306 controls
                        ' the first tier listed and bas301 the last.
                        If bas306 = "1" Then
                            item = ListView1.Items.Add("المستهلك")
                            item.SubItems.Add(data_row34.Item("pro6"))
                        End If
                        If bas305 = "1" Then
                            item = ListView1.Items.Add("مفرق")
                            item.SubItems.Add(data_row34.Item("pro5"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add("تصدير")
                            item.SubItems.Add(data_row34.Item("pro4"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add("موزع")
                            item.SubItems.Add(data_row34.Item("pro3"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add("1/2جملة")
                            item.SubItems.Add(data_row34.Item("pro2"))
                        End If
                        If bas301 = "1" Then
                            item = ListView1.Items.Add("جملة")
                            item.SubItems.Add(data_row34.Item("pro1"))
                        End If
                    ElseIf unite = data_row34.Item("unite2") Then
                        If bas306 = "1" Then
                            item = ListView1.Items.Add("المستهلك")
                            item.SubItems.Add(data_row34.Item("trem17"))
                        End If
                        If bas305 = "1" Then
                            item = ListView1.Items.Add("مفرق")
                            item.SubItems.Add(data_row34.Item("trem16"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add("تصدير")
                            item.SubItems.Add(data_row34.Item("trem15"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add("موزع")
                            item.SubItems.Add(data_row34.Item("trem14"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add("1/2جملة")
                            item.SubItems.Add(data_row34.Item("trem13"))
                        End If

                        If bas301 = "1" Then
                            item = ListView1.Items.Add("جملة")
                            item.SubItems.Add(data_row34.Item("trem12"))
                        End If
                    ElseIf unite = data_row34.Item("unite3") Then
                        If bas306 = "1" Then
                            item = ListView1.Items.Add("المستهلك")
                            item.SubItems.Add(data_row34.Item("trem23"))
                        End If
                        If bas305 = "1" Then
                            item = ListView1.Items.Add("مفرق")
                            item.SubItems.Add(data_row34.Item("trem22"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add("تصدير")
                            item.SubItems.Add(data_row34.Item("trem21"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add("موزع")
                            item.SubItems.Add(data_row34.Item("trem20"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add("1/2جملة")
                            item.SubItems.Add(data_row34.Item("trem19"))
                        End If
                        If bas301 = "1" Then
                            item = ListView1.Items.Add("جملة")
                            item.SubItems.Add(data_row34.Item("trem18"))
                        End If
                    End If
                    ' Looks up the photo by the matched row's own mnumber, not the grid value. So
                    ' an item found through trem10 or trem11 still gets its main record's picture.
                    strSQL35 = "select * from lib_ph where txt = @txt "
                    data_adapter35 = New SqlDataAdapter(strSQL35, CSUD)
                    data_adapter35.SelectCommand.Parameters.AddWithValue("@txt", data_row34.Item("mnumber").ToString())
                    data_set35 = New DataSet
                    data_adapter35.Fill(data_set35)
                    ' c is the row count minus one. A stored photo is used only when exactly one
                    ' row matches (c = 0). No rows or several rows fall back to the default image
                    ' file.
                    c = data_set35.Tables(0).Rows.Count - 1
                    If c = 0 Then
                        Dim img As Byte() = DirectCast(data_set35.Tables(0).Rows(Convert.ToInt32(c))("photo"), Byte())
                        ' The stream is left open because Image.FromStream needs its source stream
                        ' for the whole life of the image.
                        Dim stream As New IO.MemoryStream(img)
                        Dim oldImg As Image = PictureBox2.Image
                        PictureBox2.Image = Image.FromStream(stream)
                        ' The old image is disposed only after the new one is assigned, so the
                        ' PictureBox never holds a disposed image.
                        If oldImg IsNot Nothing Then oldImg.Dispose()
                    Else
                        Try

                            ' The default picture is wph.jpg under the pp1 path. If the file is
                            ' missing or unreadable, the current picture simply stays.
                            Dim xsearch As String = pp1 & "wph.jpg"
                            Dim oldImg As Image = PictureBox2.Image
                            PictureBox2.Image = Image.FromFile(xsearch)
                            If oldImg IsNot Nothing Then oldImg.Dispose()
                        Catch ex As Exception

                        End Try
                    End If
                End If
            Else
                ' With no item code, the same labels are shown with empty values, so the list
                ' keeps its layout.
                item = ListView1.Items.Add("الكمية")
                item.SubItems.Add("")
                If bas306 = "1" Then
                    item = ListView1.Items.Add("المستهلك")
                    item.SubItems.Add("")
                End If
                If bas305 = "1" Then
                    item = ListView1.Items.Add("مفرق")
                    item.SubItems.Add("")
                End If
                If bas304 = "1" Then
                    item = ListView1.Items.Add("تصدير")
                    item.SubItems.Add("")
                End If
                If bas303 = "1" Then
                    item = ListView1.Items.Add("موزع")
                    item.SubItems.Add("")
                End If
                If bas302 = "1" Then
                    item = ListView1.Items.Add("1/2جملة")
                    item.SubItems.Add("")
                End If
                If bas301 = "1" Then
                    item = ListView1.Items.Add("جملة")
                    item.SubItems.Add("")
                End If
                Try

                    ' Same fallback picture as for a found item without exactly one stored photo.
                    Dim xsearch As String = pp1 & "wph.jpg"
                    Dim oldImg As Image = PictureBox2.Image
                    PictureBox2.Image = Image.FromFile(xsearch)
                    If oldImg IsNot Nothing Then oldImg.Dispose()
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Inserts one row of 33 values into table_name. It fills every column by position, so the
    ''' table must have exactly 33 columns in that order.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        ' Replaces the shared oCmd and its connection. Later calls to update_record9 reuse this
        ' new connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        ' Builds one placeholder per value, numbered from 1. Example: three values give "insert
        ' into T values ( @t1,@t2,@t3)". The 33 values here give @t1 through @t33.
        Dim strSQL As String = "insert into " & table_name & " values ( " & String.Join(",", values.Select(Function(v, i) "@t" & (i + 1))) & ")"
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' Parameter names follow the same 1-based numbering as the placeholders. A Nothing
            ' value is stored as an empty string, never as NULL.
            cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4161")
        Finally
            ' Closes the new connection whether or not the insert succeeded. The connection object
            ' stays on oCmd for later use.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert as insert_record1, but with 26 values, so the target table needs
    ''' exactly 26 columns.
    ''' </summary>
    Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26}
        ' With 26 values the placeholders run from @t1 to @t26, matching the parameter loop below.
        Dim strSQL As String = "insert into " & table_name & " values ( " & String.Join(",", values.Select(Function(v, i) "@t" & (i + 1))) & ")"
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4162")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert with 34 values, for a table of exactly 34 columns.
    ''' </summary>
    Sub insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        ' With 34 values the placeholders run from @t1 to @t34.
        Dim strSQL As String = "insert into " & table_name & " values ( " & String.Join(",", values.Select(Function(v, i) "@t" & (i + 1))) & ")"
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4163")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same positional insert with 74 values, for a table of exactly 74 columns. All values are
    ''' passed as strings, so the database converts them to the column types.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        ' With 74 values the placeholders run from @t1 to @t74. A column count that differs from
        ' the table makes the insert fail, and the error appears in the message box below.
        Dim strSQL As String = "insert into " & table_name & " values ( " & String.Join(",", values.Select(Function(v, i) "@t" & (i + 1))) & ")"
        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Each routine shows its own code in the message box title, which tells the caller
            ' which insert failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4164")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
