' Gives Form14 its SQL Server work: creating a per-name ledger table, inserting and updating rows,
' and checking or extending the account tree held in treetable and the mklfa list. Every method
' opens its own connection from the connection string CSUD or lets a data adapter open one, so
' calls need no set order, with one exception: update_record2 reuses whatever connection the
' shared field oCmd last held. Results go back through form-level fields (nu, na, des, level1 and
' the row copies) that other handlers on the form read afterwards. Database errors are caught and
' shown in message boxes rather than passed to callers.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    Public Sub insert_table(ByVal table_name As String)

        ' oCmd is a form-level field, so this replaces the object that update_record2 will later
        ' borrow its connection from.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmdd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The table name is joined straight into the statement, so it must already be a valid
            ' SQL identifier. serial is an identity column and is filled by the server, so inserts
            ' list no value for it.
            oCmdd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            oCmdd.ExecuteNonQuery()

        Catch ex As Exception
            ' A failure, for example because the table already exists, is shown to the user and
            ' the method returns normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    Public Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmdd As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The integer arguments are turned into text with CStr, so 5 becomes "5". The array
            ' order, not the parameter names, sets which value lands where: t22 comes right after
            ' t6, and t23 and t24 come after t21.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim names As New List(Of String)
            For k As Integer = 0 To values.Length - 1
                names.Add("@p" & k)
                ' Parameters are named @p0, @p1 and so on, in step with the array. If() replaces a
                ' Nothing string with an empty string so that each parameter carries a value.
                oCmdd.Parameters.AddWithValue("@p" & k, If(values(k), ""))
            Next
            ' With no column list, SQL Server matches the values to the table's columns by
            ' position and skips the identity column.
            oCmdd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oCmdd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    Public Sub namenum(ByVal anumber As String, ByVal aname As String)
        Dim strSQL As String
        Dim data_set13 As New DataSet
        Dim j As Integer
        strSQL = "select * from treetable"
        Try
            Dim data_adapter13 As New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter13.TableMappings.Add("Table", "treetable")
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Label60_Click then stops as on a used number, and no account is added unchecked.
            nu = 1
            Exit Sub
        End Try
        For j = 0 To data_set13.Tables("treetable").Rows.Count - 1
            data_row = data_set13.Tables("treetable").Rows(j)
            ' The comparison is late-bound between the cell and the string argument, and it runs
            ' against every row of treetable. A match leaves the loop running, so a later row can
            ' still overwrite Label50.
            If data_row("anumber") = anumber Then
                Label50.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row("acom")
                GroupBox5.Visible = True
                Me.GroupBox5.BringToFront()
                Me.Button10.Select()
                nu = 1
            End If
            ' The stored name is trimmed before comparing, but the argument is used as passed, so
            ' callers should trim it first.
            If data_row("aname").ToString.Trim = aname Then
                Label50.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row("acom")
                GroupBox5.Visible = True
                Me.GroupBox5.BringToFront()
                Me.Button10.Select()
                ' The method sets nu and na only to 1 and never clears them, so callers must reset
                ' them before each check.
                na = 1

            End If
        Next
    End Sub


    Public Sub update_record2(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t1 As String)
        ' Every listed column is overwritten. The row is found by its old acom value (t1), so acom
        ' itself can be renamed through @t4 in the same statement.
        Dim sql As String = "update " & table_name & " set  anumber = @t2, aprim = @t3, acom = @t4, aend = @t5, fraction = @t6, flength = @t22,tdate = @t7, cchek = @t8, firm = @t9, head = @t10, emp1 = @t11, emp2 = @t12, phon1 = @t13, phon2 = @t14, phon3 = @t15, phon4 = @t16, fax1 = @t17, fax2 = @t18, mob1 = @t19, mob2 = @t20, mob3 = @t21, depo = @t23, credeb = @t24 where acom = @t1"
        ' No new connection is made here: this uses oCmd's current connection, so an earlier call
        ' must have set oCmd. If oCmd is Nothing, this line throws before the Try is reached.
        Dim oCmdd As New SqlClient.SqlCommand(sql, oCmd.Connection)
        Dim names() As String = {"@t2", "@t3", "@t4", "@t5", "@t6", "@t22", "@t7", "@t8", "@t9", "@t10", "@t11", "@t12", "@t13", "@t14", "@t15", "@t16", "@t17", "@t18", "@t19", "@t20", "@t21", "@t23", "@t24", "@t1"}
        ' Same ordering rule as in insert_record8: each value must sit at the same index as its
        ' name above.
        Dim values() As String = {t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t1}
        For k As Integer = 0 To names.Length - 1
            oCmdd.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    Public Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Dim strSQL As String
        Dim data_set28 As New DataSet
        Dim data_set9 As New DataSet
        Dim fraction1 As String
        Dim j As Integer
        des = 0

        ' A top-level account has no parent, so its code is just the numeric value of g_number.
        ' Val("12") gives 12, and Val("") gives 0.
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
        Else
            strSQL = "select * from treetable where acom = @acom"
            Try
                Dim data_adapter9 As New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter9.SelectCommand.Parameters.AddWithValue("@acom", father_name)
                data_adapter9.TableMappings.Add("Table", "treetable")
                data_set9 = New DataSet
                data_adapter9.Fill(data_set9)
                Dim nn As Integer = data_set9.Tables("treetable").Rows.Count
                ' The last row returned for this acom is used. If none matches, Rows(-1) throws,
                ' the message is shown, and des stays 0.
                j = data_set9.Tables("treetable").Rows.Count - 1
                data_row = data_set9.Tables("treetable").Rows(j)
                ' Copies the parent's fields into form-level variables that other code on the form
                ' reads after this call.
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

                fraction1 = data_row("fraction")
                level = data_row("flength")
                level1 = level + 1
                ' The child's code is the parent's fraction text with g_number appended: fraction
                ' "101" and g_number "5" give "1015". level1 is one below the parent, so flength 2
                ' gives 3.
                des = fraction1 & g_number
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub


    Public Sub mklfa()
        Dim nm, nn3, qi As String
        Try
            nm = ComboBox19.Text.Trim
            If nm = "" Then
                Exit Sub
            End If
            ' Only entries with mklfa8 = 1 count, so a matching name with another mklfa8 value
            ' still leads to a new entry.
            query20 = "select * from mklfa where mklfa2 = @nm and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@nm", nm)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' Ordering by length first and then text sorts digit strings in numeric order ("9"
                ' before "10"). The last row therefore holds the highest mklfa4, and its mklfa1
                ' plus one becomes the new number.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    qi = CStr(data_row1("mklfa1") + 1)
                Else
                    ' With no rows the numbering starts at 1; the Integer 1 is stored in the
                    ' string as "1".
                    qi = 1
                End If
                ' qi is text, so VB converts it for these numeric comparisons. From 1000 up, nn3
                ' is qi as it is.
                If qi <= 9 Then
                    ' Pads to three digits: qi 7 gives "007", 42 gives "042", and 123 stays "123".
                    nn3 = "00" & qi
                ElseIf qi <= 99 Then
                    nn3 = "0" & qi
                Else
                    nn3 = qi
                End If
                ' The ten values fill mklfa by column position. The Integer 1 passed for t7
                ' arrives as "1".
                insert_record101("mklfa", qi, nm, "1", nn3, "0", "", 1, "1", "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet()
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    ' A blank entry is put first only when at least one row came back. If no rows
                    ' return, the list is left empty.
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))

                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1918")
        End Try
    End Sub

    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Follows the same parameter-by-position scheme as insert_record8, fixed at ten values
        ' named @p0 to @p9.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        Dim names As New List(Of String)
        For k As Integer = 0 To values.Length - 1
            names.Add("@p" & k)
        Next
        ' The table name is joined into the text, while each value travels as a parameter.
        Dim sql As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim oCmdd As New SqlClient.SqlCommand(sql, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            oCmdd.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1917")
        Finally
            ' The connection is closed whether the insert succeeded or failed. oCmd now holds this
            ' connection for any later update_record2 call.
            oCmd.Connection.Close()

        End Try
    End Sub


End Class
