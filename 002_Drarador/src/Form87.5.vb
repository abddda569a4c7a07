' Saves the form's record and photos to a SQL Server database through SqlClient, with every
' connection built from the connection string CSUD. update_record1 writes 209 columns of one cc1
' row keyed by taa01. pr_photo goes through nine photo slots for the record named in Label8, and
' for each slot it either deletes the stored image or replaces it with the bytes of a file.
' chekcmo adds a cc2 row when the code in ComboBox4 has none. Deletes go through delet_record1,
' which opens and closes the connection held by the form field oCmd, so oCmd must already carry a
' connection whenever delet_record1 is reached. update_record1 is where the shown code assigns
' that connection.
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the cc1 row whose taa01 equals t1, writing t2 through t210 into columns taa02
    ''' through taa210 in order, so argument tN lands in column taaN. A Nothing argument is stored
    ''' as an empty string, not NULL. If t1 matches no row, nothing is updated and no error is
    ''' raised. Failures are shown in a message box and are not rethrown, so the caller carries on
    ''' either way.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String)
        ' oCmd is a form field, not a local. The connection assigned on the next line stays on it
        ' after this method returns, and delet_record1 later opens and closes that same
        ' connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Packing the 210 arguments into an array lets the loops below address them by number.
        ' values(i - 1) holds ti because the array is zero-based.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
            t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
            t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
            t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
            t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
            t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150,
            t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170,
            t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190,
            t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210}
        ' The statement text is built only from column numbers. Every value goes in as a
        ' parameter.
        Dim strsql1 As String = "update cc1 set "
        ' Starts at 2 because taa01 is the key in the WHERE clause and is not itself updated.
        For i As Integer = 2 To 210
            ' A comma goes before every assignment except the first, so no trailing comma is left
            ' before the WHERE clause.
            If i > 2 Then strsql1 &= ", "
            ' The "00" format pads one-digit numbers and never truncates. i = 2 gives "taa02 =
            ' @t2", i = 99 gives "taa99 = @t99", and i = 150 gives "taa150 = @t150".
            strsql1 &= "taa" & i.ToString("00") & " = @t" & i
        Next
        ' With all 209 assignments appended, the finished text reads "update cc1 set taa02 = @t2,
        ' ..., taa210 = @t210 where taa01 = @t1".
        strsql1 &= " where taa01 = @t1"
        Dim oCmd1 As SqlCommand
        Try
            oCmd1 = New SqlCommand(strsql1, oCmd.Connection)
            ' All 210 parameters are added, including @t1 for the WHERE clause. Their names match
            ' the placeholders built above one for one.
            For i As Integer = 1 To 210
                ' AddWithValue infers the type from the value, so every parameter is sent as a
                ' string. If(x, "") swaps Nothing for an empty string.
                oCmd1.Parameters.AddWithValue("@t" & i, If(values(i - 1), ""))
            Next
            ' The connection is opened only once the command and all its parameters are ready.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors from opening the connection or from the server end up here. The message is
            ' shown with code A2288 and the method returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2288")
        Finally
            ' Runs on success and failure alike, so the connection on oCmd is left closed.
            ' delet_record1 expects this, because it opens that connection again.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Brings the photos stored in pc1 for the key in Label8.Text in line with nine form fields,
    ''' picok and picok1 to picok8, each tied to one slot number stored in txtx. A field equal to
    ''' "n" removes that slot's photo, "B" leaves it as it is, and any other value is taken as a
    ''' file path whose bytes replace it. Slots are handled in the fixed order 1, 10, 9, 8, 7, 2, 3,
    ''' 4, 5. Any exception not caught by delet_record1 ends the run, so the slots after it are left
    ''' unchanged.
    ''' </summary>
    Sub pr_photo()
        ' cn1 carries only the inserts. Deletes use oCmd's connection through delet_record1, so
        ' the two connections are opened separately.
        Dim cn1 As SqlConnection = New SqlConnection(CSUD)
        Try
            ' cnim is the current slot number. The queries get it through CStr, and delet_record1
            ' gets its Integer value converted to its String parameter, so 10 becomes "10" in both
            ' places.
            Dim cnim As Integer
            Dim file_name As String
            ' Removal branch for slot 1. A lookup first decides whether there is anything to
            ' delete.
            If picok = "n" Then
                cnim = 1
                ' Both the key text and the slot number are parameters, so Label8.Text is never
                ' spliced into the SQL.
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                ' An adapter built from a connection string makes its own connection, which Fill
                ' opens and closes. That connection is separate from both cn1 and oCmd.
                data_adapter5.Fill(data_set5)
                ' kk5 is the index of the last returned row, or -1 when the slot has no photo.
                ' With two matching rows it is 1.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    ' The last matching row is kept in the shared field data_row5. The delete that
                    ' follows removes every row matching the key and slot, not just this one.
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok <> "B" Then
                ' Replacement branch for slot 1, reached for any value of picok other than "n" and
                ' "B".
                cnim = 1
                ' The new file is read before the old row is deleted. If the file cannot be
                ' opened, the old photo stays and the remaining slots are skipped. Errors inside
                ' delet_record1 are caught there, so the insert still runs after a failed delete.
                ' Inserts go through cn1, a connection separate from the one delet_record1 uses.
                ' cn1 is opened and closed around each insert.
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                ' The field's value is used directly as the path of the image file.
                file_name = picok
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                ' The array's upper bound is the file length minus one, so it holds exactly the
                ' file's bytes. A 2,048-byte file gives indexes 0 to 2047, and an empty file gives
                ' an empty array.
                Dim photo(file.Length - 1) As Byte
                ' A single Read call fills the buffer from the start of the file. The stream is
                ' closed before any database work begins.
                file.Read(photo, 0, photo.Length)
                file.Close()
                ' The delete runs after the read and before the insert. When both succeed, the
                ' slot holds exactly one row for this key.
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                ' The image is sent as a non-nullable input VarBinary parameter sized to the byte
                ' count, with the array read above as its value.
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                ' cn1 is opened just for this insert and closed straight after, so the next slot
                ' can open it again.
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok1 = "n" Then
                ' Same lookup-and-delete steps as slot 1, here for slot 10 under the field picok1.
                cnim = 10
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok1 <> "B" Then
                ' Replacement for slot 10 reads the file named in picok1 before deleting the old
                ' row, in the same order as slot 1.
                cnim = 10
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok1
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                ' As for slot 1, the buffer is sized to exactly the file's length.
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok2 = "n" Then
                ' Removal of slot 9, driven by picok2.
                cnim = 9
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok2 <> "B" Then
                ' Replacement of slot 9 from the file named in picok2.
                cnim = 9
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok2
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok3 = "n" Then
                ' Removal of slot 8, driven by picok3.
                cnim = 8
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok3 <> "B" Then
                ' Replacement of slot 8 from the file named in picok3.
                cnim = 8
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok3
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok4 = "n" Then
                ' Removal of slot 7, driven by picok4.
                cnim = 7
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok4 <> "B" Then
                ' Replacement of slot 7 from the file named in picok4.
                cnim = 7
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok4
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok5 = "n" Then
                ' Removal of slot 2, driven by picok5.
                cnim = 2
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok5 <> "B" Then
                ' Replacement of slot 2 from the file named in picok5.
                cnim = 2
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok5
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok6 = "n" Then
                ' Removal of slot 3, driven by picok6.
                cnim = 3
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok6 <> "B" Then
                ' Replacement of slot 3 from the file named in picok6.
                cnim = 3
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok6
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok7 = "n" Then
                ' Removal of slot 4, driven by picok7.
                cnim = 4
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok7 <> "B" Then
                ' Replacement of slot 4 from the file named in picok7.
                cnim = 4
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok7
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
            If picok8 = "n" Then
                ' Removal of slot 5, driven by picok8. This is the last slot handled.
                cnim = 5
                strSQL5 = "select * from pc1 where txt = @txt and txtx = @txtx "
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(cnim))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                End If
            ElseIf picok8 <> "B" Then
                ' Replacement of slot 5 from the file named in picok8.
                cnim = 5
                Dim cmd As SqlCommand = New SqlCommand("INSERT INTO pc1 (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", cn1)
                cmd.Parameters.AddWithValue("@txt", Label8.Text)
                cmd.Parameters.AddWithValue("@txtx", CStr(cnim))
                file_name = picok8
                Dim file As FileStream = New FileStream(file_name, FileMode.Open, FileAccess.Read)
                Dim photo(file.Length - 1) As Byte
                file.Read(photo, 0, photo.Length)
                file.Close()
                delet_record1("pc1", "txt", Label8.Text, "txtx", cnim)
                Dim parameter As SqlParameter = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                cmd.Parameters.Add(parameter)
                cn1.Open()
                cmd.ExecuteNonQuery()
                cn1.Close()
            End If
        Catch ex As Exception
            ' Failures such as a missing file, a failed lookup or a rejected insert land here with
            ' code A2287. A failed delete inside delet_record1 shows its own message and does not
            ' reach this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2287")
        Finally
            ' Closes cn1 if an exception struck between opening it and the normal close. Closing a
            ' connection that is already closed has no effect.
            cn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name where column t1 equals t2 and column t3 equals t4. Errors
    ''' are shown with code A2095 and swallowed, so the caller goes on as if the delete had run.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' The table and column names are joined into the SQL text, so they must reach this method
        ' as valid identifiers. Only the two compared values are parameters. For
        ' delet_record1("pc1", "txt", key, "txtx", 10) the text is "delete from pc1 where txt =
        ' @v1 and txtx = @v2".
        Dim strsql As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2"
        ' Uses the connection held by oCmd, so oCmd and its Connection must already be set when
        ' this runs.
        Dim oCmd1 As SqlCommand = New SqlCommand(strsql, oCmd.Connection)
        ' A Nothing value becomes an empty string. Both values are sent as strings, so a slot
        ' number is compared as text such as "10", the same form pr_photo inserts.
        oCmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            ' Opened here and closed in Finally, so the connection is closed again after each
            ' call, whether or not the delete worked.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2095")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure cc2 has a row whose taa01 equals the trimmed text of ComboBox4, and adds one only
    ''' when the lookup finds none. There is no exception handling here, so a failed query passes to
    ''' the caller.
    ''' </summary>
    Sub chekcmo()
        strSQL3 = "select * from cc2 where taa01 = @taa01 "
        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
        ' The same trimmed text is used for the lookup and the insert, so the checked key and the
        ' stored key match. Input "  A12 " is looked up and stored as "A12".
        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox4.Text.Trim)
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        ' kk3 is -1 exactly when no row matched, which is the only case that leads to the insert.
        ' With one or more matches, nothing is written.
        kk3 = data_set3.Tables(0).Rows.Count - 1
        If kk3 < 0 Then
            ' Passes the table name, the trimmed key and four empty strings to insert_rec.
            insert_rec("cc2", ComboBox4.Text.Trim, "", "", "", "")
        End If
    End Sub

End Class
