' Saves up to nine photo slots for the record whose key is shown in Label8, storing each picture
' as a binary row in table pq1 keyed by that text and a slot number. The label click handlers let
' the user pick image files, keep each chosen path in a per-slot field and preview it, and nothing
' reaches the database until pr_photo reads those fields: "n" clears a slot, "B" leaves it alone
' and any other value is read as a file path to upload. Removal goes through delet_record1, which
' runs on the connection held by the shared oCmd command, so oCmd must hold a connection before
' any delete; insert_record50 is one place here that sets it, by replacing oCmd with a fresh
' command on the CSUD connection string. insert_record50 also writes one full row of 210 text
' values into a named table by position.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label8.Text is the record key: every select, delete and insert in pr_photo filters on or
    ''' fills the txt column with it, so it must hold the right key before pr_photo runs.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Scratch state shared by every "n" branch of pr_photo; each branch rebuilds the query text,
    ''' adapter and row, so values left by one slot are overwritten by the next.
    ''' </summary>
    Dim data_adapter5 As System.Data.SqlClient.SqlDataAdapter
    Dim data_row5 As System.Data.DataRow
    ''' <summary>
    ''' Index of the last row the slot query returned, so it is -1 when nothing matches; two
    ''' matching rows give 1.
    ''' </summary>
    Dim kk5 As Integer
    Dim strSQL5 As String
    ''' <summary>
    ''' picok2 to picok8 hold the pending action for slots 9, 8, 7, 2, 3, 4 and 5 in that order;
    ''' pr_photo reads "n" as clear, "B" as keep and anything else as the path of an image file, and
    ''' the label click handlers below set picok2 through picok6 to a chosen path.
    ''' </summary>
    Dim picok2 As String
    Dim picok3 As String
    Dim picok4 As String
    Dim picok5 As String
    Dim picok6 As String
    Dim picok7 As String
    Dim picok8 As String
    ''' <summary>
    ''' Walks nine slots in a fixed order (1, 10, 9, 8, 7, 2, 3, 4, 5), each driven by its own picok
    ''' field, and applies that slot's pending change to pq1. Every slot runs the same block with
    ''' only the field and slot number changed, so a change to one block has to be made in all nine
    ''' to keep them alike. There is no transaction: rows written for earlier slots stay written if
    ''' a later slot fails.
    ''' </summary>
    Sub pr_photo()
        Try
            Dim txtx As Integer
            ' One connection serves every insert branch; each branch opens it just before its
            ' insert and closes it in a Finally, so it is closed again before the next slot
            ' starts.
            Dim cn As New SqlConnection(CSUD)

            ' Slot 1 is driven by picok: "n" removes any stored photo, "B" skips the slot, and any
            ' other value is opened as a file.
            If picok = "n" Then
                txtx = 1
                ' The slot number is written into the SQL text inside quotes, giving '1' here,
                ' while the key goes in as the @txt parameter.
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                ' The adapter works from the CSUD string on its own connection during Fill,
                ' separate from cn.
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                ' Row count minus one: no rows gives -1 and skips the delete, so clearing an empty
                ' slot sends no delete at all.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    ' Holds the last matching row, but the delete below removes every row for this
                    ' key and slot, not only this one.
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    ' The Integer slot is passed to a String parameter, so 1 arrives in
                    ' delet_record1 as "1".
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok <> "B" Then
                txtx = 1
                ' Deleting before the insert leaves at most one row per key and slot once the insert
                ' runs. Because the delete comes after the file is read, a file that cannot be
                ' read leaves the stored photo in place.
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                ' The path is opened read-only; a missing or locked file throws here and the outer
                ' Catch ends the run for this slot and every slot after it.
                Dim picFile As String = picok
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                ' The bound is Length minus one, so the array holds exactly Length bytes: a
                ' 2048-byte file gives bounds 0 to 2047, and an empty file gives a zero-length
                ' array.
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                ' Sends the bytes as a VarBinary input parameter sized to the array length, so the
                ' whole file goes into the photo column.
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                ' Opened only after the delete has finished on its own connection, and closed in
                ' the Finally even when the insert throws; that exception still reaches the outer
                ' Catch.
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 10, driven by picok1, repeats the slot 1 block with only the slot number
            ' changed.
            If picok1 = "n" Then
                txtx = 10
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok1 <> "B" Then
                txtx = 10
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                ' Same order as slot 1: read the file, delete the old row, then insert.
                Dim picFile As String = picok1
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 9 pairs with picok2, which the Label13 handler fills. Until something sets it,
            ' picok2 is Nothing, which matches neither "n" nor "B", so the file branch runs with
            ' no path, the FileStream constructor throws and the outer Catch skips every later
            ' slot.
            If picok2 = "n" Then
                txtx = 9
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok2 <> "B" Then
                txtx = 9
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok2
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 8, from picok3, which the Label114 handler fills and previews in PictureBox8.
            If picok3 = "n" Then
                txtx = 8
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok3 <> "B" Then
                txtx = 8
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok3
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 7, from picok4, which the Label116 handler fills and previews in PictureBox7.
            If picok4 = "n" Then
                txtx = 7
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok4 <> "B" Then
                txtx = 7
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok4
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 2, from picok5, which the Label127 handler fills and previews in PictureBox2.
            If picok5 = "n" Then
                txtx = 2
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok5 <> "B" Then
                txtx = 2
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok5
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 3, from picok6, which the Label131 handler fills and previews in PictureBox3.
            If picok6 = "n" Then
                txtx = 3
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok6 <> "B" Then
                txtx = 3
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok6
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 4, from picok7, with the same three-way choice as the other slots.
            If picok7 = "n" Then
                txtx = 4
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok7 <> "B" Then
                txtx = 4
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok7
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
            ' Slot 5, from picok8, is the last slot processed.
            If picok8 = "n" Then
                txtx = 5
                strSQL5 = "select * from pq1 where txt = @txt and txtx = '" & txtx & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                End If
            ElseIf picok8 <> "B" Then
                txtx = 5
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pq1 (photo,txt,txtx) VALUES (@photo,@txt,'" & txtx & "')", cn)

                Dim picFile As String = picok8
                Dim fs As New System.IO.FileStream(picFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim picBytes(fs.Length - 1) As Byte
                fs.Read(picBytes, 0, picBytes.Length)
                fs.Close()
                delet_record1("pq1", "txt", Label8.Text, "txtx", txtx)
                Dim prm As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, picBytes.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, picBytes)
                cmd.Parameters.Add(prm)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cn.Open()
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cn.Close()
                End Try
            End If
        Catch ex As Exception
            ' Any exception from any slot lands here: the message is shown and the slots after the
            ' failing one are not processed, while rows already written for earlier slots remain.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2287")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name where column t1 equals t2 and column t3 equals t4, so with
    ''' pq1 it removes all rows for one key and slot. Errors from opening or executing are shown in
    ''' a message box and swallowed, so a caller such as pr_photo goes on to its insert whether or
    ''' not the delete succeeded.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim oCmd1 As SqlCommand
        Dim ssql As String
        ' Table and column names are joined into the text and only the two compared values are
        ' parameters; ("pq1", "txt", k, "txtx", "9") gives "delete from pq1 where txt = @t2 and
        ' txtx = @t4".
        ssql = "delete from " + table_name + " where " + t1 + " = @t2 and " + t3 + " = @t4"
        ' Borrows the connection of the shared oCmd rather than making one; if oCmd is Nothing
        ' this line throws before the Try, so the exception goes to the caller.
        oCmd1 = New SqlCommand(ssql, oCmd.Connection)
        ' Nothing becomes an empty string, so the parameter always has a value and the query
        ' compares against "" rather than NULL.
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))

        Try
            ' Opening a connection that is already open throws; that case is caught and reported
            ' like any other failure.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2298")
        Finally
            ' Closes the shared connection on every path, leaving oCmd.Connection closed for the
            ' next caller.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 210 text values into table_name, matched to its columns by position
    ''' because the statement names no columns, so the table's column count and order must fit the
    ''' argument order. As a side effect it replaces the shared oCmd with a new command on a new
    ''' CSUD connection, which delet_record1 then uses.
    ''' </summary>
    Sub insert_record50(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                        ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, _
                        ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                        ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
                        ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, _
                        ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, _
                        ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, _
                        ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, _
                        ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, _
                        ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, _
                        ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, _
                        ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, _
                        ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, _
                        ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, _
                        ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, _
                        ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, _
                        ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String)
        ' From here on oCmd is this new command, replacing whatever it held before.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' The insert itself runs through oCmd2, which shares oCmd's connection, so opening
        ' oCmd.Connection opens the one oCmd2 uses.
        Dim oCmd2 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Collects the 210 arguments in parameter order so the loop can number them; values(0)
            ' is t1 and values(209) is t210.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
                t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
                t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
                t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
                t201, t202, t203, t204, t205, t206, t207, t208, t209, t210}
            ' table_name is joined into the text as it stands, so it must be a plain table name;
            ' the values follow as parameters.
            Dim sql As String = "insert into " + table_name + " values ( "
            ' Builds the placeholder list and the parameters together: i = 0 adds "@p1", i = 1
            ' adds ",@p2", and so on up to "@p210", giving "insert into T values (
            ' @p1,@p2,...,@p210)" once the closing bracket is added.
            For i As Integer = 0 To values.Length - 1
                If i > 0 Then sql &= ","
                sql &= "@p" & (i + 1)
                ' Nothing is stored as an empty string, so this method never writes NULL to any
                ' column.
                oCmd2.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
            Next
            oCmd2.CommandText = sql & ")"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2296")
        Finally
            ' The connection is closed on success and failure alike; errors are only shown in a
            ' message box, so the caller cannot tell whether the row was written.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick an image for slot 9: the path goes into picok2 for pr_photo to upload
    ''' later and the picture is previewed in PictureBox9; cancelling the dialog leaves picok2 and
    ''' pth22 unchanged.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        ' pth22 carries the last chosen folder across all slot dialogs. VB compares Nothing equal to
        ' "", so an empty or unset value falls back to c:.
        If pth22 = "" Then
            pth22 = "c:"
        End If
        ' Reopens the dialog in the folder of the last file chosen in any slot.
        OpenFileDialog1.InitialDirectory = pth22
        ' Clearing FileName keeps the previous slot's file from being preselected.
        OpenFileDialog1.FileName = ""
        ' Selects the dialog's second filter, since FilterIndex counts from 1.
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            picok2 = OpenFileDialog1.FileName
            ' Keeps only the folder: a file at C:\img\a.jpg stores C:\img.
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            ' Only previews the image; the database is untouched until pr_photo runs.
            SetPicture(PictureBox9, OpenFileDialog1.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Works like the slot 9 handler but for slot 8: stores the path in picok3 and previews it in
    ''' PictureBox8.
    ''' </summary>
    Private Sub Label114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label114.Click
        If pth22 = "" Then
            pth22 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            picok3 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetPicture(PictureBox8, OpenFileDialog1.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Slot 7 handler: the path goes into picok4 and the preview into PictureBox7.
    ''' </summary>
    Private Sub Label116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label116.Click
        If pth22 = "" Then
            pth22 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            picok4 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetPicture(PictureBox7, OpenFileDialog1.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Slot 2 handler: the path goes into picok5 and the preview into PictureBox2.
    ''' </summary>
    Private Sub Label127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label127.Click
        If pth22 = "" Then
            pth22 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            picok5 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetPicture(PictureBox2, OpenFileDialog1.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Slot 3 handler: the path goes into picok6 and the preview into PictureBox3; like the others
    ''' it shares pth22 and OpenFileDialog1.
    ''' </summary>
    Private Sub Label131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label131.Click
        If pth22 = "" Then
            pth22 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            picok6 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetPicture(PictureBox3, OpenFileDialog1.FileName)
        End If
    End Sub
End Class
