' Implements the double-entry voucher screen's startup and its database helpers. The load handler
' fills the ComboBox19 list and reads the voucher rows of kind 'قيد ' to find the highest voucher
' number. It then opens either the voucher passed in through Module1.number or the next number,
' and totals its debit and credit lines. It also proposes the next order number from the history
' table. The helpers create a ledger table, look up a parent account's fraction and level for a
' new child account, flag duplicate account numbers and names, and rewrite an account row. The
' form-level fields they share are oCmd, data_row, nu, na, des and level1.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing
Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a ledger table named by table_name: an identity serial primary key starting at 1,
    ''' then fixed columns plus acunt1 to acunt20, all varchar(350). If the table already exists or
    ''' the name is rejected, the server error is shown in a message box and nothing is created. The
    ''' method replaces the form's oCmd with a new connection, so update_record1 later runs on that
    ''' connection.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        ' Finally closes the connection on success and on failure, which leaves oCmd reusable by
        ' the next helper that opens it.
        Try
            oCmd.Connection.Open()
            cmd.CommandText = "create table " + table_name + _
              "(serial int not null Identity (1,1) primary key,debt varchar (350)," + _
              "credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null," + _
              "dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350)," + _
              "carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350)," + _
              "acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350)," + _
              "acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350)," + _
              "acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350)," + _
              "acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            cmd.ExecuteNonQuery()
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A1726")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole treetable and checks it against a proposed account number and name. Each
    ''' clash writes the owning account (acom) into Label2, shows GroupBox5 and focuses Button11. A
    ''' number clash sets nu to 1 and a name clash sets na to 1. The flags are only ever set to 1
    ''' here and never cleared, so the caller must reset them before calling.
    ''' </summary>
    Public Sub namenum(ByVal anumber As String, ByVal aname As String)
        Dim sSQL As String = "select * from treetable"
        Dim dataSet1 As New DataSet()
        Try
            Dim dataAdapter1 As New SqlDataAdapter(sSQL, Module1.CSUD)
            dataAdapter1.TableMappings.Add("Table", "treetable")
            dataSet1 = New DataSet()
            dataAdapter1.Fill(dataSet1)
        Catch exc As Exception
            MessageBox.Show(exc.Message)
            ' Label56_Click then stops as on a used number, and no account is added unchecked.
            nu = 1
            Exit Sub
        End Try
        ' rowCount is -1 for an empty table, so both loops are skipped and neither flag is set.
        Dim rowCount As Integer = (dataSet1.Tables("treetable").Rows.Count - 1)
        For i = 0 To rowCount
            data_row = dataSet1.Tables("treetable").Rows(i)
            ' The number is compared untrimmed, while the name below is trimmed first. A stored
            ' "12" matches "12" but not "12 ".
            If data_row("anumber") = anumber Then
                Label2.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " + data_row("acom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Me.Button11.Select()
                nu = 1

            End If
        Next
        ' The second pass runs even after a number clash, so both flags can come out set and
        ' Label2 keeps the message from the last match found.
        For i = 0 To rowCount
            data_row = dataSet1.Tables("treetable").Rows(i)
            If data_row("aname").ToString.Trim = aname Then
                Label2.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " + data_row("acom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Me.Button11.Select()
                na = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rewrites every detail column of the treetable-style row whose acom equals t1, the old
    ''' account name, so a rename is possible by passing the new name in t4. The argument order does
    ''' not follow the column order. t22 goes to flength, t8 to cchek, t23 to depo and t24 to
    ''' credeb, and t1 comes last as the key.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t1 As String)
        Dim sSQL As String = "update " + table_name + " set  anumber = @anumber, aprim = @aprim, acom = @acom, aend = @aend, fraction = @fraction, flength = @flength" + _
        ",tdate = @tdate, cchek = @cchek, firm = @firm" + _
        ", head = @head, emp1 = @emp1, emp2 = @emp2, phon1 = @phon1" + _
        ", phon2 = @phon2, phon3 = @phon3, phon4 = @phon4, fax1 = @fax1" + _
         ", fax2 = @fax2, mob1 = @mob1, mob2 = @mob2, mob3 = @mob3, depo = @depo, credeb = @credeb where acom = @old_acom"

        ' The command reuses oCmd.Connection, so oCmd must already hold a connection, as set by
        ' Form3_Load or insert_table.
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        ' If(tX, "") sends an empty string instead of Nothing. AddWithValue cannot infer a type
        ' from Nothing, and the column would otherwise get DBNull.
        cmd.Parameters.AddWithValue("@anumber", If(t2, ""))
        cmd.Parameters.AddWithValue("@aprim", If(t3, ""))
        cmd.Parameters.AddWithValue("@acom", If(t4, ""))
        cmd.Parameters.AddWithValue("@aend", If(t5, ""))
        cmd.Parameters.AddWithValue("@fraction", If(t6, ""))
        ' The integer arguments are sent as strings to match the text columns. For example, t22 =
        ' 3 is stored as "3".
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
        ' @old_acom is matched against acom. Every row sharing that name is updated, and if none
        ' match, nothing changes and no error is raised.
        cmd.Parameters.AddWithValue("@old_acom", If(t1, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Computes des, the code of a new account, and level1, its depth in the tree. A root account
    ''' (empty father_name) gets des = Val(g_number) and level 1. For example, g_number "3" gives
    ''' des 3.
    ''' </summary>
    Public Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Try
            Dim sSQL1, sSQL2 As String
            Dim dataSet1 As New DataSet()
            Dim dataSet2 As New DataSet()
            des = 0
            If father_name = "" Then
                des = Val(g_number)

                level1 = 1
            Else

                ' For a child account, the parent is looked up by name. Its details are copied
                ' into the form fields (num, pr, com, depo, fkin and the phone fields) for use
                ' elsewhere on the form.
                sSQL2 = "select * from treetable where acom = @acom"
                Dim dataAdapter2 As New SqlDataAdapter(sSQL2, Module1.CSUD)
                dataAdapter2.SelectCommand.Parameters.AddWithValue("@acom", father_name)
                dataAdapter2.TableMappings.Add("Table", "treetable")
                dataSet1 = New DataSet()
                dataAdapter2.Fill(dataSet1)
                Dim data_table1 As DataTable = dataSet1.Tables("treetable")
                Dim rowCount As Integer = (dataSet1.Tables("treetable").Rows.Count - 1)
                ' The last matching row is used. If the parent name is not found, Rows(-1) throws
                ' and the catch shows the message, leaving des at 0.
                data_row = dataSet1.Tables("treetable").Rows(rowCount)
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
                sSQL1 = data_row("fraction")
                level = data_row("flength")
                ' A child sits one level below its parent. Its code is the parent's fraction text
                ' with g_number appended, then read as a number. For example, fraction "12" with
                ' g_number "5" gives Val("125") = 125, and flength 2 gives level1 3.
                level1 = level + 1
                des = Val(sSQL1 + g_number)
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1992")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the voucher screen in a fixed order: lookups, column definitions, a first query to
    ''' find the number range, the voucher to show, a second query for its lines, then totals and
    ''' the next order number.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateTimePicker1.Value = new_date
        DateTimePicker2.Value = new_date
        ' Switches typing to the second installed input language when more than one exists.
        ' Otherwise the current language is kept.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = _
            InputLanguage.InstalledInputLanguages(1)
        End If


        Dim sSQL As String
        Dim sFields As String
        Dim r As DataRow

        ' Only mklfa rows with mklfa8 = 1 are listed, sorted by mklfa2. A blank entry is put first
        ' so that no choice is possible, but only when at least one row exists.
        query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
        data_adapter20 = New SqlDataAdapter(query20, Module1.CSUD)
        data_set20 = New DataSet()
        data_adapter20.Fill(data_set20)
        kk20 = data_set20.Tables(0).Rows.Count - 1
        ComboBox19.Items.Clear()
        For i = 0 To kk20
            data_row20 = data_set20.Tables(0).Rows(i)
            If i = 0 Then
                ComboBox19.Items.Add("")
            End If
            ComboBox19.Items.Add(data_row20("mklfa2"))
        Next
        ' Refresh the table shown on the form.
        Me.Refresh()

        ' oCmd gets a fresh connection, which update_record1 and similar calls rely on later.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        ' Each AddField call registers a grid field with a display name, a database column, a
        ' quote string and two flags. The order here is the column order of the SELECT built from
        ' m_FieldInfos.
        AddField("serial ", "serial", "", True, False, HorizontalAlignment.Center)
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
        AddField("bname ", "bname", "", True, False, HorizontalAlignment.Center)
        AddField("brank ", "brank", "", True, False, HorizontalAlignment.Center)
        AddField("bon1 ", "bon1", "", True, False, HorizontalAlignment.Center)
        AddField("carde ", "carde", "", True, False, HorizontalAlignment.Center)
        ' Initialize the control.
        InitializeForm(" ", Module1.CSUD, "from bond1", "where bond1.bkind = 'قيد ' ", "", "order by bnumber asc")
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        ' Build the SELECT statement.

        Dim field_info As FieldInfo
        sFields = ""
        ' Each field adds ",name" and, when the display name differs, an alias. Substring(1) then
        ' drops the leading comma. For example, fields serial and acount give "select
        ' serial,acount".
        For Each field_info In m_FieldInfos
            sFields = sFields & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                sFields = sFields & "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        sFields = "select " & sFields.Substring(1)

        sSQL = sFields _
         & " " & m_FromClause _
         & " " & m_JoinClause _
         & " " & m_GroupBy _
         & " " & m_OrderBy

        ' Copy the data using data adapter and data set.
        Dim conn As New SqlConnection(m_ConnectString)
        conn.Open()
        data_adapter = New SqlDataAdapter(sSQL, m_ConnectString)
        data_set = New DataSet()
        data_adapter.Fill(data_set)
        conn.Close()
        ' Display the results.
        DisplayResults()

        data_table = data_set.Tables(0)

        ' da is the last row index. With no vouchers, k and h start at 0, so the default new
        ' number becomes 1.
        da = data_set.Tables(0).Rows.Count - 1
        If da = -1 Then
            k = 0
            h = 0
        Else
            Label13.Enabled = True
            Label15.Enabled = True
            ' Rows are ordered by bnumber ascending. The last row gives k, the highest number,
            ' kept in h. The first row gives s, the lowest, which is raised from 0 to 1.
            data_row = data_set.Tables(0).Rows(da)
            k = data_row("bnumber")
            h = k
            data_row = data_set.Tables(0).Rows(0)
            s = data_row("bnumber")
            If s = 0 Then s = 1
        End If

        ' The action labels and menu items start disabled. The branches below enable only what the
        ' user's permissions allow.
        Label20.Enabled = False
        Label24.Enabled = False
        Label25.Enabled = False
        Label26.Enabled = False
        MenuItem2.Enabled = False
        MenuItem3.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False
        MenuItem7.Enabled = False


        ' A non-empty Module1.number means another screen asked to open an existing voucher. The
        ' filter quotes the number and doubles any apostrophe in it.
        If Module1.number <> "" Then
            TextBox1.Text = Module1.number
            InitializeForm(" ", Module1.CSUD, "from bond1", "where bond1.bkind = 'قيد ' and bond1.bnumber = '" & Replace(Modify_num(Module1.number), "'", "''") & "'", "", "")
            roro = Modify_num(Module1.number)
            first = 1
            ' The navigation labels follow the voucher's position in the range. On the last
            ' voucher, Label13/15 stay on and Label14/16 go off. On voucher 1 the reverse holds,
            ' and in between all four are on. When the highest number is 1 (h = 1), the only
            ' voucher disables both directions.
            If CDbl(Module1.number) = k Then
                Label15.Enabled = True
                Label13.Enabled = True
                Label14.Enabled = False
                Label16.Enabled = False
                If h = 1 Then
                    Label15.Enabled = False
                    Label13.Enabled = False
                End If
            ElseIf CDbl(Module1.number) = 1 Then
                Label15.Enabled = False
                Label13.Enabled = False
                Label14.Enabled = True
                Label16.Enabled = True
            Else
                Label15.Enabled = True
                Label13.Enabled = True
                Label14.Enabled = True
                Label16.Enabled = True
            End If


            ' k becomes the next free number. Clearing Module1.number stops a later load from
            ' reopening the same voucher, and come = 2 marks this screen as viewing an existing
            ' voucher.
            k = k + 1
            Module1.number = ""
            come = 2
            Label20.Enabled = False
            MenuItem7.Enabled = False
            ' Each permission value from Module1 is tested as a number. Zero disables the matching
            ' action, and any other value enables it.
            If CDbl(Module1.ubondd) = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            Else
                Label24.Enabled = True
                MenuItem2.Enabled = True
            End If
            If CDbl(Module1.ubondu) = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            Else
                Label25.Enabled = True
                MenuItem4.Enabled = True
            End If
            If CDbl(Module1.ubondp) = 0 Then
                Label17.Enabled = False
                MenuItem9.Enabled = False
            Else
                Label17.Enabled = True
                MenuItem9.Enabled = True
            End If
            Label26.Enabled = True
        Else
            ' Without a number passed in, round_data = 2 shows the last voucher k and any other
            ' value shows k + 1, a new number. For example, with highest voucher 41, a new voucher
            ' gets 42. come = 1 marks this path.
            If Module1.round_data = 2 Then
                TextBox1.Text = k
            Else
                TextBox1.Text = k + 1
            End If

            k = Val(TextBox1.Text)
            InitializeForm(" ", Module1.CSUD, "from bond1", "where bond1.bkind = 'قيد ' and bond1.bnumber = '" & Modify_num(k) & "'", "", "")
            come = 1
            ' Demo mode disables Label20 and MenuItem7 even when ubonda allows them.
            If (CDbl(Module1.ubonda) = 0) Or (Module1.demo = 1) Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If CDbl(Module1.ubondd) = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If CDbl(Module1.ubondu) = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If CDbl(Module1.ubondp) = 0 Then
                Label17.Enabled = False
                MenuItem9.Enabled = False
            End If
        End If
        ' The SELECT is rebuilt from the current clause fields. Its rows become the voucher's
        ' lines in data_set3, which the grid and totals below use.
        Dim data_set3 As New DataSet()
        Dim sFields2 As String
        Dim r2 As DataRow

        ' Build the SELECT statement.


        sFields2 = ""
        For Each field_info In m_FieldInfos
            sFields2 = sFields2 & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                sFields2 = sFields2 & "as [" & field_info.DisplayName & "]"
            End If
        Next field_info
        sFields2 = "select " & sFields2.Substring(1)

        sSQL = sFields2 _
         & " " & m_FromClause _
         & " " & m_JoinClause _
         & " " & m_GroupBy _
         & " " & m_OrderBy

        ' Copy the data using data adapter and data set.
        Dim conn2 As New SqlConnection(m_ConnectString)
        conn2.Open()
        Dim data_adapter4 As New SqlDataAdapter(sSQL, m_ConnectString)
        data_adapter4.Fill(data_set3)
        conn2.Close()
        ' Display the results.
        DisplayResults()
        ' Initialize the controls to display the data.

        DataGrid1.DataSource = data_set3.Tables(0)
        ' Later binding calls on this form use Data_table, so it must point at the current
        ' voucher's lines.
        Data_table = data_set3.Tables(0)

        ' Initialize the text box controls' data bindings.
        DateTimePicker1.DataBindings.Clear()

        Label78.Text = user_name

        DomainUpDown1.Text = "1"
        xxxl = 1
        ' lin = -1 and xxxl = 1 describe an empty voucher. lin is updated to the last line index
        ' once lines are loaded.
        lin = -1
        Dim k1 As Integer = data_set3.Tables(0).Rows.Count - 1
        ' With no lines, the code jumps to label 1. Bindings, list boxes and totals are skipped,
        ' but the round_data check and the order number still run.
        If k1 < 0 Then GoTo 1
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        ' The name and rank are bound so the first line's bname and brank appear in Label78 and
        ' DomainUpDown1. They are unbound again after the totals.
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")


        If (CDbl(Module1.ubonda) = 0) Or (Module1.demo = 1) Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If

        If CDbl(Module1.ubondd) = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If

        If CDbl(Module1.ubondu) = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If CDbl(Module1.ubondp) = 0 Then
            Label17.Enabled = False
            MenuItem9.Enabled = False
        End If

        ' When Module1.urank compares below the voucher's rank now shown in DomainUpDown1, the
        ' line details and totals are not loaded.
        If Module1.urank < DomainUpDown1.Text Then
            GoTo 1
        End If

        DisplayResults()

        ' Initialize the controls to display the data.

        DataGrid1.DataSource = data_set3.Tables(0)

        ' Initialize the text box controls' data bindings.

        If k1 < 0 Then
            Label26_Click(sender, e)
            Exit Sub
        End If
        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()

        ' These temporary bindings copy the first line's date, note, order number and bon1 value
        ' into the controls. old_orderz keeps that order number before TextBox8 is overwritten at
        ' the end.
        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")

        TextBox2.DataBindings.Add("text", data_table, "bnote")
        TextBox8.DataBindings.Add("text", data_table, "orderz")
        old_orderz = TextBox8.Text

        ComboBox19.DataBindings.Add("text", data_table, "bon1")
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()

        old_number = Val(TextBox1.Text)
        If k1 < 0 Then
            updat = 0
            Label17.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            MenuItem2.Enabled = False
            MenuItem4.Enabled = False
            MenuItem9.Enabled = False
        End If
        ' ListBox3 and ListBox4 receive the serial and account of each line in row order, so the
        ' same index refers to the same line in both lists.
        For i = 0 To k1

            data_row = data_set3.Tables(0).Rows(i)


            Dim numb As String = data_row("bnumber")
            Dim serial As String = data_row("serial")
            Dim acount As String = data_row("acount")
            ListBox3.Items.Add(data_row("serial"))
            ListBox4.Items.Add(data_row("acount"))

        Next
        lin = k1
        f = DataGrid1.VisibleRowCount
        c = 0
        d = 0
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' Grid columns 0 and 1 are debt and credit, in the order DisplayResults adds them. For
        ' example, debts 500 and 300 with credit 200 give c = 800 and d = 200.
        For i = 0 To k1
            c = c + DataGrid1.Item(i, 0)
            d = d + DataGrid1.Item(i, 1)
        Next
        Label9.Text = (Format(c, "###,###"))
        Label10.Text = (Format(d, "###,###"))
        ' Only one difference label is filled. With c = 800 and d = 200, Label11 shows "600". With
        ' c = 200 and d = 800, Label12 shows "-600", because the sign is kept. Equal totals show
        ' "00.00" in both.
        If c - d > 0 Then
            Label11.Text = (Format(c - d, "###,###"))
        ElseIf c - d < 0 Then
            Label12.Text = (Format(c - d, "###,###"))
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If
        ' The bindings are removed so that changes typed into these controls no longer follow or
        ' write to the bound rows.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        TextBox2.DataBindings.Clear()
        TextBox8.DataBindings.Clear()
        ComboBox19.DataBindings.Clear()
        DateTimePicker1.DataBindings.Clear()
1:      If Module1.round_data = 2 Then
            Label20.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            Label26.Enabled = False
            MenuItem2.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
        End If
        ' The next order number is the highest history.bar plus 1, or 1 when history is empty. For
        ' example, bar 57 gives 58. It replaces the order number shown from the voucher.
        query69 = "select top 1 * from history order by bar DESC"
        data_adapter69 = New SqlDataAdapter(query69, Module1.CSUD)
        data_set69 = New DataSet()
        data_adapter69.Fill(data_set69)
        kk69 = data_set69.Tables(0).Rows.Count - 1
        If kk69 >= 0 Then
            data_row69 = data_set69.Tables(0).Rows(kk69)
            orderz = data_row69("bar")
            orderz = orderz + 1
        Else
            orderz = 1
        End If
        TextBox8.Text = orderz
    End Sub

    ''' <summary>
    ''' Binds DataGrid1 to data_set's first table and replaces its styles with one style of four
    ''' columns: debt, credit, account and declaration. With a table style in place, the other
    ''' selected fields stay hidden.
    ''' </summary>
    Private Sub DisplayResults() ' For grid display
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)
        Dim dgts1 As New _
         DataGridTableStyle
        ' The style applies only when MappingName equals the bound table's name, so it is taken
        ' from the table itself.
        dgts1.MappingName = _
            data_set.Tables(0).TableName
        '  Modify the appearance of the table
        dgts1.BackColor = Color.White
        dgts1.AlternatingBackColor = Color.Lavender
        dgts1.ForeColor = Color.Black
        dgts1.GridLineColor = Color.Silver
        dgts1.GridLineStyle = DataGridLineStyle.Solid
        dgts1.HeaderBackColor = Color.WhiteSmoke
        dgts1.HeaderForeColor = Color.Black
        ' Sorting is turned off so that the row order matches the indexes used for ListBox3,
        ' ListBox4 and the debt/credit totals.
        dgts1.AllowSorting = False
        dgts1.RowHeaderWidth = 25
        '  Modify columns of the table to add headings and
        'setwidth
        Dim dgtbcs1 As _
           New DataGridTextBoxColumn
        dgtbcs1.MappingName = "debt"
        dgtbcs1.HeaderText = "مدين"
        dgtbcs1.NullText = ""
        dgtbcs1.Width = 100

        dgts1.GridColumnStyles.Add(dgtbcs1)

        Dim dgtbcs2 As _
            New DataGridTextBoxColumn
        dgtbcs2.MappingName = "credit"
        dgtbcs2.HeaderText = "دائن "
        dgtbcs2.NullText = ""
        dgtbcs2.Width = 100

        dgts1.GridColumnStyles.Add(dgtbcs2)

        Dim dgtbcs3 As _
            New DataGridTextBoxColumn
        dgtbcs3.MappingName = "acount"
        dgtbcs3.HeaderText = "الحساب"
        dgtbcs3.NullText = ""
        dgtbcs3.Width = 180

        dgts1.GridColumnStyles.Add(dgtbcs3)

        Dim dgtbcs4 As _
            New DataGridTextBoxColumn

        dgtbcs4.MappingName = "declaration"
        dgtbcs4.HeaderText = "البيان"
        dgtbcs4.NullText = ""
        dgtbcs4.Width = 340
        dgtbcs4.Alignment = HorizontalAlignment.Left
        ' The declaration column edits in a multiline, word-wrapping text box that turns typed
        ' letters to upper case. The empty Format shows values as stored.
        dgtbcs4.TextBox.Enabled = True
        dgtbcs4.TextBox.Multiline = True
        dgtbcs4.TextBox.WordWrap = True
        dgtbcs4.Format = ""
        dgtbcs4.FormatInfo = Nothing
        dgtbcs4.TextBox.CharacterCasing = CharacterCasing.Upper ' بكتابة الحرف الكبير لجميع الاحرف
        dgts1.GridColumnStyles.Add(dgtbcs4)

        DataGrid1.TableStyles.Add(dgts1)

    End Sub

End Class
