' Form101 keeps a chart of accounts in SQL Server tables through the connection string CSUD, with
' one row per account in treetable. It can create a per-account ledger table and append a row to
' it, check a new account's number and name against treetable, and update account, voucher or date
' rows. sfraction derives a child account's code and level from its parent row. Results travel
' through shared form fields (oCmd, data_set3, data_row, des, level1, nu, na and others). Every
' method reports a failure in a message box and returns without rethrowing, so callers cannot
' detect it.
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports System.Management

Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the ledger table named by table_name, with an identity key serial counting from 1
    ''' and every other column stored as varchar(350) text. If the table already exists, SQL Server
    ''' rejects the statement and the error only appears in the message box.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)
        ' oCmd is replaced here and its connection is left closed but still assigned, which is the
        ' connection the update_record methods later open.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1725")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Appends one row by position. The values fill the target table's columns in order, so the
    ''' argument order below must match that table's column order exactly.
    ''' </summary>
    Public Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The order is not t1..t54: t22 sits between t6 and t7, and t23 and t24 come after
            ' t21. Integer arguments become strings with CStr, so every value is sent as text.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim names As New List(Of String)
            ' Builds @p0..@p53, one per value. Nothing becomes an empty string because
            ' AddWithValue with a null value would leave the parameter without a value.
            For i As Integer = 0 To values.Length - 1
                names.Add("@p" & i)
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            ' No column list is given, so SQL Server skips an identity column and expects exactly
            ' one value for each remaining column.
            cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4184")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Scans every treetable row for an account whose number equals anumber or whose trimmed name
    ''' equals aname. For each hit it shows GroupBox5 with a message naming that row's acom and sets
    ''' nu or na to 1.
    ''' </summary>
    Public Sub namenum(ByVal anumber As String, ByVal aname As String)
        Try
            strSQL3 = "select * from treetable"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.TableMappings.Add("Table", "treetable")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' The loop does not stop at a match, so with several conflicts Label50 shows the last
            ' one.
            For i As Integer = 0 To data_set3.Tables("treetable").Rows.Count - 1 Step 1
                data_row = data_set3.Tables("treetable").Rows(i)
                If data_row("anumber") = anumber Then
                    Label50.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب  " & data_row("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    ' nu and na are only ever set to 1 here, never cleared, so the caller must
                    ' reset them before each check.
                    nu = 1
                End If
                If data_row("aname").ToString.Trim = aname Then
                    Label50.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب  " & data_row("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    na = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2070")
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites an account row found by its current acom, passed last as t1, so renaming an account
    ''' works by passing the old name in t1 and the new one in t4. Every row with that acom is
    ''' updated.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t1 As String)
        Dim strSQL As String = "update " & table_name & " set " & " anumber = @anumber, aprim = @aprim, acom = @acom, aend = @aend, fraction = @fraction, flength = @flength," & "tdate = @tdate, cchek = @cchek, firm = @firm, head = @head, emp1 = @emp1, emp2 = @emp2, phon1 = @phon1, phon2 = @phon2, phon3 = @phon3, phon4 = @phon4, fax1 = @fax1, fax2 = @fax2, mob1 = @mob1, mob2 = @mob2," & " mob3 = @mob3, depo = @depo, credeb = @credeb where acom = @whereacom"
        ' This uses oCmd.Connection without creating it, so insert_table or insert_record8 must
        ' already have assigned oCmd in this form.
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@anumber", If(t2, ""))
        cmd.Parameters.AddWithValue("@aprim", If(t3, ""))
        cmd.Parameters.AddWithValue("@acom", If(t4, ""))
        cmd.Parameters.AddWithValue("@aend", If(t5, ""))
        cmd.Parameters.AddWithValue("@fraction", If(t6, ""))
        ' The integer fields flength, cchek, depo and credeb are sent as strings and left for SQL
        ' Server to convert to the column types.
        cmd.Parameters.AddWithValue("@flength", CStr(t22))
        cmd.Parameters.AddWithValue("@tdate", If(t7, ""))
        cmd.Parameters.AddWithValue("@cchek", CStr(t8))
        cmd.Parameters.AddWithValue("@firm", If(t9, ""))
        cmd.Parameters.AddWithValue("@head", If(t10, ""))
        cmd.Parameters.AddWithValue("@emp1", If(t11, ""))
        cmd.Parameters.AddWithValue("@emp2", If(t12, ""))
        cmd.Parameters.AddWithValue("@phon1", If(t13, ""))
        cmd.Parameters.AddWithValue("@phon2", If(t14, ""))
        cmd.Parameters.AddWithValue("@phon3", If(t15, ""))
        cmd.Parameters.AddWithValue("@phon4", If(t16, ""))
        cmd.Parameters.AddWithValue("@fax1", If(t17, ""))
        cmd.Parameters.AddWithValue("@fax2", If(t18, ""))
        cmd.Parameters.AddWithValue("@mob1", If(t19, ""))
        cmd.Parameters.AddWithValue("@mob2", If(t20, ""))
        cmd.Parameters.AddWithValue("@mob3", If(t21, ""))
        cmd.Parameters.AddWithValue("@depo", CStr(t23))
        cmd.Parameters.AddWithValue("@credeb", CStr(t24))
        cmd.Parameters.AddWithValue("@whereacom", If(t1, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4185")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        ' The filter is bkind alone, so every row in the table with that bkind receives the same
        ' values.
        Dim strSQL As String = "update " & table_name & " set " & " debt = @debt, credit = @credit, acount1 = @acount1, declaration = @declaration, dedate = @dedate, mony = @mony, bname = @bname, brank = @brank where bkind = @bkind"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@debt", If(t1, ""))
        cmd.Parameters.AddWithValue("@credit", If(t2, ""))
        cmd.Parameters.AddWithValue("@acount1", If(t3, ""))
        cmd.Parameters.AddWithValue("@declaration", If(t4, ""))
        cmd.Parameters.AddWithValue("@dedate", If(t5, ""))
        cmd.Parameters.AddWithValue("@mony", If(t6, ""))
        cmd.Parameters.AddWithValue("@bname", If(t7, ""))
        cmd.Parameters.AddWithValue("@brank", If(t8, ""))
        cmd.Parameters.AddWithValue("@bkind", If(t9, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4186")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets tdate on the single row whose identity serial equals t2; serial is passed as text, for
    ''' example 5 as "5".
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        Dim strSQL As String = "update " & table_name & " set " & " tdate = @tdate where serial = @serial"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@tdate", If(t1, ""))
        cmd.Parameters.AddWithValue("@serial", CStr(t2))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4187")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Derives the code des and level level1 for a new account under father_name, and copies the
    ''' parent's fields into the shared variables.
    ''' </summary>
    Public Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Dim data_sets As DataSet
        des = 0
        ' An empty parent means a top-level account: des is g_number read as a number and level1
        ' is 1. For example, g_number "4" gives des 4.
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
            Exit Sub
        End If
        strSQL3 = "select * from treetable where acom = @acom"
        Try
            ' Each call creates a new connection that the adapter opens and closes itself during
            ' Fill.
            Dim selectCmd As New SqlClient.SqlCommand(strSQL3, New SqlClient.SqlConnection(CSUD))
            selectCmd.Parameters.AddWithValue("@acom", father_name)
            data_adapter3 = New SqlClient.SqlDataAdapter(selectCmd)
            data_adapter3.TableMappings.Add("Table", "treetable")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            data_sets = data_set3
            ' Takes the last matching row. With no parent row, count is -1, Rows(-1) throws, and
            ' the only result is the A188 message box with des still 0.
            Dim count As Integer = data_set3.Tables("treetable").Rows.Count - 1
            data_row = data_set3.Tables("treetable").Rows(count)
            Dim t As String
            num = data_row("anumber")
            pr = data_row("aprim")
            com = data_row("acom")
            en = data_row("aend")
            fffra = data_row("fraction")
            len = data_row("flength")
            adate = data_row("tdate")
            fi = data_row("firm")
            em1 = data_row("head")
            em2 = data_row("emp1")
            em2 = data_row("emp2")
            ph1 = data_row("phon1").ToString
            ph2 = data_row("phon2").ToString
            ph3 = data_row("phon3").ToString
            ph4 = data_row("phon4").ToString
            ph5 = data_row("fax1").ToString
            ph6 = data_row("fax2").ToString
            ph7 = data_row("mob1").ToString
            ph8 = data_row("mob2").ToString
            ph9 = data_row("mob3").ToString
            depo = Val(data_row("depo").ToString)
            fkin = Val(data_row("credeb").ToString)
            ' The child code is the parent's fraction text with g_number appended. For example,
            ' parent fraction "12", flength 2 and g_number "3" give des "123" and level1 3.
            t = data_row("fraction")
            level = data_row("flength")
            level1 = level + 1
            des = t & g_number
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A188")
        End Try
    End Sub
End Class
