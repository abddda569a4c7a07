' Maintains the chart-of-accounts tree and the per-account tables in SQL Server. It rewrites old
' account references to new values inside an account's table, derives fraction codes and levels
' for tree nodes, checks that account numbers and names are unique, and posts one account's net
' balance into another account's table. Rows are read into DataSets through CSUD and then changed
' one at a time by serial through update helpers. The routines share form-level fields: sfraction
' fills des and level1, which new_fraction reads right after each call, and chk_name reports its
' result in useid.
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These hold a copy of the parent tree row that sfraction reads last; the fields are
    ''' overwritten on every successful lookup.
    ''' </summary>
    Dim dep As Integer, cred As Integer, len As Integer
    Dim pr As String, com As String, en As String, fi As String, em1 As String, em2 As String
    Dim ph1 As String, ph2 As String, ph3 As String, ph4 As String, ph5 As String, ph6 As String, ph7 As String, ph8 As String, ph9 As String
    Dim adate As String
    Dim num As String
    ''' <summary>
    ''' level is the parent's flength, and level1 is the depth given to the child, which is level +
    ''' 1, or 1 for a top-level account.
    ''' </summary>
    Dim level As Integer
    Dim level1 As Integer
    ''' <summary>
    ''' des is the fraction code that sfraction builds; the value "0" means no code was produced,
    ''' and new_fraction then skips the update.
    ''' </summary>
    Dim des As String, fffra As String
    ''' <summary>
    ''' Name and number of the conflicting account that chk_name found, used in its warning text.
    ''' </summary>
    Dim did As String, did1 As String
    ''' <summary>
    ''' Replaces old with neu in four columns of the account's own table, in the order taa02, taa12,
    ''' taa16, taa26. Each pass selects the matching rows and updates each one by serial through
    ''' update_record6. A row that matches in several columns is picked up and changed once per
    ''' column. If anything fails, insert_tableeeee(acount) is called before the error is shown.
    ''' </summary>
    Sub update_acount3(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL3 As String
            Dim ds3 As New DataSet
            Dim acc_table As String
            ' The table name is the account passed through Modify_table four times. update_pr and
            ' update_acount_drarador004 do the same, while fra uses three passes. SQL parameters can
            ' hold only values, not table names, so the name is joined into the text.
            acc_table = Modify_table(acount)
            acc_table = Modify_table(acc_table)
            acc_table = Modify_table(acc_table)
            acc_table = Modify_table(acc_table)
            strSQL3 = "select * from " + acc_table + " where taa02 = @old"
            Dim data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            ds3 = New DataSet
            data_adapter3.Fill(ds3)
            ' kk3 is the last row index, which is -1 for an empty result.
            Dim kk3 As Integer = ds3.Tables(0).Rows.Count - 1
            Dim i3 As Integer
            Dim serial3 As Integer
            ' If no row has taa02 equal to old, the taa02 pass changes nothing and the taa12,
            ' taa16 and taa26 passes still run.
            If kk3 >= 0 Then
                For i3 = 0 To kk3
                    data_row = ds3.Tables(0).Rows(i3)
                    serial3 = data_row("serial")
                    update_record6(acc_table, "taa02", neu, "serial", serial3)
                Next i3
            End If

            ' This pass filters on a different column, so the taa02 values just written as neu do
            ' not affect which rows it selects.
            strSQL3 = "select * from " + acc_table + " where taa12 = @old"
            Dim data_adapter4 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            ds3 = New DataSet
            data_adapter4.Fill(ds3)
            kk3 = ds3.Tables(0).Rows.Count - 1

            ' When kk3 is -1 the loop runs zero times, so an empty result needs no guard.
            For i3 = 0 To kk3
                data_row = ds3.Tables(0).Rows(i3)
                serial3 = data_row("serial")
                update_record6(acc_table, "taa12", neu, "serial", serial3)
            Next i3

            strSQL3 = "select * from " + acc_table + " where taa16 = @old"
            Dim data_adapter5 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            ds3 = New DataSet
            data_adapter5.Fill(ds3)
            kk3 = ds3.Tables(0).Rows.Count - 1

            For i3 = 0 To kk3
                data_row = ds3.Tables(0).Rows(i3)
                serial3 = data_row("serial")
                update_record6(acc_table, "taa16", neu, "serial", serial3)
            Next i3

            strSQL3 = "select * from " + acc_table + " where taa26 = @old"
            Dim data_adapter6 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            ds3 = New DataSet
            data_adapter6.Fill(ds3)
            kk3 = ds3.Tables(0).Rows.Count - 1

            For i3 = 0 To kk3
                data_row = ds3.Tables(0).Rows(i3)
                serial3 = data_row("serial")
                update_record6(acc_table, "taa26", neu, "serial", serial3)
            Next i3

        Catch ex As Exception
            insert_tableeeee(acount)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2535")
        End Try

    End Sub
    ''' <summary>
    ''' Finds rows in the account's table whose acount column equals old and rewrites each row by
    ''' serial through update_record5. The Finally block resets the cursor even when the early Exit
    ''' Sub is taken, because leaving a Try block always runs Finally.
    ''' </summary>
    Sub update_pr(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL3 As String
            Dim ds3 As New DataSet
            Dim acc_table As String
            acc_table = Modify_table(acount)
            acc_table = Modify_table(acc_table)
            acc_table = Modify_table(acc_table)
            acc_table = Modify_table(acc_table)
            strSQL3 = "select * from " + acc_table + " where acount = @old"
            Dim data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            ds3 = New DataSet
            data_adapter3.Fill(ds3)
            Dim kk3 As Integer = ds3.Tables(0).Rows.Count - 1
            Dim i3 As Integer
            Dim serial3 As Integer
            If kk3 < 0 Then
                Exit Sub
            Else
                For i3 = 0 To kk3
                    data_row = ds3.Tables(0).Rows(i3)
                    serial3 = data_row("serial")
                    update_record5(acc_table, neu, serial3)
                Next i3
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2533")
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Like the taa02 pass of update_acount3, but the search value is " " + old, so it only matches
    ''' taa02 values stored with a leading space. For example, old "1203" finds " 1203". Matching
    ''' rows go to update_record_l004 by serial.
    ''' </summary>
    Sub update_acount_drarador004(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL3 As String
            Dim ds3 As New DataSet
            Dim acc_table As String
            acc_table = Modify_table(acount)
            acc_table = Modify_table(acc_table)
            acc_table = Modify_table(acc_table)
            acc_table = Modify_table(acc_table)
            strSQL3 = "select * from " + acc_table + " where taa02 = @old"
            Dim data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@old", " " + old)
            ds3 = New DataSet
            data_adapter3.Fill(ds3)
            Dim kk3 As Integer = ds3.Tables(0).Rows.Count - 1
            Dim i3 As Integer
            Dim serial3 As Integer
            For i3 = 0 To kk3
                ' This routine uses data_row3, not the shared data_row that the other update
                ' routines use.
                data_row3 = ds3.Tables(0).Rows(i3)
                serial3 = data_row3("serial")
                update_record_l004(acc_table, neu, serial3)
            Next i3

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2529")
        End Try
    End Sub
    ''' <summary>
    ''' Computes the fraction code des and depth level1 for an account numbered g_number under
    ''' father_name. A top-level account gets "0" + g_number, so "5" gives "05" at level 1.
    ''' Otherwise the parent's fraction is prefixed: parent fraction "0512", flength 2 and g_number
    ''' "7" give des "05127" and level1 3.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Dim Source_Name As String
        Dim data_set As New DataSet
        Dim data_set2 As New DataSet
        Dim SQL_Str As String
        Dim fac As String
        Dim sdate As String
        ' Assigning the Integer 0 to the String des stores "0", which is the no-result marker that
        ' callers test for.
        des = 0
        If father_name = "" Then
            des = "0" + g_number
            level1 = 1
        Else
            SQL_Str = "select * from treetable where acom = @father"

            Try
                Dim data_adapter = New SqlClient.SqlDataAdapter(SQL_Str, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@father", If(father_name, ""))
                Dim command_builder = New SqlClient.SqlCommandBuilder(data_adapter)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                Dim k1 As Integer = data_set.Tables(0).Rows.Count - 1
                If k1 >= 0 Then
                    ' If several treetable rows share this acom, the last row returned is the one
                    ' used.
                    data_row13 = data_set.Tables(0).Rows(k1)
                    num = data_row13("anumber")
                    pr = data_row13("aprim")
                    com = data_row13("acom")
                    en = data_row13("aend")
                    fffra = data_row13("fraction")
                    len = data_row13("flength")

                    adate = data_row13("tdate")
                    fi = data_row13("firm")
                    em1 = data_row13("head")
                    em2 = data_row13("emp1")
                    em2 = data_row13("emp2")
                    ph1 = data_row13("phon1").ToString()
                    ph2 = data_row13("phon2").ToString()
                    ph3 = data_row13("phon3").ToString()
                    ph4 = data_row13("phon4").ToString()
                    ph5 = data_row13("fax1").ToString()
                    ph6 = data_row13("fax2").ToString()
                    ph7 = data_row13("mob1").ToString()
                    ph8 = data_row13("mob2").ToString()
                    ph9 = data_row13("mob3").ToString()
                    ' ToString turns a database null into an empty string, and Val then gives 0.
                    dep = Val(data_row13("depo").ToString())
                    cred = Val(data_row13("credeb").ToString())
                    fac = data_row13("fraction")
                    level = data_row13("flength")
                    level1 = level + 1
                    des = fac + g_number
                Else
                    ' When the parent is not found, or the query throws, des stays "0" and level1
                    ' keeps whatever value it had from an earlier call.
                    MsgBox("الرجاء التحقق من الحساب الرئيسي للحساب", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1326")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Returns "1" if texts appears anywhere in nnd and "-1" otherwise, by sliding a window of
    ''' texts' trimmed length along nnd. For texts "12" and nnd "0512" the windows are "05", "51"
    ''' and "12", so the third window matches. If texts is longer than nnd, the upper bound is
    ''' negative and the result is "-1".
    ''' </summary>
    Function tree_spot(ByVal texts As String, ByVal nnd As String) As String
        Dim lenth1 As Integer, lenth2 As Integer
        Dim x As Integer
        Dim le1 As Integer
        Dim z As String
        z = "-1"
        lenth2 = nnd.Trim.Length
        lenth1 = texts.Trim.Length
        Dim n As String
        For x = 0 To lenth2 - lenth1
            n = nnd.Substring(x, lenth1)
            If n = texts.ToString Then
                z = "1"
                ' Jumps out of the loop at the first match, because one hit is enough to decide
                ' the result.
                GoTo aa
            End If
        Next
aa:
        Return z
    End Function
    ''' <summary>
    ''' Clears the entry controls for a new account only when the tree has at least one node, and
    ''' scrolls the first root node into view. Amount fields are reset to "0" and text fields to
    ''' blank. The numbers 0 and 1 convert to False and True for Checked and Visible.
    ''' </summary>
    Private Sub new_stuff()

        Dim nd As TreeNode = If(TreeView1.Nodes.Count > 0, TreeView1.Nodes(0), Nothing)
        If nd IsNot Nothing Then
            nd.EnsureVisible()
            TextBox2.Text = ""
            TextBox4.Text = ""
            TextBox1.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox20.Text = ""
            TextBox9.Text = "0"
            TextBox10.Text = "0"
            TextBox11.Text = "0"
            TextBox12.Text = "0"
            TextBox13.Text = "0"
            TextBox14.Text = "0"
            TextBox15.Text = "0"
            TextBox19.Text = "0"
            TextBox22.Text = "0"
            RadioButton6.Checked = 0
            RadioButton7.Checked = 0
            RadioButton8.Checked = 0
            DateTimePicker1.Value = Today()
            Column11.Visible = 1
            Column19.Visible = 1
            Column12.Visible = 1
            Column1.Visible = 1
            Column4.Visible = 0


            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads the whole treetable and stops at the first row whose anumber equals anumber or whose
    ''' trimmed aname equals aname. It warns with that row's acom and gives the caller no result.
    ''' Within each row the number is tested before the name.
    ''' </summary>
    Sub namenum(ByVal anumber As String, ByVal aname As String)
        Dim sql_ As String
        sql_ = "select * from treetable"
        Dim data_adapter5 = New SqlClient.SqlDataAdapter(sql_, CSUD)
        data_adapter5.TableMappings.Add("Table", "treetable")
        Dim data_set5 As New DataSet
        Try
            data_adapter5.Fill(data_set5, "treetable")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1589")
            Exit Sub
        End Try
        Dim k As Integer
        For k = 0 To data_set5.Tables("treetable").Rows.Count - 1
            data_row = data_set5.Tables("treetable").Rows(k)
            If data_row("anumber") = anumber Then
                MsgBox("الرجاء التأكد من الرقم لأنه مستخدم في الحساب" & data_row("acom"), MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                Exit Sub
            End If
            If data_row("aname").ToString.Trim = aname Then
                MsgBox("الرجاء التأكد من الاسم لأنه مستخدم في الحساب" & data_row("acom"), MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                Exit Sub
            End If

        Next k

    End Sub

    ''' <summary>
    ''' Sets useid to 0 when there is no conflict, 1 when another record already uses anumber, and 2
    ''' when the number is free but the name is taken. Excluding serial t1 lets an edited record
    ''' keep its own number and name. The name is checked only after the number passes.
    ''' </summary>
    Sub chk_name(ByVal anumber As String, ByVal aname As String, ByVal t1 As String)
        Try
            ' useid is reset first, so an exception during the queries leaves it at 0.
            useid = 0
            strSQL3 = "select * from treetable where anumber = @anumber" + " and serial <> @serial"

            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@anumber", If(anumber, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@serial", If(t1, ""))

            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1


            If kk3 >= 0 Then
                ' When several rows conflict, only the last one is named in the warning.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                did = data_row3("aname")
                did1 = data_row3("anumber")
                MsgBox("الرجاء التحقق من الرمز لأنه مستخدم في الحساب : " + did1 + " " + did, MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                useid = 1
            Else
                strSQL3 = "select * from treetable where aname = @aname" + " and serial <> @serial"

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@aname", If(aname, ""))
                data_adapter3.SelectCommand.Parameters.AddWithValue("@serial", If(t1, ""))

                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    did = data_row3("aname")
                    did1 = data_row3("anumber")
                    MsgBox("الرجاء التحقق من الاسم لأنه مستخدم في الحساب : " + did1 + " " + did, MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                    useid = 2
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1061")
        End Try

    End Sub
    ''' <summary>
    ''' Always writes to the row with serial 1 of table_name. It opens and closes the shared oCmd
    ''' connection, so oCmd must already hold a connection, such as the one update_record7 creates.
    ''' A null argument is stored as an empty string.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim SQL3 As String
        SQL3 = "update " + table_name + " set bmony = @bmony, bbox = @bbox, fdate = @fdate, comp = @comp" + " where serial = 1 "

        Dim cmd3 As New SqlClient.SqlCommand(SQL3, oCmd.Connection)
        cmd3.Parameters.AddWithValue("@bmony", If(t1, ""))
        cmd3.Parameters.AddWithValue("@bbox", If(t2, ""))
        cmd3.Parameters.AddWithValue("@fdate", If(t3, ""))
        cmd3.Parameters.AddWithValue("@comp", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1588")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the shared oCmd with a new command on a fresh CSUD connection, then sets fraction
    ''' to t1 on every row whose anumber is t2. The connection is closed in Finally, but oCmd stays
    ''' assigned for later use by update_record.
    ''' </summary>
    Sub update_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        Dim SQL_Str As String
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            SQL_Str = "update " + table_name + " set fraction = @fraction" + " where anumber = @anumber"
            Dim oCmd1 = New SqlClient.SqlCommand(SQL_Str, oCmd.Connection)
            oCmd1.Parameters.AddWithValue("@fraction", If(t1, ""))
            oCmd1.Parameters.AddWithValue("@anumber", If(t2, ""))

            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1418")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub Form113_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Button1 is shown only when tarkhname has one of two specific values.
        If tarkhname = "سامر خليل" Or tarkhname = "Master" Then
            Button1.Visible = 1
        Else
            Button1.Visible = 0
        End If


        ' f_lod_113 is 2 only while Process1_Exited runs from Load and is 1 afterwards, so code
        ' that reads the flag can tell whether the call came from Load.
        f_lod_113 = 2
        Call Process1_Exited(sender, e)
        f_lod_113 = 1
    End Sub


    ''' <summary>
    ''' Builds a chain of C nested child nodes that copy the starting node's text. For example, C =
    ''' 3 on node "A" gives A &gt; A &gt; A &gt; A. NOD and C are passed by value, so each recursion
    ''' step moves one level deeper without affecting the caller.
    ''' </summary>
    Sub NNOD(NOD As TreeNode, C As Short)
        If C < 1 Then
            Exit Sub
        End If
        C = C - 1
        NOD = NOD.Nodes.Add(NOD.Text)
        NNOD(NOD, C)
    End Sub
    ''' <summary>
    ''' Adds up debt and credit across all rows of pri's table, found through three Modify_table
    ''' passes, and inserts one row into names' table that records the net amount against pri. A
    ''' positive balance goes in the debit position and a negative balance goes, as its absolute
    ''' value, in the credit position. For example, debt 500 and credit 800 give -300, which is
    ''' inserted as "0" and "300".
    ''' </summary>
    Sub fra(ByVal names As String, ByVal pri As String)
        Dim tsd As DataSet
        Dim dr1 As DataRow
        Dim fr, fr2, fr3, modify_acc3 As String
        Dim k As Integer
        Dim total_deb As Decimal, total_cred As Decimal
        Try
            tsd = New DataSet
            fr3 = pri
            modify_acc3 = Modify_table(fr3)
            modify_acc3 = Modify_table(modify_acc3)
            modify_acc3 = Modify_table(modify_acc3)
            ' Only this table name is trimmed before it is joined into the SQL text.
            fr = "select * from " + modify_acc3.Trim
            Dim data_adapter3 = New SqlClient.SqlDataAdapter(fr, CSUD)

            tsd = New DataSet
            data_adapter3.Fill(tsd)
            For k = 0 To tsd.Tables(0).Rows.Count - 1

                dr1 = tsd.Tables(0).Rows(k)

                ' Val returns a Double, which is added into the Decimal running totals.
                total_deb = total_deb + Val(dr1("debt"))
                total_cred = total_cred + Val(dr1("credit"))
            Next k
            Dim haseel As Decimal = total_deb - total_cred
            fr2 = Modify_table(names)
            fr2 = Modify_table(fr2)
            fr2 = Modify_table(fr2)
            If haseel < 0 Then
                insert_record3(fr2, "0", CStr(Math.Abs(haseel)), pri, " ", " ", "0", " ", " ", "0", "0", "0", "", "0", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ElseIf haseel > 0 Then
                insert_record3(fr2, haseel, "0", pri, " ", " ", "0", " ", " ", "0", "0", "0", "", "0", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ElseIf haseel = 0 Then
                insert_record3(fr2, "0", "0", pri, " ", " ", "0", " ", " ", "0", "0", "0", "", "0", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2264")
        End Try


    End Sub
    ''' <summary>
    ''' For every treetable row whose aprim equals cf_name, it recomputes that child's fraction and
    ''' depth and saves them through update_record4, keyed by the child's acom. With ccc = 1 the
    ''' parent is dad. With ccc = 2 it is the row's own aprim, which the query makes equal to
    ''' cf_name. Any other value of ccc changes nothing.
    ''' </summary>
    Sub new_fraction(ByVal cf_name As String, ByVal dad As String, ByVal ccc As Integer)
        Dim Source_Name As String
        Dim data_set4 As New DataSet
        Dim SQL_Str As String
        Dim cfnumber As String, cfnumber1 As String, cff As String
        SQL_Str = "select * from treetable where aprim = @aprim"
        Dim command_builder = New SqlClient.SqlCommandBuilder
        Dim oCmd = New SqlClient.SqlConnection(CSUD)
        Dim data_adapter4 = New SqlClient.SqlDataAdapter(SQL_Str, CSUD)
        data_adapter4.SelectCommand.Parameters.AddWithValue("@aprim", If(cf_name, ""))
        data_set4 = New DataSet
        data_adapter4.Fill(data_set4)
        Dim kkn As Integer = data_set4.Tables(0).Rows.Count - 1
        Dim kk4 As Integer
        For kk4 = 0 To kkn
            ' sfraction reads into data_row13, so the shared data_row still holds this child while
            ' its update runs.
            data_row = data_set4.Tables(0).Rows(kk4)
            cfnumber = data_row("acom")
            cfnumber1 = data_row("anumber").ToString

            If ccc = 1 Then
                ' des and level1 are form fields that this call overwrites, so they must be read
                ' before the next call to sfraction.
                sfraction(dad, cfnumber1)
                If des <> "0" Then update_record4("treetable", dad, des, level1, cfnumber)

            ElseIf ccc = 2 Then
                cff = data_row("aprim").ToString
                sfraction(cff, cfnumber1)

                If des <> "0" Then update_record4("treetable", cff, des, level1, cfnumber)
            End If

        Next kk4
    End Sub


End Class
