' Manages a form's SQL Server records and a stored photo. Two insert helpers build positional
' INSERT statements with numbered parameters. A delete helper removes rows that match one column.
' A photo routine replaces or removes the image in lib_ph keyed by the trimmed text of TextBox19.
' The insert helpers give the shared oCmd field a fresh connection, which delet_record2 reuses, so
' oCmd.Connection must be set before delet_record2 runs. Two grid scanners leave the shared cr11
' at the index of the last non-blank row.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The statement names no columns, so the twelve values must match the table's columns in count
    ''' and order. table_name goes into the SQL text as is, while the values travel as parameters.
    ''' </summary>
    Public Sub insert_record_li100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        Dim str1 As String
        str1 = "insert into " + table_name + " values ( "
        For idx As Integer = 1 To values.Length
            ' The placeholders are numbered: idx 1 adds "@t1" and idx 2 adds ",@t2", so the text
            ' ends "( @t1,@t2,...,@t12)".
            str1 = str1 + If(idx > 1, ",", "") + "@t" + CStr(idx)
        Next
        str1 = str1 + ")"
        Dim command As SqlCommand = New SqlCommand(str1, oCmd.Connection)
        For idx As Integer = 1 To values.Length
            ' Parameter @tN takes values(N-1), and a Nothing argument is sent as an empty string.
            command.Parameters.AddWithValue("@t" + CStr(idx), If(values(idx - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            command.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2003")
        Finally
            ' Closing in Finally leaves oCmd's connection closed even after a failure, so
            ' delet_record2 can open it again.
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub pr_photo()
        Try
            Dim url As String
            Dim fileName As String
            Dim bytes As Byte()
            Dim connection As SqlConnection

            connection = New SqlConnection(CSUD)
            url = TextBox19.Text.Trim

            ' When picok is "n", any photo stored under this key is deleted. For any other value
            ' except "B", picok is read as a file path.
            If picok = "n" Then
                query5 = "select * from lib_ph where txt = @txt "
                data_adapter5 = New SqlDataAdapter(query5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", url)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                ' kk5 is the last row index, or -1 when nothing matches, so the delete runs only
                ' if a row exists. data_row5 keeps that last row.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record2("lib_ph", "txt", url)
                End If
            ElseIf picok <> "B" Then
                ' The old row is deleted before the insert, so the key is left with one photo row.
                If pth66 = 1 Then
                    delet_record2("lib_ph", "txt", url)

                    fileName = picok
                    Dim command As New SqlCommand("INSERT INTO lib_ph (photo,txt) VALUES (@photo,@txt)", connection)
                    command.Parameters.AddWithValue("@txt", url)
                    Dim stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                    ' An upper bound of Length - 1 gives an array of exactly Length bytes. An
                    ' empty file gives a zero-length array.
                    bytes = New Byte((stream.Length - 1)) {}
                    stream.Read(bytes, 0, bytes.Length)
                    stream.Close()
                    ' The parameter is typed VarBinary, sized to the byte count, and carries the
                    ' file contents as its value.
                    Dim parameter As New SqlParameter("@photo", SqlDbType.VarBinary, bytes.Length, ParameterDirection.Input, False, Nothing, Nothing, Nothing, DataRowVersion.Current, bytes)
                    command.Parameters.Add(parameter)
                    connection.Open()
                    Try
                        command.ExecuteNonQuery()
                    Finally
                        ' The inner Finally closes the connection even when the insert throws. The
                        ' outer Catch then shows the message.
                        connection.Close()
                    End Try
                End If


            End If

        Catch myerror As Exception

            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2773")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2, with Nothing treated as an empty
    ''' string. It opens and closes oCmd.Connection without creating it.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        Dim str1 As String
        str1 = "delete from " + table_name + " where " & t1 & " = @value "

        Dim command As SqlCommand = New SqlCommand(str1, oCmd.Connection)
        command.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            oCmd.Connection.Open()
            command.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2775")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub insert_record_drarador009(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim str1 As String
        str1 = "insert into " + table_name + " values ( "
        For idx As Integer = 1 To values.Length
            str1 = str1 + If(idx > 1, ",", "") + "@t" + CStr(idx)
        Next
        str1 = str1 + ")"
        Dim command As SqlCommand = New SqlCommand(str1, oCmd.Connection)
        For idx As Integer = 1 To values.Length
            command.Parameters.AddWithValue("@t" + CStr(idx), If(values(idx - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            command.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2504")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' dvd has no declared type, so Rows and Cells are resolved at run time. If rows 0 to 2 have
    ''' data and row 3 has both first cells empty, cr11 ends at 2.
    ''' </summary>
    Public Sub lap_datagridveiw(ByVal dvd)
        Try
            Dim codee As String
            Dim titsr As String
            cr11 = -1

            Dim i As Integer = 0

            ' The loop ends only on a blank row, the cap, or an exception. An out-of-range row
            ' index lands in the empty Catch, leaving cr11 at the number of rows scanned minus
            ' one.
            Do While (i > -1)
                codee = dvd.Rows(i).Cells(0).Value
                titsr = dvd.Rows(i).Cells(1).Value


                ' A cell holding Nothing compares equal to "" in VB, so an empty cell counts as
                ' blank.
                If codee = "" And titsr = "" Then
                    Exit Do
                End If
                cr11 = cr11 + 1
                i = i + 1
                If i > 10000000 Then
                    Exit Do
                End If
            Loop
        Catch myerror As Exception

        End Try
    End Sub

    Public Sub lap_datagridveiw3()
        Try
            Dim codee As String
            Dim titsr As String
            cr11 = -1

            Dim i As Integer = 0

            Do While (i > -1)
                codee = DataGridView3.Rows(i).Cells(0).Value


                ' titsr is never assigned here and stays Nothing, which VB treats as equal to "".
                ' Whether the loop stops therefore depends on the first cell alone.
                If codee = "" And titsr = "" Then
                    Exit Do
                End If
                cr11 = cr11 + 1
                i = i + 1
                If i > 10000000 Then
                    Exit Do
                End If
            Loop
        Catch myerror As Exception

        End Try
    End Sub
End Class
