' Creates, fills and edits account tables in SQL Server and checks new account numbers and names
' against treetable. Each method opens its own connection from the CSUD connection string, reports
' any database error in a message box instead of throwing, and closes the connection in Finally.
' Results go back to the form through shared fields rather than return values: nu and na flag
' duplicates, and des and level1 carry a child account's code and depth. Table names pass through
' QuoteTableName, and values go in as @p parameters.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a raw or already-bracketed name into one bracket-quoted identifier, e.g. "[a]]b]" is
    ''' unwrapped to "a]b" and re-quoted as "[a]]b]"; Nothing becomes "" and quotes to "[]".
    ''' </summary>
    Private Shared Function QuoteTableName(ByVal table_name As String) As String
        Dim name As String = If(table_name, "").Trim()
        If name.Length > 1 AndAlso name.StartsWith("[") AndAlso name.EndsWith("]") Then
            ' Removes only one outer bracket pair and undoes its "]]" escaping, so QuoteIdentifier
            ' does not quote the name twice.
            name = name.Substring(1, name.Length - 2).Replace("]]", "]")
        End If
        Return New SqlCommandBuilder().QuoteIdentifier(name)
    End Function

    ''' <summary>
    ''' Creates a table with an identity key serial plus 33 varchar(350) columns; if the table
    ''' already exists, SQL Server raises an error and only the message box shows it.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        ' oCmd is a class field, so this connection outlives the call and update_record2 later
        ' reuses it.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1727")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row by position, with no column list, so the 54 values must match the table's
    ''' non-identity columns in count and order, or the insert fails and the message box reports it.
    ''' </summary>
    Public Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Sets the column order, which differs from the parameter order: t22 follows t6 and t8
            ' follows t7, and the Integer arguments are turned into strings.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim names As New List(Of String)
            For i As Integer = 0 To values.Length - 1
                names.Add("@p" & i)
                ' Nothing strings are stored as "" rather than NULL, so the not-null columns
                ' accept them.
                oCmd2.Parameters.AddWithValue("@p" & i, If(values(i), ""))
            Next
            ' Placeholders are numbered in array order, e.g. the sixth value (t6) becomes @p5.
            oCmd2.CommandText = "insert into " & QuoteTableName(table_name) & " values ( " & String.Join(",", names) & ")"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4804")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets nu when anumber is already used and na when aname is already used, and leaves both
    ''' unchanged otherwise, so the caller must clear them before calling.
    ''' </summary>
    Public Sub namenum(ByVal anumber As String, ByVal aname As String)


        Dim sql6 As String = "select * from treetable"
        Dim ds6 As New DataSet
        Try
            Dim da6 As New SqlDataAdapter(sql6, CSUD)
            ds6 = New DataSet
            da6.Fill(ds6)
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
            ' Label60_Click then stops as on a used number, and no account is added unchecked.
            nu = 1
            Exit Sub
        End Try
        Dim o As Integer
        ' Every row is scanned with no early exit, so when several rows match, Label50 names the
        ' last matching account.
        Dim n As Integer = ds6.Tables(0).Rows.Count - 1
        For o = 0 To n
            data_row = ds6.Tables(0).Rows(o)
            ' Late-bound comparison of the stored value with the string argument.
            If data_row("anumber") = anumber Then
                Label50.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row("acom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Button10.Select()
                nu = 1
            End If
            ' Only the stored name is trimmed, so an argument with extra spaces never matches.
            If data_row("aname").ToString.Trim = aname Then
                Label50.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row("acom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Button10.Select()
                na = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Updates the row whose acom equals t1 and rewrites 23 columns, acom included, so an account
    ''' can be renamed.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t1 As String)
        Dim SqlUpdate As String = "update " & QuoteTableName(table_name) & " set  anumber = @p0, aprim = @p1, acom = @p2, aend = @p3, fraction = @p4, flength = @p5,tdate = @p6, cchek = @p7, firm = @p8, head = @p9, emp1 = @p10, emp2 = @p11, phon1 = @p12, phon2 = @p13, phon3 = @p14, phon4 = @p15, fax1 = @p16, fax2 = @p17, mob1 = @p18, mob2 = @p19, mob3 = @p20, depo = @p21, credeb = @p22 where acom = @p23"
        ' Uses oCmd's connection, so an earlier insert_table or insert_record8 call must have set
        ' oCmd; that connection is opened and closed again here.
        Dim oCmd3 As New SqlCommand(SqlUpdate, oCmd.Connection)
        ' Order must follow @p0..@p23 in SqlUpdate: t2 goes to anumber, t22 to flength, t24 to
        ' credeb, and the last entry, t1, is the key.
        Dim values() As String = {t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t1}
        For i As Integer = 0 To values.Length - 1
            oCmd3.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4805")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works out a new account's code des and depth level1 from its parent account, and copies the
    ''' parent's fields into shared variables as it goes.
    ''' </summary>
    Public Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Dim c1, sel6 As String
        Dim dset6, dset7 As New DataSet
        Dim n As Integer

        ' Reset first, so des stays 0 if the lookup fails.
        des = 0

        ' No parent means a top-level account: its code is just the number, e.g. Val("7") gives 7,
        ' and its depth is 1.
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
            Exit Sub
        End If

        sel6 = "select * from treetable where acom = @acom"
        Try
            Dim da6 As New SqlDataAdapter(sel6, CSUD)
            da6.SelectCommand.Parameters.AddWithValue("@acom", father_name)
            da6.TableMappings.Add("Table", "treetable")
            dset6 = New DataSet
            da6.Fill(dset6)
            Dim db6 As DataTable = dset6.Tables("treetable")
            n = dset6.Tables("treetable").Rows.Count - 1
            ' Takes the last matching row. With no match, n is -1 and this throws, which goes to
            ' the Catch with des still 0 and level1 unchanged.
            data_row = dset6.Tables("treetable").Rows(n)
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
            ' Val reads leading digits, so an empty or non-numeric depo becomes 0.
            depo = Val(data_row("depo").ToString)
            fkin = Val(data_row("credeb").ToString)

            c1 = data_row("fraction")
            level = data_row("flength")
            level1 = level + 1
            ' The code is built by string concatenation: parent fraction "12" and g_number "3"
            ' give "123". The child's depth is one more than the parent's flength.
            des = c1 & g_number

        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
