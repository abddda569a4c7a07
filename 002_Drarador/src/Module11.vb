' Prepares the data_base table and rewrites each listed dname with an acc_code prefix, running
' every statement against the connection string CSDD. update_dsorce sets the order: it adds ten
' varchar(500) columns dba01 to dba10, blanks them, stores pro_ver1 in dba09, then calls fix_m100.
' fix_m100 walks a snapshot of data_base and updates each unprefixed row by its serial. Each
' helper catches failures of its own statement and shows a coded message box, so the calling
' sequence carries on.
Imports System.Data.SqlClient
Module Module11

    ''' <summary>
    ''' Each helper replaces this with a new command holding a fresh connection, and its Finally
    ''' closes whatever connection oCmd holds then, so the field must not be reassigned between a
    ''' helper's open and close.
    ''' </summary>
    Dim oCmd As SqlCommand
    Dim sql_connection As SqlConnection
    Dim data_adapter1, data_adapter2, data_adapter3, data_adapter4 As SqlDataAdapter
    Dim data_set1 As DataSet = New DataSet
    Dim data_set2 As DataSet = New DataSet
    Dim data_set3 As DataSet = New DataSet
    Dim data_set4 As DataSet = New DataSet
    Dim data_row1, data_row2, data_row3, data_row4 As DataRow
    Dim kk1, kk2, kk3, kk4 As Integer
    Dim strSQL1, strSQL2, strSQL3, strSQL4 As String
    ''' <summary>
    ''' Written into column dba09 of every data_base row by update_dsorce; Nothing is stored as an
    ''' empty string.
    ''' </summary>
    Public pro_ver1 As String
    Public pro_ver2 As String

    Sub check_ver_pro(ByVal ver_pro_now As Integer, ByVal ver_pro_pc As Integer)

    End Sub
    ' ****************************************************************
    Sub update_dsorce()

        Try

            ' A column that already exists only triggers message A4115 inside the helper, and the
            ' remaining columns are still added; the columns must exist before the updates below
            ' touch them.
            fix_table_m01("data_base", "dba01")
            fix_table_m01("data_base", "dba02")
            fix_table_m01("data_base", "dba03")
            fix_table_m01("data_base", "dba04")
            fix_table_m01("data_base", "dba05")
            fix_table_m01("data_base", "dba06")
            fix_table_m01("data_base", "dba07")
            fix_table_m01("data_base", "dba08")
            fix_table_m01("data_base", "dba09")
            fix_table_m01("data_base", "dba10")

            ' These updates have no where clause, so each run puts an empty string into all ten
            ' columns of every row.
            update_record_m01("data_base", "dba01", "")
            update_record_m01("data_base", "dba02", "")
            update_record_m01("data_base", "dba03", "")
            update_record_m01("data_base", "dba04", "")
            update_record_m01("data_base", "dba05", "")
            update_record_m01("data_base", "dba06", "")
            update_record_m01("data_base", "dba07", "")
            update_record_m01("data_base", "dba08", "")
            update_record_m01("data_base", "dba09", "")
            update_record_m01("data_base", "dba10", "")

            ' Comes after the blanking so dba09 keeps the version; fix_m100 runs last for the same
            ' reason, since it writes dba06 and dba10.
            up_dsorce_ver("data_base", "dba09", pro_ver1)
            fix_m100()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4114")
        End Try
    End Sub
    ' ****************************************************************
    Sub up_dsorce_ver(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        ' Without a where clause the value reaches every row; the table and column names are
        ' joined into the text, while the value goes through @t2.
        Dim z_sq As String = "update " & table_name & " set " & t1 & " = @t2"
        Dim comv As New SqlCommand(z_sq, oCmd.Connection)
        comv.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            comv.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4118")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ' ****************************************************************
    Sub fix_table_m01(ByVal table_name As String, ByVal colm_name1 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSDD)
            Dim comv As New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            ' SQL Server rejects a column name the table already has, so on a repeat run the catch
            ' below reports it.
            Dim str_com As String = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (500)"
            comv.CommandText = str_com
            comv.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4115")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ' ****************************************************************
    Sub update_record_m01(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSDD)
            Dim z_sq As String = "update " & table_name & " set " & t1 & " = @t2"
            Dim comv As New SqlCommand(z_sq, oCmd.Connection)
            comv.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            comv.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4116")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ' ****************************************************************
    Sub fix_m100()

        Try
            Dim Dname As String
            Dim DnameNew As String

            ' The rows are copied into data_set3 before the loop, so updates made inside it do not
            ' change the rows being walked; an empty table gives kk3 = -1 and the loop body never
            ' runs.
            strSQL3 = "select * from data_base order by dname"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSDD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' An exception raised in the loop body leaves through the catch below, so the rows
            ' after it are not processed.
            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows.Item(i)
                Dname = data_row3.Item("dname")

                ' With acc_code "X1" and dname "shop", this gives "X1@shop". When this runs again,
                ' a name that already carries the prefix keeps its name and its stored usname.
                If Dname.StartsWith(acc_code & "@", StringComparison.Ordinal) Then Continue For
                DnameNew = acc_code & "@" & Dname

                Call rename_database(Dname, DnameNew)
                ' Only the row whose serial matches is changed: dname gets the prefixed name,
                ' usname the old one, dba10 acc_code and dba06 Master_acc_code.
                Call update_record_m02("data_base", "dname", DnameNew, "usname", Dname, "dba10", acc_code, "dba06", Master_acc_code, "serial", data_row3.Item("serial"))


            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4111")
        End Try

    End Sub

    ' **********************************************************************************
    Function chek_name_m(ByVal t1 As String) As Object

        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4441")
        End Try

    End Function
    ' ****************************************************************
    Sub update_record_m02(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        ' Odd-numbered arguments are column names placed into the text as given, even-numbered
        ' ones are bound as parameters; fix_m100's call yields update data_base set dname = @t2
        ' ,usname = @t4,dba10 = @t6,dba06 = @t8 where serial = @t10.
        Dim z_sq As String = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4," & t5 & " = @t6," & t7 & " = @t8 where " & t9 & " = @t10"
        Dim comv As New SqlCommand(z_sq, oCmd.Connection)
        ' A Nothing value is bound as an empty string rather than NULL.
        comv.Parameters.AddWithValue("@t2", If(t2, ""))
        comv.Parameters.AddWithValue("@t4", If(t4, ""))
        comv.Parameters.AddWithValue("@t6", If(t6, ""))
        comv.Parameters.AddWithValue("@t8", If(t8, ""))
        comv.Parameters.AddWithValue("@t10", If(t10, ""))
        Try
            oCmd.Connection.Open()
            comv.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4112")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
End Module
