' Loads the opening-entry voucher rows (bond1 rows whose bon4 is 'k2') into a styled grid, fills a
' currency combo box, and when there are no rows lists the accounts a new voucher can use. It then
' turns the add, update, delete and print commands on or off from the row count and module-level
' flags. Helper routines create a per-account entry table, check a new tree account's number and
' name against treetable, update a tree row by its old name, and derive a child account's fraction
' code from its parent. Form98_Load creates oCmd and data_set, which insert_table, update_record1
' and DisplayResults read, so the load must run first. The grid-editing handlers put a picked list
' item into the current row and hide the picker group.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports System.Data.Sql

Partial Public Class Form98
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the bond1 query built in Form98_Load. DisplayResults and the grid both read
    ''' data_set.Tables(0).
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    ''' <summary>
    ''' Used only for the currency list that fills ComboBox5 on load.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_set As DataSet
    Dim data_set2 As DataSet
    ''' <summary>
    ''' Shared scratch row, reused by namenum, sfraction and the load loops. After any of them runs
    ''' it holds whichever row was read last.
    ''' </summary>
    Dim data_row As DataRow
    Dim data_row2 As DataRow
    Dim strSQL2 As String
    Dim strSQL As String

    Dim data_table As DataTable
    Dim oCmd As SqlCommand
    Dim sql_connection As SqlConnection
    ''' <summary>
    ''' na and nu are set to 1 by namenum on a name or number clash and are never reset there. A
    ''' caller has to clear them before checking again.
    ''' </summary>
    Dim i, na, nu, kk2, len As Integer
    ''' <summary>
    ''' ph1 to ph9 receive the parent's phone, fax and mobile values in sfraction. level1 is the
    ''' depth a new child account gets.
    ''' </summary>
    Dim ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, level, level1 As Integer
    ''' <summary>
    ''' Filled from the parent row in sfraction. des receives the derived fraction code.
    ''' </summary>
    Dim num, pr, com, en, fi, em1, em2, adate, des, fffra As String
    ''' <summary>
    ''' da and lin are the last bond1 row index, or -1 when there are no rows. car keeps the carde
    ''' value of the last row.
    ''' </summary>
    Dim car, da, f, updat, last, exi, first, lin As Integer
    ''' <summary>
    ''' Running totals, reset to 0 on each load that finds voucher rows.
    ''' </summary>
    Dim c, d As Decimal
    Dim xx, yy, new_acounts As Integer

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' Creates a table named table_name with an identity serial that starts at 1 and steps by 1,
    ''' plus debit/credit amounts, account, statement, date, voucher number, kind, note and card
    ''' columns. It uses oCmd's connection, so Form98_Load must have run. Any error, such as the
    ''' table already existing, is shown in a message box, and Finally closes the connection either
    ''' way.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' table_name is placed straight into the statement, so it must be a valid SQL
            ' identifier. Only account, declaration, dedate, bnumber and bkind are required (not
            ' null).
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1),debt decimal (18,9),credit decimal (18,9),acount varchar (50) not null,declaration varchar (250) not null,dedate varchar (20)not null,bnumber int not null,bkind varchar (15) not null,bnote varchar (250),carde varchar(MAX))"
            cmd.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Compares every treetable row's anumber and trimmed aname with the arguments. On a match it
    ''' puts a message naming that row's acom into Label30, shows GroupBox4 in front and focuses
    ''' Button10. It sets nu for a number clash and na for a name clash. The loop does not stop at
    ''' the first match, so the label names the last clashing row. If the load fails, the error is
    ''' shown and neither flag changes.
    ''' </summary>
    Sub namenum(ByVal anumber As String, ByVal aname As String)
        Dim QString As String = "select * from treetable"    'اللصاق بالجدول
        Dim data_set As New DataSet
        Try
            Dim data_adapter As New SqlDataAdapter(QString, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        Dim i As Integer
        For i = 0 To data_set.Tables(0).Rows.Count - 1


            data_row = data_set.Tables(0).Rows(i)
            ' Unlike the name check below, the stored number is not trimmed before the comparison.
            If data_row.Item("anumber") = anumber Then
                Label30.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row.Item("acom")
                GroupBox4.Visible = True
                GroupBox4.BringToFront()
                Button10.Select()
                nu = 1
            End If
            If data_row.Item("aname").ToString.Trim = aname Then
                Label30.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row.Item("acom")
                GroupBox4.Visible = True
                GroupBox4.BringToFront()
                Button10.Select()
                na = 1

            End If
        Next

    End Sub
    ''' <summary>
    ''' Updates the rows of table_name whose acom equals t1, the old name. This lets acom itself be
    ''' renamed in the same statement. Parameters don't follow t-number order: t22 (flength) comes
    ''' after t6, and t1 is last. The two Integer inputs, t22 and t8, are sent as strings. A Nothing
    ''' string becomes "", so no parameter is ever null.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                      ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, _
                      ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                      ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                      ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t1 As String)
        Dim QString As String
        QString = "update " & table_name & " set  anumber = @anumber, aprim = @aprim, acom = @acom, aend = @aend, fraction = @fraction, flength = @flength,tdate = @tdate, cchek = @cchek, firm = @firm, head = @head, emp1 = @emp1, emp2 = @emp2, phon1 = @phon1, phon2 = @phon2, phon3 = @phon3, phon4 = @phon4, fax1 = @fax1, fax2 = @fax2, mob1 = @mob1, mob2 = @mob2, mob3 = @mob3 where acom = @oldacom"
        Dim cmd As New SqlCommand(QString, oCmd.Connection)
        cmd.Parameters.AddWithValue("@anumber", If(t2, ""))
        cmd.Parameters.AddWithValue("@aprim", If(t3, ""))
        cmd.Parameters.AddWithValue("@acom", If(t4, ""))
        cmd.Parameters.AddWithValue("@aend", If(t5, ""))
        cmd.Parameters.AddWithValue("@fraction", If(t6, ""))
        ' For example, a depth of 3 is sent as "3", and SQL Server converts it to the column's
        ' type.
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
        cmd.Parameters.AddWithValue("@oldacom", If(t1, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new account's fraction code into des. With no parent, des is Val(g_number) and
    ''' level1 is 1; g_number "05" gives Val 5, stored as "5", so leading zeros drop. With a parent,
    ''' des is the parent's fraction text followed by g_number unchanged, and level1 is the parent's
    ''' flength plus 1. For example, fraction "12", g_number "3" and flength 2 give "123" and level
    ''' 3.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Dim fathe As String
        Dim QString As String
        Dim data_set As New DataSet
        Dim data_set1 As New DataSet
        ' Starts des at "0", which is what remains if the parent lookup below fails.
        des = 0
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
        Else
            QString = "select * from treetable where acom = @acom"
            Try
                Dim data_adapter As New SqlDataAdapter(QString, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", father_name)
                data_adapter.TableMappings.Add("Table", "treetable")
                data_set = New DataSet
                data_adapter.Fill(data_set)
                Dim data_table As DataTable = data_set.Tables("treetable")


                Dim i As Integer

                ' Takes the last row matching the parent name. If none matches, i is -1, Rows(-1)
                ' throws, and the Catch shows the error with des still "0" and level1 unchanged.
                i = data_set.Tables("treetable").Rows.Count - 1
                data_row = data_set.Tables("treetable").Rows(i)
                num = data_row.Item("anumber")
                pr = data_row.Item("aprim")
                com = data_row.Item("acom")
                en = data_row.Item("aend")
                fffra = data_row.Item("fraction")
                len = data_row.Item("flength")
                adate = data_row.Item("tdate")
                fi = data_row.Item("firm")
                em1 = data_row.Item("head")
                em2 = data_row.Item("emp1")
                em2 = data_row.Item("emp2")
                ' Val reads the leading numeric part of the text, so a blank or DBNull value
                ' (ToString gives "") becomes 0.
                ph1 = Val(data_row.Item("phon1").ToString)
                ph2 = Val(data_row.Item("phon2").ToString)
                ph3 = Val(data_row.Item("phon3").ToString)
                ph4 = Val(data_row.Item("phon4").ToString)
                ph5 = Val(data_row.Item("fax1").ToString)
                ph6 = Val(data_row.Item("fax2").ToString)
                ph7 = Val(data_row.Item("mob1").ToString)
                ph8 = Val(data_row.Item("mob2").ToString)
                ph9 = Val(data_row.Item("mob3").ToString)
                ' The parent's fraction is the prefix that des extends below.
                fathe = data_row.Item("fraction")
                level = data_row.Item("flength")
                level1 = level + 1
                des = fathe & g_number

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the currency list and sets defaults, then gives oCmd its own connection for the update
    ''' helpers and loads the opening voucher rows. With no rows it lists usable accounts and exits
    ''' early. Otherwise it briefly binds controls to data_table to pick up the first row's name and
    ''' rank, stops if urank is lower, fills the grid and lists, and sets command states. The
    ''' bindings are removed on every exit path after they are added, so controls keep their values
    ''' but no longer follow data_table.
    ''' </summary>
    Private Sub Form98_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            ComboBox5.Items.Clear()
            strSQL2 = "select * from currency "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is -1 for an empty currency table, so the loop below adds nothing.
            kk2 = data_set2.Tables(0).Rows.Count - 1

            Dim n As Integer
            For n = 0 To kk2


                data_row2 = data_set2.Tables(0).Rows(n)

                ComboBox5.Items.Add(data_row2.Item("cname"))
            Next

            ComboBox5.Text = bas42

            TextBox6.Text = 1
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            ' oCmd's connection is opened and closed per call inside insert_table and
            ' update_record1.
            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSUD)
            strSQL = "select * from bond1  where bon4 = 'k2' "
            sql_connection = New SqlConnection(CSUD)
            sql_connection.Open()


            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()

            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)

            ' A value of -1 here means no opening voucher exists yet.
            da = data_set.Tables(0).Rows.Count - 1
            lin = da

            If da = -1 Then
                ListBox5.Items.Clear()
                Dim data_set1 As New DataSet
                Dim from1 As String = "1"
                ' AND binds tighter than OR, so the filter means aend = '1' with cchek 0 or 1,
                ' sorted by fraction.
                Dim QString As String = "select * from treetable" _
& " where aend = '" & from1 & "' and cchek = 0 OR aend = '" & from1 & "' and cchek = 1 order by fraction asc"
                Dim data_adapter As New SqlDataAdapter(QString, CSUD)
                data_set1 = New DataSet
                data_adapter.Fill(data_set1)


                Dim f As Integer
                f = data_set1.Tables(0).Rows.Count - 1
                ' The style maps to the empty bond1 table, so the grid shows its styled columns
                ' with no rows.
                Call DisplayResults()
                DataGrid1.DataSource = data_set.Tables(0)
                For i = 0 To f
                    data_row = data_set1.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row.Item("acom"))
                Next
                ' A round_data of 2 keeps adding (Label10/MenuItem7) and deleting
                ' (Label53/MenuItem2) disabled.
                If round_data = 2 Then
                    Label10.Enabled = False
                    MenuItem7.Enabled = False
                    Label53.Enabled = False
                    MenuItem2.Enabled = False
                Else
                    Label10.Enabled = True
                    MenuItem7.Enabled = True
                    Label53.Enabled = True
                    MenuItem2.Enabled = True
                End If

                first = 0

                Label78.Text = user_name
                DomainUpDown1.Text = 1
                Label6.Text = "00.00"
                Label7.Text = "00.00"
                Label8.Text = "00.00"
                Label9.Text = "00.00"
                Me.Cursor = Cursors.Default
                Exit Sub
            End If



            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            ' Binding a DataTable shows its current row, the first one, which is how Label78 and
            ' DomainUpDown1 get that row's bname and brank.
            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
            ComboBox5.DataBindings.Add("text", data_table, "bon8")
            ComboBox5.Text = bas42
            TextBox6.DataBindings.Add("text", data_table, "bon9")
            TextBox6.Text = 1

            ' A user whose urank is below the voucher's rank gets no grid and no command changes;
            ' bindings are dropped before leaving.
            If urank < DomainUpDown1.Text Then
                Me.Cursor = Cursors.Default
                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                ComboBox5.DataBindings.Clear()
                TextBox6.DataBindings.Clear()
                Exit Sub
            End If

            Call DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)
            c = 0
            d = 0
            Label6.Text = "00.00"
            Label7.Text = "00.00"
            Label8.Text = "00.00"
            Label9.Text = "00.00"
            ' Commands start disabled; they are only re-enabled after the mony check below passes.
            Label10.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem2.Enabled = False
            MenuItem7.Enabled = False
            ListBox4.Items.Clear()
            TextBox1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox1.DataBindings.Add("text", data_table, "bnote")
            ' car takes carde from the last row, index da, not from the first.
            data_row = data_set.Tables(0).Rows(da)

            car = data_row.Item("carde")

            ' ListBox3 gets each serial and ListBox4 each account, in grid order, so list index i
            ' matches grid row i.
            For i = 0 To da
                data_row = data_set.Tables(0).Rows(i)
                ListBox3.Items.Add(data_row.Item("serial"))
                ListBox4.Items.Add(data_row.Item("acount"))

            Next

            ' Calls the cell-change handler directly so dependent controls reflect the starting
            ' cell without waiting for user input.
            DataGrid1_CurrentCellChanged(sender, e)


            ' An empty mony shows GroupBox10, focuses Button19 and leaves with every command still
            ' disabled. Otherwise Modify_table is applied three times, each result feeding the
            ' next call.
            If mony = "" Then
                GroupBox10.Visible = True
                Button19.Select()
                Me.Cursor = Cursors.Default
                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                ComboBox5.DataBindings.Clear()
                TextBox6.DataBindings.Clear()
                TextBox1.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                Exit Sub
            Else
                Modify_table(Modify_table(Modify_table(mony)))
            End If
            last = 1

            Label11.Enabled = True
            Label12.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            first = 1
            ' ufbondd controls the delete command pair; ufbondp does the same for
            ' Label12/MenuItem5.
            If ufbondd = 0 Then
                Label53.Enabled = False
                MenuItem2.Enabled = False
            Else
                Label53.Enabled = True
                MenuItem2.Enabled = True
            End If
            If ufbondp = 0 Then
                Label12.Enabled = False
                MenuItem5.Enabled = False
            Else
                Label12.Enabled = True
                MenuItem5.Enabled = True
            End If
            ' With rows present, adding stays off and updating follows ufbondu.
            If lin >= 0 Then
                Label10.Enabled = False
                MenuItem7.Enabled = False

                If ufbondu = 1 Then
                    Label11.Enabled = True
                    MenuItem4.Enabled = True
                Else
                    Label11.Enabled = False
                    MenuItem4.Enabled = False
                End If
            Else
                If ufbonda = 1 Then
                    Label10.Enabled = True
                    MenuItem7.Enabled = True
                Else
                    Label10.Enabled = False
                    MenuItem7.Enabled = False
                End If
                Label11.Enabled = False
                MenuItem4.Enabled = False
                Label53.Enabled = False
                MenuItem2.Enabled = False
            End If
            Me.Cursor = Cursors.Default
            ' Clearing the bindings keeps the displayed values but stops the controls from
            ' tracking data_table's position.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            ComboBox5.DataBindings.Clear()
            TextBox6.DataBindings.Clear()
            TextBox1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1830")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the grid's style with one that shows only bon5 (debit), bon6 (credit), bal1
    ''' (currency), bal2 (equivalent), acount and declaration, in that order. Any other bond1 column
    ''' stays hidden. The style applies only because MappingName equals the bound table's name, so
    ''' both must come from data_set.Tables(0).
    ''' </summary>
    Private Sub DisplayResults()
        Dim TableStyle As New DataGridTableStyle
        Dim acText, dText As New DataGridTextBoxColumn
        Dim margin, CurText, kindText, noteText As New DataGridTextBoxColumn
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        TableStyle.MappingName = data_set.Tables(0).TableName
        TableStyle.BackColor = Color.White
        TableStyle.AlternatingBackColor = Color.Lavender
        TableStyle.ForeColor = Color.Black
        TableStyle.GridLineColor = Color.Silver
        TableStyle.GridLineStyle = DataGridLineStyle.Solid
        TableStyle.HeaderBackColor = Color.WhiteSmoke
        TableStyle.HeaderForeColor = Color.Black
        ' With sorting off, grid rows stay in load order and keep matching the ListBox3/ListBox4
        ' positions.
        TableStyle.AllowSorting = False

        dText.MappingName = "bon5"
        dText.HeaderText = "مدين"
        dText.NullText = ""
        dText.Width = 120
        TableStyle.GridColumnStyles.Add(dText)

        acText.MappingName = "bon6"
        acText.HeaderText = "دائن"
        acText.NullText = ""
        acText.Width = 120
        TableStyle.GridColumnStyles.Add(acText)

        CurText.MappingName = "bal1"
        CurText.HeaderText = "عملة"
        CurText.NullText = ""
        CurText.Width = 85
        TableStyle.GridColumnStyles.Add(CurText)

        margin.MappingName = "bal2"
        margin.HeaderText = "تعادل"
        margin.NullText = ""
        margin.Width = 60
        TableStyle.GridColumnStyles.Add(margin)

        kindText.MappingName = "acount"
        kindText.HeaderText = "الحساب"
        kindText.NullText = ""
        kindText.Width = 205
        TableStyle.GridColumnStyles.Add(kindText)

        noteText.MappingName = "declaration"
        noteText.HeaderText = "البيان"
        noteText.NullText = ""
        noteText.Width = 220
        TableStyle.GridColumnStyles.Add(noteText)


        DataGrid1.TableStyles.Add(TableStyle)
    End Sub

    ''' <summary>
    ''' During an update (updat = 1), closing sets exi and runs the update handler instead of
    ''' closing the form.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        If updat = 1 Then
            exi = 1
            Label11_Click(sender, e)
            Exit Sub
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' The hover handlers underline one command label; moving over Label14 below restores all five
    ''' to bold without underline.
    ''' </summary>
    Private Sub Label10_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label10.MouseMove
        Label10.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label11.MouseMove
        Label11.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label12_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseMove
        Label12.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label13_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseMove
        Label13.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label53_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label53.MouseMove
        Label53.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub


    Private Sub Label14_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseMove
        Label10.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label11.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label12.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label13.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label53.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Writes the chosen item into column 2 of the current grid row and clears and hides the
    ''' picker. It then re-enables the grid and moves the cursor to column 3 of the same row.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim el As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim epi As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(epi, 2) = ListBox1.SelectedItem
        Label26_MouseMove(sender, Nothing)
        TextBox5.Text = ""
        ListBox1.Items.Clear()
        GroupBox2.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        DataGrid1.Focus()
        DataGrid1.CurrentCell = New DataGridCell(epi, 3)
    End Sub

    ''' <summary>
    ''' On entering the list, the first item is selected. With exactly one item it is committed at
    ''' once, in the same way as a double-click. An empty list does nothing.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        Dim el As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim epi As Integer = DataGrid1.CurrentCell.RowNumber
        If ListBox1.Items.Count >= 1 Then

            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1.Item(epi, 2) = ListBox1.SelectedItem
                Label26_MouseMove(sender, Nothing)
                TextBox5.Text = ""
                ListBox1.Items.Clear()
                GroupBox2.Visible = False
                DataGrid1.Enabled = True
                DataGrid1.Focus()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(epi, 3)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter (13) commits the selection and Escape (27) cancels it.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ListBox1_DoubleClick(sender, e)
        End If
        If Asc(e.KeyChar) = 27 Then
            Label25_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Cancels the picker. It hides the picker, sets columns 0 and 1 of the current row to 0,
    ''' blanks column 2, and returns to column 0.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        Label26_MouseMove(sender, Nothing)
        TextBox5.Text = ""
        ListBox1.Items.Clear()
        GroupBox2.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        Dim el As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim epi As Integer = DataGrid1.CurrentCell.RowNumber
        ' The row is read after focus returns to the grid, so these writes target whichever cell
        ' is current at that moment.
        DataGrid1.Item(epi, 0) = 0
        DataGrid1.Item(epi, 1) = 0
        DataGrid1.Item(epi, 2) = ""
        DataGrid1.CurrentCell = New DataGridCell(epi, 0)
    End Sub

    ''' <summary>
    ''' Only asks for confirmation: it shows GroupBox5 with the add question and focuses Button8.
    ''' The voucher is not added here.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        GroupBox5.Visible = True
        Label33.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button8.Select()
    End Sub

    ''' <summary>
    ''' Same pattern for deleting the opening voucher, through GroupBox11 and Button17.
    ''' </summary>
    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click
        GroupBox11.Visible = True
        Label56.Text = "هل أنت متأكد من حذف السند الافتتاحي"
        Button17.Select()
    End Sub

    ''' <summary>
    ''' Each menu item forwards to its label's handler. The load enables each label and menu pair
    ''' together so both routes stay consistent.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Label11_Click(sender, e)
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Label13_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Label20_Click(sender, e)
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Label10_Click(sender, e)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Label53_Click(sender, e)
    End Sub
End Class
