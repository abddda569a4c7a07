' Saves and removes records in SQL Server using parameterized commands on the CSUD connection
' string, and counts the filled rows in grids. The two insert routines build a positional "insert
' into ... values" statement with one @tN parameter per argument. pr_photo reads an image file
' into bytes and replaces the lib_ph row keyed by the TextBox19 text, calling delet_record2 first.
' delet_record2 runs on oCmd.Connection, so oCmd must already hold a connection before it is
' called. The grid routines leave their result in the shared cr11 field.
Imports System.Drawing.Printing
Imports System.Data.SqlClient 'add database for sql server
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports ZXing
Imports System.IO

Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arguments map by position to the table's columns, so the table must have exactly twelve
    ''' columns in that order, and Nothing values become empty strings. Errors are shown in a
    ''' message box instead of being thrown, and the connection is closed in every case.
    ''' </summary>
    Sub insert_record_li100(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        Dim names(vals.Length - 1) As String
        For i As Integer = 0 To vals.Length - 1
            ' Builds the names @t1 through @t12, so vals(i) pairs with the name numbered i + 1.
            names(i) = "@t" & (i + 1)
        Next
        ' Only the values are parameters, and table_name goes into the SQL text as given, so it
        ' must name a real table.
        Dim t As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim cm As New SqlClient.SqlCommand(t, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            cm.Parameters.AddWithValue(names(i), If(vals(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2003")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub pr_photo()
        Try

            Dim CM_sta41 As SqlClient.SqlCommand
            Dim conn41 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)

            Dim txt_tstr As String
            txt_tstr = TextBox19.Text.Trim()

            ' picok is a mode flag. "n" deletes any stored photo for this text, "B" leaves it
            ' unchanged, and any other value is read as the path of a file to store. Storing also
            ' requires pth66 to be 1.
            If picok = "n" Then
                query5 = "select * from lib_ph where txt = @txt "
                data_adapter5 = New SqlClient.SqlDataAdapter(query5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", txt_tstr)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)

                ' kk5 is the index of the last matching row, or -1 when there is no match, so the
                ' delete runs only if a photo exists.
                kk5 = data_set5.Tables(0).Rows.Count - 1

                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record2("lib_ph", "txt", txt_tstr)
                End If
            ElseIf picok <> "B" Then
                If pth66 = 1 Then
                    ' The old row is removed first so that each text keeps one photo. This delete
                    ' uses oCmd's connection, not conn41.
                    delet_record2("lib_ph", "txt", txt_tstr)
                    CM_sta41 = New SqlClient.SqlCommand("INSERT INTO lib_ph (photo,txt) VALUES (@photo,@txt)", conn41)
                    CM_sta41.Parameters.AddWithValue("@txt", txt_tstr)
                    Dim FILENAME As String = picok
                    Dim fs As System.IO.FileStream
                    fs = New System.IO.FileStream(FILENAME, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' fs.Length - 1 is the upper bound of the array, so a 2048-byte file gives
                    ' 2048 elements.
                    Dim image As Byte() = New Byte(fs.Length - 1) {}
                    fs.Read(image, 0, image.Length)
                    fs.Close()
                    ' The parameter is declared as VarBinary with a size equal to the byte count,
                    ' so the bytes are sent as binary data and the type is not inferred.
                    Dim param As New SqlClient.SqlParameter("@photo", SqlDbType.VarBinary, image.Length, ParameterDirection.Input, False, CType(0, [Byte]), CType(0, [Byte]), Nothing, DataRowVersion.Current, image)
                    CM_sta41.Parameters.Add(param)
                    conn41.Open()
                    Try
                        CM_sta41.ExecuteNonQuery()
                    Finally
                        conn41.Close()
                    End Try
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2773")
        End Try
    End Sub

    ''' <summary>
    ''' t1 is a column name placed into the SQL text, and t2 is the value it is compared with.
    ''' Errors are shown in a message box, and the connection is closed afterwards.
    ''' </summary>
    Sub delet_record2(table_name As String, t1 As String, t2 As String)
        Dim t As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cm As New SqlClient.SqlCommand(t, oCmd.Connection)
        cm.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2775")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub insert_record_drarador009(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim names(vals.Length - 1) As String
        For i As Integer = 0 To vals.Length - 1
            names(i) = "@t" & (i + 1)
        Next
        Dim t As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim cm As New SqlClient.SqlCommand(t, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            cm.Parameters.AddWithValue(names(i), If(vals(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2504")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Walks the rows of the given grid from the top until both of a row's first two cells read
    ''' empty. cr11 ends as the index of the last filled row: rows 0 to 2 filled and row 3 blank
    ''' gives cr11 = 2. Reading past the last row throws, and the empty Catch keeps the count
    ''' reached so far.
    ''' </summary>
    Sub lap_datagridveiw(dvd)
        Try
            cr11 = -1
            Dim d As Integer = 0
            Do
                Dim pur_code As String = dvd.Rows(d).Cells(0).Value
                Dim pur_na As String = dvd.Rows(d).Cells(1).Value
                ' In VB a Nothing string compares equal to "", so cells with no value also end the
                ' loop.
                If (pur_code = "") And (pur_na = "") Then Exit Do

                cr11 += 1

                d += 1
            Loop Until d > 10000000
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Counts rows of DataGridView3 the same way, but tests only the first cell.
    ''' </summary>
    Sub lap_datagridveiw3()
        Try
            cr11 = -1
            Dim d As Integer = 0
            Dim pur_code As String
            Do
                pur_code = DataGridView3.Rows(d).Cells(0).Value
                If (pur_code = "") And (pur_code = "") Then Exit Do
                cr11 += 1

                d += 1
            Loop Until d > 10000000
        Catch ex As Exception

        End Try
    End Sub
End Class
