' Builds and fills the account and voucher data behind this form: it creates per-name voucher
' tables, inserts and updates rows by position, checks treetable for duplicate account numbers or
' names, works out an account's hierarchical code from its parent, loads the combo boxes and menus
' on load, and styles the voucher grid. The methods talk through shared class-level fields rather
' than return values: oCmd, data_row, des, level1, nu, na, r1_n1/r1_n2 and the numbered
' data_setN/data_adapterN pairs, all using the connection string CSUD. Order matters at load:
' ComboBox3 is filled before Lod_c6 runs, because Lod_c6 filters on ComboBox3.Text.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a table named table_name with an identity key serial and 33 varchar(350) columns,
    ''' four of them NOT NULL (acount, declaration, dedate, bkind). The name is joined straight into
    ''' the SQL, so it must be a valid identifier. If the table already exists, the error only shows
    ''' in a message box.
    ''' </summary>
    Sub insert_table(ByVal table_name As String)

        ' oCmd is a class field that is replaced on every call; update_record2 later reuses its
        ' Connection, so these creator methods must run first.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim msg As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            msg.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            msg.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1728")
        Finally
            ' The Finally block closes the connection whether the CREATE succeeds or fails.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row into table_name with no column list. The 54 values must line up, in order,
    ''' with the table's non-identity columns. Note that the parameter list is not in the same order
    ''' as the value array: t22 comes right after t6, t8 after t7, and t23 and t24 after t21.
    ''' </summary>
    Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim msg As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The integer arguments become text with CStr, so t22 = 5 is sent as "5" in slot @p6;
            ' every value reaches SQL as a string.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim names As New List(Of String)
            For p As Integer = 0 To values.Length - 1
                names.Add("@p" & p)
                ' Each value gets its own parameter @p0…@p53, and a Nothing string is sent as ""
                ' so every slot carries a value.
                msg.Parameters.AddWithValue("@p" & p, If(values(p), ""))
            Next
            ' The placeholders are joined by commas; for three values the text would read "insert
            ' into X values ( @p0,@p1,@p2)".
            msg.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            msg.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4107")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Loads the whole of treetable and scans every row for a clash with the proposed account
    ''' number or name. On a clash it shows GroupBox5 with a warning naming the clashing account's
    ''' acom, focuses Button10, and sets nu (number) or na (name) to 1. These flags are only ever
    ''' set here, never cleared, so the caller must reset them before calling.
    ''' </summary>
    Sub namenum(ByVal anumber As String, ByVal aname As String)
        Try


            Dim query As String
            query = "select * from treetable"
            Dim data_set As New DataSet
            Dim data_adapter As SqlClient.SqlDataAdapter


            data_adapter = New SqlClient.SqlDataAdapter(query, CSUD)
            data_adapter.TableMappings.Add("Table", "treetable")
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim p As Integer
            For p = 0 To data_set.Tables("treetable").Rows.Count - 1
                data_row = data_set.Tables("treetable").Rows(p)
                ' The number is compared as stored, with no trim, while the name test below trims
                ' the database value. When one row matches both, the name message replaces the
                ' number message in Label49, and a later matching row replaces an earlier one.
                If data_row("anumber") = anumber Then
                    Label49.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    nu = 1
                End If
                If data_row("aname").ToString.Trim = aname Then
                    Label49.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    na = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4131")
        End Try
    End Sub

    Sub update_record2(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t1 As String)

        Dim query As String
        query = "update " & table_name & " set  anumber = @p0, aprim = @p1, acom = @p2, aend = @p3, fraction = @p4, flength = @p5,tdate = @p6, cchek = @p7, firm = @p8, head = @p9, emp1 = @p10, emp2 = @p11, phon1 = @p12, phon2 = @p13, phon3 = @p14, phon4 = @p15, fax1 = @p16, fax2 = @p17, mob1 = @p18, mob2 = @p19, mob3 = @p20, depo = @p21, credeb = @p22 where acom = @p23"

        ' Runs on oCmd.Connection, so oCmd must already hold a connection set by one of the other
        ' methods here.
        Dim data_command As New SqlClient.SqlCommand(query, oCmd.Connection)
        Dim values() As String = {t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t1}
        For p As Integer = 0 To values.Length - 1
            data_command.Parameters.AddWithValue("@p" & p, If(values(p), ""))
        Next
        Try
            oCmd.Connection.Open()
            data_command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2055")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Works out the code des and the depth level1 for a new account under father_name. A top-level
    ''' account (empty father_name) gets des = Val(g_number) and level 1. Otherwise it reads the
    ''' parent row by acom, copies the parent's fields into the shared variables, and sets des to
    ''' the parent's fraction followed by g_number, with level1 = parent flength + 1.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)

        Dim data_set5 As New DataSet
        Dim s0 As String
        Dim data_set6 As New DataSet
        Dim query As String


        ' des is reset first, so when the parent lookup fails, des stays 0 after the error
        ' message.
        des = 0
        If father_name = "" Then
            ' Val reads the leading number, so "7" gives 7 and text that is not numeric gives 0.
            des = Val(g_number)
            level1 = 1
        Else

            query = "select * from treetable where acom = @acom"
            Try

                Dim data_adapter As New SqlClient.SqlDataAdapter(query, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", father_name)
                data_adapter.TableMappings.Add("Table", "treetable")
                Dim data_table As DataTable
                data_set5 = New DataSet()
                data_adapter.Fill(data_set5)
                data_table = data_set5.Tables("treetable")
                Dim r As Integer
                r = data_set5.Tables("treetable").Rows.Count - 1
                ' Takes the last matching row. If no parent has that acom, r is -1, Rows(-1)
                ' throws, and the Catch shows the error.
                data_row = data_set5.Tables("treetable").Rows(r)
                num = data_row("anumber")
                pr = data_row("aprim")
                com = data_row("acom")
                en = data_row("aend")
                fffra = data_row("fraction")
                len2 = data_row("flength")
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
                ' Val turns an empty or non-numeric depo or credeb into 0 rather than throwing.
                depo = Val(data_row("depo").ToString)
                fkin = Val(data_row("credeb").ToString)

                s0 = data_row("fraction")
                level = data_row("flength")
                level1 = level + 1

                ' Worked example: a parent with fraction "12" and flength 2, plus g_number "3",
                ' gives des from "123" and level1 = 3.
                des = s0 & g_number
            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1852")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the lookup lists, registers the voucher grid's fields, then checks that the voucher
    ''' table named by get_box can be queried. If get_box is empty or the query fails, it shows
    ''' GroupBox9 and stops before any later setup. Otherwise it applies permission and display
    ''' flags, builds the menu, sets up the SMS checkbox, and either opens the record in number or
    ''' starts a new entry.
    ''' </summary>
    Private Sub Form8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ComboBox3.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            ' Every taa01 value is added with no blank entry, and this list must be filled before
            ' Lod_c6 runs.
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ComboBox3.Items.Add(data_row13("taa01"))
            Next

            query20 = "select * from mklfa where mklfa8 ='1' order by mklfa2 asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' The leading blank entry is added only when at least one mklfa row exists, so an
                ' empty result leaves ComboBox19 with no items at all.
                If i = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row20("mklfa2"))
            Next

            DateTimePicker1.Value = new_date

            AddField("serial ", "serial", "", True, False, HorizontalAlignment.Center)
            ' acount, declaration, orderz, debt and credit pass "'" as the third argument; every
            ' other field passes an empty string.
            AddField("acount ", "acount", "'", True, True, HorizontalAlignment.Right)
            AddField("declaration ", "declaration", "'", True, True, HorizontalAlignment.Right)

            AddField("orderz ", "orderz", "'", True, True, HorizontalAlignment.Right)

            AddField("debt ", "debt", "'", True, True, HorizontalAlignment.Right)
            AddField("credit ", "credit", "'", True, True, HorizontalAlignment.Right)
            AddField("dedate ", "dedate", "", True, False, HorizontalAlignment.Center)
            AddField("bnumber ", "bnumber", "", True, False, HorizontalAlignment.Center)
            AddField("bkind ", "bkind", "", True, False, HorizontalAlignment.Center)
            AddField("bnote ", "bnote", "", True, False, HorizontalAlignment.Center)
            AddField("gacount ", "gacount", "", True, False, HorizontalAlignment.Center)
            AddField("bal1 ", "bal1", "", True, False, HorizontalAlignment.Center)
            AddField("bal2 ", "bal2", "", True, False, HorizontalAlignment.Center)
            AddField("bname ", "bname", "", True, False, HorizontalAlignment.Center)
            AddField("brank ", "brank", "", True, False, HorizontalAlignment.Center)
            AddField("carde ", "carde", "", True, False, HorizontalAlignment.Center)
            AddField("bon1 ", "bon1", "", True, False, HorizontalAlignment.Center)
            AddField("bon2 ", "bon2", "", True, False, HorizontalAlignment.Center)
            AddField("bon3 ", "bon3", "", True, False, HorizontalAlignment.Center)
            AddField("bon4 ", "bon4", "", True, False, HorizontalAlignment.Center)
            AddField("bon5 ", "bon5", "", True, False, HorizontalAlignment.Center)
            AddField("bon6 ", "bon6", "", True, False, HorizontalAlignment.Center)
            AddField("bon7 ", "bon7", "", True, False, HorizontalAlignment.Center)
            AddField("bon8 ", "bon8", "", True, False, HorizontalAlignment.Center)
            AddField("bon9 ", "bon9", "", True, False, HorizontalAlignment.Center)
            AddField("bon10 ", "bon10", "", True, False, HorizontalAlignment.Center)
            AddField("bon11 ", "bon11", "", True, False, HorizontalAlignment.Center)
            AddField("bon12 ", "bon12", "", True, False, HorizontalAlignment.Center)
            AddField("bon13 ", "bon13", "", True, False, HorizontalAlignment.Center)
            AddField("bon14 ", "bon14", "", True, False, HorizontalAlignment.Center)

            lode_comb11()


            ' With no table chosen, the form stays on the GroupBox9 prompt, and the flags, menu
            ' and record setup below are skipped.
            If get_box = "" Then
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End If

            Dim data_table As DataTable
            Dim data_adapter As SqlClient.SqlDataAdapter
            Dim data_set As DataSet
            data_set = New DataSet()
            ' get_box goes through Modify_table three times in a row, and the result is the table
            ' name used in the probe query.
            name1 = Modify_table(get_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            ' The probe only tests that the table can be read; the row count k5 is not used. Any
            ' error, such as a missing table, sends the user to GroupBox9 and ends the load.
            Try
                Dim query As String
                query = "select * from " & name1
                Dim data_command As New SqlClient.SqlConnection(CSUD)
                data_command.Open()
                data_command.Close()
                data_adapter = New SqlClient.SqlDataAdapter(query, CSUD)
                data_set = New DataSet()
                data_adapter.Fill(data_set)
                Dim k5 As Integer
                k5 = data_set.Tables(0).Rows.Count - 1
            Catch ex As Exception
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End Try

            ' round_data = 2 disables the three labels and four menu items; any other value leaves
            ' them as designed.
            If round_data = 2 Then
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False

            End If
            ' get_exbal 1 or 2 shows the nine labels and 3 hides them; any other value leaves
            ' their designer visibility unchanged.
            If get_exbal = 1 Or get_exbal = 2 Then

                Label17.Visible = True
                Label18.Visible = True
                Label10.Visible = True
                Label63.Visible = True
                Label12.Visible = True
                Label11.Visible = True
                Label7.Visible = True
                Label64.Visible = True
                Label8.Visible = True
            ElseIf get_exbal = 3 Then
                Label17.Visible = False
                Label18.Visible = False
                Label10.Visible = False
                Label63.Visible = False
                Label12.Visible = False
                Label11.Visible = False
                Label7.Visible = False
                Label64.Visible = False
                Label8.Visible = False
            End If

            ' Rows come back ordered by taa03, and a taa04 value is added to ToolStripMenuItem3
            ' only when it differs from the row before. So only back-to-back repeats are merged:
            ' A, A, B, A produces A, B, A.
            strSQL16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"

            data_adapter16 = New SqlClient.SqlDataAdapter(strSQL16, CSUD)
            ' A Nothing snnb1 or snnb3 is sent as "" so both parameters always carry a value.
            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb1, ""))
            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
            data_set16 = New DataSet
            data_adapter16.Fill(data_set16)
            kk16 = data_set16.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk16
                data_row16 = data_set16.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row16("taa04")
                    ToolStripMenuItem3.DropDownItems.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row16("taa04")
                    If r1_n1 = r1_n2 Then
                    Else
                        ToolStripMenuItem3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next

            ' The outer test already needs bas589 = "1", so the inner test always passes when
            ' reached. The checkbox ends up checked and enabled only when send_name is non-empty
            ' after Chk_sms_acc and Chk_sms_change have run.
            If bas589 = "1" Then
                If bas589 = "1" Or bas590 = "1" Or bas591 = "1" Or bas592 = "1" Or bas593 = "1" Then
                    Chk_sms_acc()
                    Chk_sms_change()
                    If send_name = "" Then
                        CheckBox1.Checked = False
                        CheckBox1.Enabled = False
                    Else
                        CheckBox1.Checked = True
                        CheckBox1.Enabled = True
                    End If
                End If
            Else
                CheckBox1.Checked = False
                CheckBox1.Enabled = False
            End If
            ' Needs ComboBox1 to have at least one item; otherwise the outer Catch shows the
            ' error.
            ComboBox1.Text = ComboBox1.Items(0)

            Lod_c6()
            ' A pending number means a record should open: the agent list is loaded, the number is
            ' put in TextBox1, and the leave handler runs as if the user had left the box. number
            ' is then cleared so the next load does not open it again.
            If Not number = "" Then
                ComboBox2.Items.Clear()
                strSQL5 = "select * from employee where agent = 1 "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet()

                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1

                For i As Integer = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(i)
                    ' As with ComboBox19, the blank first entry appears only when at least one
                    ' agent row exists.
                    If i = 0 Then
                        ComboBox2.Items.Add("")
                    End If
                    ComboBox2.Items.Add(data_row5("ename"))

                Next


                TextBox1.Text = number
                TextBox1_Leave(sender, e)
                number = ""
            Else
                Label26_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1853")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox6 with the rows for the branch chosen in ComboBox3, plus rows marked for every
    ''' branch, ordered by taa09. close_lan "1" or "3" shows column taa03 and "2" shows taa04. Any
    ''' other value adds nothing, so Items(0) then throws and the Catch shows the error.
    ''' </summary>
    Sub Lod_c6()
        Try
            ComboBox6.Items.Clear()


            strSQL1 = "select * from drarador021 where taa10 = @taa10 or taa10 ='جميع الفروع' order by taa09"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", ComboBox3.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' With no rows it leaves ComboBox6 empty and returns before Items(0) could fail.
            If kk1 < 0 Then Exit Sub
            Dim i As Integer
            ' The string "0" is converted to the integer 0 for the loop start.
            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox6.Items.Add(data_row1("taa03"))
                ElseIf close_lan = "2" Then
                    ComboBox6.Items.Add(data_row1("taa04"))
                End If
            Next
            ComboBox6.Text = ComboBox6.Items(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try

    End Sub
    ''' <summary>
    ''' Fills ComboBox4 with the bon10 values from bond2, merging only back-to-back repeats. Because
    ''' the rows are ordered by bnumber and not by bon10, the same value can appear more than once
    ''' when other values fall between. The box text is cleared so nothing is preselected.
    ''' </summary>
    Sub lod_c4()

        Try
            ComboBox4.Items.Clear()
            strSQL2 = "select * from bond2 order by bnumber"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim i As Integer

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    ' r1_n1 and r1_n2 are the same shared fields used by the menu loop in
                    ' Form8_Load; each loop sets them again at its first row.
                    r1_n1 = data_row2("bon10")
                    ComboBox4.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else

                    r1_n1 = data_row2("bon10")
                    If r1_n1 = r1_n2 Then
                    Else
                        ComboBox4.Items.Add(r1_n1)

                        r1_n2 = r1_n1
                    End If

                End If
            Next
            ComboBox4.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2951")
        End Try

    End Sub

    ''' <summary>
    ''' Binds the first table of the class-level data_set (not the local data_set inside Form8_Load)
    ''' to DataGrid1 and shows only three columns: credit, acount and declaration. A table style
    ''' with column styles hides every column it does not list.
    ''' </summary>
    Private Sub DisplayResults()
        ' Old styles are cleared first so repeated calls do not add a second style for the same
        ' table name.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        ' Create a new DataGridTableStyle.

        Dim myGridTable As New DataGridTableStyle

        ' Set the MappingName of the DataGridTableStyle to the 
        ' table handled by this TableStyle. Set the other properties.

        myGridTable.MappingName = data_set.Tables(0).TableName
        myGridTable.BackColor = Color.White
        myGridTable.AlternatingBackColor = Color.Lavender
        myGridTable.ForeColor = Color.Black
        myGridTable.GridLineColor = Color.Silver
        myGridTable.GridLineStyle = DataGridLineStyle.Solid
        myGridTable.HeaderBackColor = Color.WhiteSmoke
        myGridTable.HeaderForeColor = Color.Black
        ' Sorting is turned off so the rows keep the order they were loaded in.
        myGridTable.AllowSorting = False
        myGridTable.RowHeaderWidth = 25
        ' Create a DataGridTextBoxColumn for the amount.
        Dim myGridCol1 As New DataGridTextBoxColumn

        ' Set the properties, including the Width.

        myGridCol1.MappingName = "credit"
        myGridCol1.HeaderText = "المبلغ"
        myGridCol1.NullText = ""
        myGridCol1.Width = 105

        myGridTable.GridColumnStyles.Add(myGridCol1)

        ' Create a DataGridTextBoxColumn for the account.

        Dim myGridCol2 As New DataGridTextBoxColumn

        myGridCol2.MappingName = "acount"
        myGridCol2.HeaderText = "الحساب"
        myGridCol2.NullText = ""
        myGridCol2.Width = 215

        myGridTable.GridColumnStyles.Add(myGridCol2)
        ' Create a DataGridTextBoxColumn for the declaration.

        Dim myGridCol3 As New DataGridTextBoxColumn

        myGridCol3.MappingName = "declaration"
        myGridCol3.HeaderText = "البيان"
        myGridCol3.NullText = ""
        myGridCol3.Width = 340

        myGridTable.GridColumnStyles.Add(myGridCol3)
        DataGrid1.TableStyles.Add(myGridTable)

    End Sub

End Class
