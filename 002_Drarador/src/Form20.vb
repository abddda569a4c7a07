' Manages the single opening-balance journal bond: on load it logs an entry event and reads every
' bond1 row with bkind 'افتتاحي' and bnumber 0. If none exist, it prepares a blank entry and fills
' the account list from treetable. Otherwise it shows those rows in DataGrid1, totals the debit
' and credit columns, computes the balancing difference and enables actions by the user's
' permission flags. The helper routines share the form-level oCmd connection, data_set and
' data_row, so oCmd must be created in Form20_Load before insert_table or update_record1 runs. An
' account picker (GroupBox2/ListBox1) writes a chosen account into the current grid row.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Drawing.Text
Imports System.Security.Cryptography

Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a journal table named table_name, with an identity serial, debt and credit as
    ''' decimal(18,9), and account, description, date, bond number, kind, note and carde columns;
    ''' table_name is placed into the statement exactly as passed, so it must be a usable SQL
    ''' identifier.
    ''' </summary>
    Sub insert_table(ByVal table_name As String)

        ' xcmd borrows oCmd's connection, so the Open here and the Close in Finally control that
        ' shared connection; it must be closed when this method is called or Open throws.
        Dim xcmd As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            xcmd.CommandText = "create table " + table_name + "(serial int not null Identity (1,1),debt decimal (18,9),credit decimal (18,9),acount varchar (50) not null,declaration varchar (250) not null,dedate varchar (20)not null,bnumber int not null,bkind varchar (15) not null,bnote varchar (250),carde varchar(MAX))"
            xcmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure, such as a table of that name already existing, only shows a message;
            ' the method still returns normally, so the caller cannot tell whether the table was
            ' created.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4750")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Reads the whole treetable and checks each row against a proposed account number and name;
    ''' every match shows GroupBox4 naming the clashing account's acom and sets nu (number clash) or
    ''' na (name clash) to 1. The flags are only ever set here, never cleared, so the caller must
    ''' reset them before each check. When several rows match, the label ends up naming the last
    ''' one.
    ''' </summary>
    Sub namenum(ByVal anumber As String, ByVal aname As String)

        Dim strSQL As String
        strSQL = "select * from treetable"
        Dim data_set As New DataSet()
        Dim i As Integer
        Try
            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)

        Catch ex As Exception
            ' If the table cannot be read, the method returns before the scan, leaving nu and na
            ' unchanged, so a failed read looks like no clash.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        For i = 0 To (data_set.Tables(0).Rows.Count - 1)
            data_row = data_set.Tables(0).Rows(i)
            If data_row.Item("anumber") = anumber Then
                Label30.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row.Item("acom")

                GroupBox4.Visible = True
                GroupBox4.BringToFront()
                Button10.Select()
                nu = 1
            End If
            ' Only the stored name is trimmed, so aname must arrive already trimmed or a name with
            ' trailing spaces never matches.
            If data_row.Item("aname").ToString().Trim() = aname Then
                Label30.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row.Item("acom")

                GroupBox4.Visible = True
                GroupBox4.BringToFront()
                Button10.Select()
                na = 1
            End If

        Next

    End Sub

    ''' <summary>
    ''' Rewrites every column of the treetable-style row(s) in table_name whose acom equals t1, the
    ''' account's current name. Arguments do not follow column order: t22 feeds flength and t8 feeds
    ''' cchek, both as integers, while t2..t21 feed the text columns. Any Nothing string is stored
    ''' as an empty string instead of NULL.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t1 As String)

        Dim xcmd As SqlCommand
        Dim strSQL As String

        strSQL = "update " & table_name & " set  anumber = @anumber, aprim = @aprim, acom = @acom, " _
       & "aend = @aend, fraction = @fraction, flength = @flength,tdate = @tdate, cchek = @cchek, firm = @firm, head = @head, emp1 = @emp1, " _
       & "emp2 = @emp2, phon1 = @phon1, phon2 = @phon2, phon3 = @phon3, phon4 = @phon4, fax1 = @fax1, fax2 = @fax2, mob1 = @mob1, mob2 = @mob2, mob3 = @mob3 where acom = @oldacom"

        ' Shares oCmd's connection, so oCmd must already exist, which Form20_Load ensures.
        xcmd = New SqlCommand(strSQL, oCmd.Connection)
        xcmd.Parameters.AddWithValue("@anumber", If(t2, ""))
        xcmd.Parameters.AddWithValue("@aprim", If(t3, ""))
        xcmd.Parameters.AddWithValue("@acom", If(t4, ""))
        xcmd.Parameters.AddWithValue("@aend", If(t5, ""))
        xcmd.Parameters.AddWithValue("@fraction", If(t6, ""))
        xcmd.Parameters.AddWithValue("@flength", t22)
        xcmd.Parameters.AddWithValue("@tdate", If(t7, ""))
        xcmd.Parameters.AddWithValue("@cchek", t8)
        xcmd.Parameters.AddWithValue("@firm", If(t9, ""))
        xcmd.Parameters.AddWithValue("@head", If(t10, ""))
        xcmd.Parameters.AddWithValue("@emp1", If(t11, ""))
        xcmd.Parameters.AddWithValue("@emp2", If(t12, ""))
        xcmd.Parameters.AddWithValue("@phon1", If(t13, ""))
        xcmd.Parameters.AddWithValue("@phon2", If(t14, ""))
        xcmd.Parameters.AddWithValue("@phon3", If(t15, ""))
        xcmd.Parameters.AddWithValue("@phon4", If(t16, ""))
        xcmd.Parameters.AddWithValue("@fax1", If(t17, ""))
        xcmd.Parameters.AddWithValue("@fax2", If(t18, ""))
        xcmd.Parameters.AddWithValue("@mob1", If(t19, ""))
        xcmd.Parameters.AddWithValue("@mob2", If(t20, ""))
        xcmd.Parameters.AddWithValue("@mob3", If(t21, ""))
        ' Matching on the old name lets one statement rename the account (t4 differing from t1);
        ' every row carrying that old acom is updated.
        xcmd.Parameters.AddWithValue("@oldacom", If(t1, ""))

        Try

            oCmd.Connection.Open()
            xcmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4751")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Computes the code (des) and depth (level1) for a new account under father_name. With no
    ''' father, the account is top level: des = Val(g_number) and level1 = 1. Otherwise it loads the
    ''' father row, copies its fields into shared form fields, appends g_number to the father's
    ''' fraction and adds one to its flength.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)

        ' ------- fraction for select anumber -------

        Dim des1 As String
        Dim strsql As String

        Dim data_set As New DataSet()
        Dim data_set2 As New DataSet()
        ' des is cleared first, so a failed father lookup leaves 0 rather than a value from an
        ' earlier call.
        des = 0
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
            Exit Sub
        End If
        strsql = "select * from treetable where acom = @acom"       ' check if father is already exist

        Try
            Dim data_adapter As New SqlDataAdapter(strsql, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acom", father_name)

            ' Mapping the adapter's default "Table" name to "treetable" is what makes the
            ' Tables("treetable") lookups below find the filled table.
            data_adapter.TableMappings.Add("Table", "treetable")
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim data_table = data_set.Tables("treetable")
            Dim da As Integer
            ' If no row has that acom, da is -1 and Rows(-1) throws; the catch below reports it,
            ' leaving des at 0 and level1 unchanged.
            da = data_set.Tables("treetable").Rows.Count - 1
            data_row = data_set.Tables("treetable").Rows(da)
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
            ' ToString turns a DBNull phone into an empty string, which Val reads as 0, so missing
            ' numbers become 0 instead of throwing.
            ph1 = Val(data_row.Item("phon1").ToString())
            ph2 = Val(data_row.Item("phon2").ToString())
            ph3 = Val(data_row.Item("phon3").ToString())
            ph4 = Val(data_row.Item("phon4").ToString())
            ph5 = Val(data_row.Item("fax1").ToString())
            ph6 = Val(data_row.Item("fax2").ToString())
            ph7 = Val(data_row.Item("mob1").ToString())
            ph8 = Val(data_row.Item("mob2").ToString())
            ph9 = Val(data_row.Item("mob3").ToString())

            des1 = data_row.Item("fraction")
            level = data_row.Item("flength")

            level1 = level + 1

            ' The code is text concatenation, not arithmetic: a father fraction "12" with g_number
            ' "3" gives "123", at level father flength + 1.
            des = des1 & g_number

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Logs an exit event for this screen through Insert_record_user; errors are swallowed so a
    ''' logging failure never stops the form from closing.
    ''' </summary>
    Private Sub Form20_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "خروج", "Exit", "سند قيد افتتاحي", "Opening balances bond", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the opening bond and sets up the screen; the two branches below handle no bond yet
    ''' versus an existing one.
    ''' </summary>
    Private Sub Form20_Load(ByVal sender As System.Object,
ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The wait cursor is reset to Default before each Exit Sub and at the end of the
            ' normal path.
            Cursor = Cursors.WaitCursor

            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "دخول", "Open", "سند قيد افتتاحي", "Opening balances bond", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            DateTimePicker1.Value = Now()
            DateTimePicker2.Value = Now()


            ' oCmd is created here and is the shared connection that insert_table and
            ' update_record1 depend on.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            strSQL = "select * from bond1 where bkind = 'افتتاحي' and bnumber = 0 "
            sql_connection = New SqlConnection(CSUD)
            sql_connection.Open()
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)

            ' da is the last row index, so -1 means no opening bond has been saved yet.
            da = data_set.Tables(0).Rows.Count - 1
            lin = da
            ' New-bond branch: the grid is bound to the empty result and only the account list,
            ' totals and action switches are prepared.
            If da = -1 Then

                ListBox5.Items.Clear()

                Dim strsql1 As String
                Dim data_set1 As New DataSet()
                Dim i1 As Integer
                Dim jk1 As String


                jk1 = "1"
                ' SQL evaluates AND before OR, so this selects rows with aend '1' and cchek either
                ' 0 or 1, returned in fraction order.
                strsql1 = "select * from treetable where aend = '" & jk1 & "' and cchek = 0 OR aend = '" & jk1 & "' and cchek = 1 order by fraction asc"
                Dim data_adapter1 As New SqlDataAdapter(strsql1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)

                i1 = data_set1.Tables(0).Rows.Count - 1

                DisplayResults()

                DataGrid1.DataSource = data_set.Tables(0)

                For i = 0 To i1

                    data_row = data_set1.Tables(0).Rows(i)

                    ' The account equal to bas578 is left out of the selectable list.
                    If data_row.Item("acom") = bas578 Then
                    Else
                        ListBox5.Items.Add(data_row.Item("acom"))
                    End If

                Next

                ' round_data = 2 disables both add (Label10/MenuItem7) and delete
                ' (Label53/MenuItem2); any other value enables both.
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
                ' first = 0 marks the new-bond state; the existing-bond path sets it to 1.
                first = 0

                Label78.Text = user_name

                DomainUpDown1.Text = "1"

                Label6.Text = "00.00"
                Label7.Text = "00.00"
                Label8.Text = "00.00"
                Label9.Text = "00.00"

                Cursor = Cursors.Default
                Exit Sub
            End If

            If da >= 0 Then
                data_row = data_set.Tables(0).Rows(da)
                ' old_orderz keeps orderz from the last row of the loaded bond.
                old_orderz = data_row.Item("orderz")
            End If
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            ' These bindings show bname and brank from the table's current row; they are cleared
            ' once the values have been read.
            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")

            ' If urank compares below the bond's stored rank, setup stops here, leaving the grid
            ' unfilled and every later step skipped.
            If urank < DomainUpDown1.Text Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)

            c = 0
            d = 0
            Label6.Text = "00.00"
            Label7.Text = "00.00"
            Label8.Text = "00.00"
            Label9.Text = "00.00"

            ' Add, delete and related menus start disabled for an existing bond; the permission
            ' checks further down decide which ones come back on.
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

            data_row = data_set.Tables(0).Rows(da)
            ' car takes carde from the last row of the bond.
            car = data_row.Item("carde")

            ' ListBox3 and ListBox4 receive serials and accounts in grid order, so list index i
            ' matches grid row i.
            For i = 0 To da

                data_row = data_set.Tables(0).Rows(i)
                ListBox3.Items.Add(data_row.Item("serial"))
                ListBox4.Items.Add(data_row.Item("acount"))
            Next

            c = 0
            d = 0
            ' Grid columns 0 and 1 are debt and credit, the order set by DisplayResults, so c
            ' totals debits and d totals credits.
            For i = 0 To da

                c = c + Val(DataGrid1.Item(i, 0))
                d = d + Val(DataGrid1.Item(i, 1))
            Next

            ProgressBar1.Value = 40
            If c > 0 Then
                Label6.Text = CDbl(Format(c, countn))
            Else : Label6.Text = 0
            End If

            If d > 0 Then
                Label7.Text = CDbl(Format(d, countn))
            Else : Label7.Text = 0
            End If

            ' The difference goes on the smaller side so the bond balances: with c = 500 and d =
            ' 300, Label9 shows 200 and Label8 shows 0; with c = 300 and d = 500, Label8 shows 200
            ' (negated) and Label9 shows 0; equal totals show "00.00" on both.
            If (c - d) > 0 Then

                Label9.Text = CDbl(Format((c - d), countn))

                Label8.Text = 0

            ElseIf (c - d) < 0 Then

                Label8.Text = Format((c - d), countn) * (-1)

                Label9.Text = 0

            Else
                Label8.Text = "00.00"
                Label9.Text = "00.00"

            End If
            ProgressBar1.Value = 60
            ' Each grand total adds the side's sum to its balancing amount, so in the 500/300
            ' example both Label58 and Label59 show 500.
            Label58.Text = Val(Label6.Text) + Val(Label8.Text)
            Label59.Text = Val(Label7.Text) + Val(Label9.Text)

            ' With no mony set, GroupBox10 is shown and loading stops before the permission
            ' switches and the binding cleanup below.
            If mony = "" Then
                GroupBox10.Visible = True
                GroupBox10.BringToFront()
                Button19.Select()
                Cursor = Cursors.Default
                Exit Sub
            End If



            Modify_table(Modify_table(Modify_table(mony)))
            last = 1

            Label11.Enabled = True
            Label12.Enabled = True
            MenuItem4.Enabled = True

            MenuItem5.Enabled = True
            first = 1


            ' Each permission flag of 0 turns off its action: ufbonda (also demo = 1 or round_data
            ' = 2) controls Label10/MenuItem7, ufbondd controls Label53/MenuItem2, ufbondu
            ' controls Label11/MenuItem4, and ufbondp controls Label12/MenuItem5.
            If ufbonda = 0 Or demo = 1 Or round_data = 2 Then
                Label10.Enabled = False
                MenuItem7.Enabled = False
            End If

            If ufbondd = 0 Or round_data = 2 Then
                Label53.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ufbondu = 0 Or round_data = 2 Then
                Label11.Enabled = False
                MenuItem4.Enabled = False
            Else : Label11.Enabled = True
                MenuItem4.Enabled = True

            End If

            If ufbondp = 0 Then
                Label12.Enabled = False
                MenuItem5.Enabled = False
            Else : Label12.Enabled = True
                MenuItem5.Enabled = True

            End If


            Cursor = Cursors.Default


            ' Removing the bindings leaves the loaded values in the controls but stops them
            ' following the table's current row.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1830")
        End Try


    End Sub

    ''' <summary>
    ''' Rebinds DataGrid1 to data_set.Tables(0) with a style that shows only four columns: debt,
    ''' credit, acount and declaration. That order fixes grid column indices 0–3, which the totals
    ''' in Form20_Load and the picker handlers (column 2 is the account) rely on.
    ''' </summary>
    Private Sub DisplayResults()

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim ts As New DataGridTableStyle
        ' A DataGrid applies a table style only when its MappingName equals the bound table's
        ' name, so it is taken from the table itself.
        ts.MappingName = data_set.Tables(0).TableName
        ts.BackColor = Color.White
        ts.AlternatingBackColor = Color.Lavender
        ts.ForeColor = Color.Black
        ts.GridLineColor = Color.Silver
        ts.GridLineStyle = DataGridLineStyle.Solid
        ts.HeaderBackColor = Color.WhiteSmoke
        ts.HeaderForeColor = Color.Black
        ts.AllowSorting = False

        Dim ns1 As New DataGridTextBoxColumn
        ns1.MappingName = "debt"
        ns1.HeaderText = "مدين"
        ns1.NullText = ""
        ns1.Width = 130
        ts.GridColumnStyles.Add(ns1)

        Dim ns2 As New DataGridTextBoxColumn
        ns2.MappingName = "credit"
        ns2.HeaderText = "دائن"
        ns2.NullText = ""
        ns2.Width = 130
        ts.GridColumnStyles.Add(ns2)

        Dim ns3 As New DataGridTextBoxColumn
        ns3.MappingName = "acount"
        ns3.HeaderText = "الحساب"
        ns3.NullText = ""
        ns3.Width = 230
        ts.GridColumnStyles.Add(ns3)

        Dim ns4 As New DataGridTextBoxColumn
        ns4.MappingName = "declaration"
        ns4.HeaderText = "البيان"
        ns4.NullText = ""
        ns4.Width = 280
        ts.GridColumnStyles.Add(ns4)

        DataGrid1.TableStyles.Add(ts)

    End Sub
    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' Hovering a command label underlines it; Label14's MouseMove sets all five back to plain
    ''' bold.
    ''' </summary>
    Private Sub Label10_MouseMove(sender As Object, e As MouseEventArgs) Handles Label10.MouseMove
        Label10.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label11_MouseMove(sender As Object, e As MouseEventArgs) Handles Label11.MouseMove
        Label11.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label12_MouseMove(sender As Object, e As MouseEventArgs) Handles Label12.MouseMove
        Label12.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label13_MouseMove(sender As Object, e As MouseEventArgs) Handles Label13.MouseMove
        Label13.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub
    Private Sub Label53_MouseMove(sender As Object, e As MouseEventArgs) Handles Label53.MouseMove
        Label53.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label14_MouseMove(sender As Object, e As MouseEventArgs) Handles Label14.MouseMove

        Label10.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold)
        Label11.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold)
        Label12.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold)
        Label13.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold)
        Label53.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Commits the picked account into column 2 of the grid's current row, closes the picker,
    ''' re-enables the grid and moves the cursor to column 3 so the description can be typed next.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick

        Dim col1 As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row1 As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(row1, 2) = ListBox1.SelectedItem
        Label26_MouseMove(sender, Nothing)
        TextBox5.Text = ""
        ListBox1.Items.Clear()
        GroupBox2.Visible = False
        DataGrid1.Enabled = True

        DataGrid1.Focus()
        DataGrid1.Focus()


        DataGrid1.CurrentCell = New DataGridCell(row1, 3)

    End Sub

    ''' <summary>
    ''' On entering the list the first item is pre-selected; when exactly one account matches, it is
    ''' committed at once, exactly as a double-click would.
    ''' </summary>
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        Dim col1 As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row1 As Integer = DataGrid1.CurrentCell.RowNumber

        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                DataGrid1.Item(row1, 2) = ListBox1.SelectedItem
                Label26_MouseMove(sender, Nothing)
                TextBox5.Text = ""
                ListBox1.Items.Clear()
                GroupBox2.Visible = False
                DataGrid1.Enabled = True

                DataGrid1.Focus()
                DataGrid1.Focus()


                DataGrid1.CurrentCell = New DataGridCell(row1, 3)


            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter commits the selection the same way as a double-click; Escape cancels through
    ''' Label25_Click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Label25_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Cancelling the picker also clears the current row: debt and credit are set to 0 and the
    ''' account to empty, and the cursor returns to column 0.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        Label26_MouseMove(sender, Nothing)
        TextBox5.Text = ""
        ListBox1.Items.Clear()
        GroupBox2.Visible = False
        DataGrid1.Enabled = True

        DataGrid1.Focus()
        Dim col1 As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row1 As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(row1, 0) = 0

        DataGrid1.Item(row1, 1) = 0
        DataGrid1.Item(row1, 2) = ""
        DataGrid1.CurrentCell = New DataGridCell(row1, 0)

    End Sub


    ''' <summary>
    ''' Adding goes through a confirmation panel (GroupBox5) with Button8 focused, rather than
    ''' saving directly.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

        GroupBox5.Visible = True
        GroupBox5.BringToFront()
        Label33.Text = "هل تريد بالتأكيد إضافة هذا السند"
        Button8.Select()

    End Sub


    ''' <summary>
    ''' Deleting the opening bond likewise asks first through GroupBox11, with Button17 focused.
    ''' </summary>
    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click

        GroupBox11.Visible = True
        GroupBox11.BringToFront()
        Label56.Text = "هل أنت متأكد من حذف السند الافتتاحي"
        Button17.Select()
    End Sub

    ''' <summary>
    ''' Each menu item forwards to its label handler, so the menu and the clickable label run the
    ''' same code and share the same enabled state.
    ''' </summary>
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        Label11_Click(sender, e)
    End Sub

    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        Label13_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Label20_Click(sender, e)
    End Sub

    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        Label10_Click(sender, e)
    End Sub

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Label53_Click(sender, e)
    End Sub

End Class
