' Builds and runs SQL Server commands for this form: row inserts with positional parameters, a
' fixed table creation, whole-table drops and deletes, and filtered deletes. Each method opens its
' own connection from CSUD and closes it in a Finally block. Every method replaces the shared oCmd
' field with a new command, and a second SqlCommand borrows that command's connection and does the
' work, so oCmd only carries the connection to close. Failures are shown in a message box with a
' fixed code in the title instead of being raised, except in delet_record1 while sqlTrans is set
' and when delet_record2 cannot connect. The button handler calls Process1_Exited directly.
Imports System.Data.SqlClient
Imports Microsoft.ReportingServices.Diagnostics
Imports DevComponents

Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    Sub insert_record1(table_name As String, t1 As Integer, t2 As String, t3 As String, t4 As String, t5 As String, t25 As Integer, t6 As Integer, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t30 As String, t26 As String, t27 As String, t28 As String, t29 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oAdapter As New SqlCommand("", oCmd.Connection)
            ' The integers t1 and t25 are sent as text, so 42 becomes "42". Every parameter is
            ' therefore a string, and the server converts it for columns that are not text.
            Dim values() As String = {CStr(t1), t2, t3, t4, t5, CStr(t25), CStr(t6), t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t30, t26, t27, t28, t29}
            Dim paramNames(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                paramNames(i) = "@p" & i
                ' A Nothing value is sent as an empty string, so the row stores '' rather than
                ' NULL. The names run from @p0 to @p29 to match the placeholders joined into the
                ' command text below.
                oAdapter.Parameters.AddWithValue(paramNames(i), If(values(i), String.Empty))
            Next
            ' With no column list, the placeholders fill the table's columns by position, so the
            ' value count must match the columns the insert expects, apart from an identity
            ' column. With two values the text would read insert into T values ( @p0,@p1).
            oAdapter.CommandText = "insert into " & table_name & " values ( " & String.Join(",", paramNames) & ")"
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1563")
        Finally
            ' Runs on success and on failure, so each call's new connection is closed after the
            ' message box has already reported any error.
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record14(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oAdapter As New SqlCommand("", oCmd.Connection)
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
            Dim paramNames(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                paramNames(i) = "@p" & i
                oAdapter.Parameters.AddWithValue(paramNames(i), If(values(i), String.Empty))
            Next
            oAdapter.CommandText = "insert into " & table_name & " values ( " & String.Join(",", paramNames) & ")"
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4605")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t22 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim oAdapter As New SqlCommand("", oCmd.Connection)
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t22, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim paramNames(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                paramNames(i) = "@p" & i
                oAdapter.Parameters.AddWithValue(paramNames(i), If(values(i), String.Empty))
            Next
            oAdapter.CommandText = "insert into " & table_name & " values ( " & String.Join(",", paramNames) & ")"
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1562")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table whose key serial is filled by the server from 1 upward in steps of 1,
    ''' followed by 33 columns. orderz is int and all the others are varchar(MAX), while acount,
    ''' declaration, dedate and bkind reject NULL.
    ''' </summary>
    Sub insert_table(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oAdapter As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oAdapter.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),carde varchar(MAX), orderz int,amo varchar(MAX), amla varchar(MAX), price varchar(MAX),acunt1 varchar(MAX),acunt2 varchar(MAX),acunt3 varchar(MAX),acunt4 varchar(MAX),acunt5 varchar(MAX),acunt6 varchar(MAX),acunt7 varchar(MAX),acunt8 varchar(MAX),acunt9 varchar(MAX),acunt10 varchar(MAX),acunt11 varchar(MAX),acunt12 varchar(MAX),acunt13 varchar(MAX),acunt14 varchar(MAX),acunt15 varchar(MAX),acunt16 varchar(MAX),acunt17 varchar(MAX),acunt18 varchar(MAX),acunt19 varchar(MAX),acunt20 varchar(MAX))"
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1563")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Drops a whole table. The name passed in goes through Modify_table three times in a row, and
    ''' only the result of the third call is used in the drop statement.
    ''' </summary>
    Sub delet_tabel(names As String)
        Try
            Dim names12 As String
            names12 = Modify_table(names)
            names12 = Modify_table(names12)
            names12 = Modify_table(names12)
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim stroou As String
            stroou = "drop table " & names12
            Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1559")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name. When sqlTrans is set, the delete runs on that transaction's
    ''' connection; otherwise it opens its own connection.
    ''' </summary>
    Sub delet_record1(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim stroou As String
        stroou = "delete from " & table_name
        Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
        Try
            If sqlTrans IsNot Nothing Then
                oAdapter.Connection = sqlTrans.Connection
                oAdapter.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            ' Inside a transaction the error is rethrown, so the caller receives the exception
            ' instead of a message box.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1571")
        Finally
            ' Only the connection made above is closed. When sqlTrans was used, that connection
            ' was never opened, and the transaction's own connection stays open for its owner.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row like delet_record1 does, but always on its own connection and never inside
    ''' sqlTrans.
    ''' </summary>
    Sub delet_record_lib(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim stroou As String
        stroou = "delete from " & table_name
        Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2565")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub delet_record3(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim stroou As String
        stroou = "delete from " & table_name & " where " & t1 & " = @p0 and " & t3 & " = @p1 "
        Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
        ' A Nothing value becomes an empty string, so it matches rows holding '' and never rows
        ' holding NULL.
        oAdapter.Parameters.AddWithValue("@p0", If(t2, String.Empty))
        oAdapter.Parameters.AddWithValue("@p1", If(t4, String.Empty))
        Try
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5325")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Single-column form of delet_record3, which removes rows where column t1 equals value t2,
    ''' with Nothing again sent as ''.
    ''' </summary>
    Sub delet_record4(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim stroou As String
        stroou = "delete from " & table_name & " where " & t1 & " = @p0 "
        Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
        oAdapter.Parameters.AddWithValue("@p0", If(t2, String.Empty))
        Try
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5326")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub delet_record2(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The connection is opened before the Try, so a failure to connect reaches the caller as
        ' an exception rather than a message box, and the Finally below does not run for it.
        oCmd.Connection.Open()
        Dim stroou As String
        stroou = "delete from " & table_name & " where " & t1 & " = @p0"
        Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
        oAdapter.Parameters.AddWithValue("@p0", If(t2, String.Empty))
        Try
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4760")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The copy loops call DoEvents and share the form's fields, so the button is disabled until
        ' the import ends and a second click cannot start one inside another.
        ButtonX1.Enabled = False
        Try
            ' Calls the exit handler directly with this click's sender and arguments, and the
            ' Finally re-enables the button even when that handler throws.
            Process1_Exited(sender, e)
        Finally
            ButtonX1.Enabled = True
        End Try
    End Sub

End Class
