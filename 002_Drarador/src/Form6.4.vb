' Prepares Form6 on load. Lookup combo boxes are filled from drarador026 and mklfa, a field list
' is declared with AddField, and bond3 rows of one fixed bkind are read twice. The first read
' covers every bnumber to find the lowest and highest. The second read is for the single bnumber
' taken from the shared variable number, or from TextBox1 after Label26_Click. That second read
' drives the grid, two list boxes, the footer totals and which Labels and ToolStripMenuItems are
' enabled, together with module-level flags such as upaya, upayd, upayu, upayp, demo, round_data
' and pay_exbal. Failures outside the inner table check end the load in one message box.
Imports System.Data.SqlClient
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps depend on earlier ones: k, h and s come from the bond3 read covering every number, and
    ''' the later filtered read reuses the InitializeForm state set just before it.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        Try

            ComboBox3.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)

            data_set13 = New DataSet

            data_adapter13.Fill(data_set13)
            ' kk13 is the last row index, so an empty table gives -1 and the loop body never runs.
            kk13 = data_set13.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk13

                data_row13 = data_set13.Tables(0).Rows(i)
                ComboBox3.Items.Add(data_row13("taa01"))

            Next

            ComboBox3.Text = rspshow

            lode_comb11()

            ' Index 1 is taken only when a second input language is installed.
            If System.Windows.Forms.InputLanguage.InstalledInputLanguages.Count > 1 Then
                System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(1)
            End If

            query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)

            data_set20 = New DataSet

            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            ComboBox19.Items.Clear()

            For i = 0 To kk20

                data_row20 = data_set20.Tables(0).Rows(i)
                ' The blank entry is added only on the first pass, so it sits once at the top and
                ' only when at least one mklfa row exists; with no rows the list stays empty.
                If i = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row20("mklfa2"))

            Next
            ' TextBox3 holds pay_box until the gacount binding further down replaces it while a
            ' bond3 row is current.
            TextBox3.Text = pay_box

            TextBox1.Focus()
            Refresh()
            ' Assigning Value raises DateTimePicker1_ValueChanged, which copies the date into
            ' Label7.
            DateTimePicker1.Value = new_date
            DateTimePicker2.Value = new_date

            AddField("serial ", "serial", "", True, False, HorizontalAlignment.Center)
            AddField("credit ", "credit", "'", True, False, HorizontalAlignment.Right)
            AddField("debt ", "debt", "'", True, True, HorizontalAlignment.Right)
            AddField("acount ", "acount", "'", True, True, HorizontalAlignment.Right)
            AddField("declaration ", "declaration", "'", True, True, HorizontalAlignment.Right)
            AddField("orderz ", "orderz", "'", True, True, HorizontalAlignment.Right)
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
            AddField("bon15 ", "bon15", "", True, False, HorizontalAlignment.Center)
            AddField("bon16 ", "bon16", "", True, False, HorizontalAlignment.Center)
            AddField("bon17 ", "bon17", "", True, False, HorizontalAlignment.Center)
            AddField("bon18 ", "bon18", "", True, False, HorizontalAlignment.Center)
            AddField("bon19 ", "bon19", "", True, False, HorizontalAlignment.Center)
            AddField("bon20 ", "bon20", "", True, False, HorizontalAlignment.Center)

            ' This setup filters bond3 by bkind alone with ascending bnumber order, so the read
            ' below spans every number of that kind and its last row carries the highest bnumber.
            InitializeForm(" ", CSUD, _
                "from bond3", "where bond3.bkind = " & "'" & "دفع " & "' ", "", "order by bnumber asc")

            Dim strSQL As String
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            strSQL = ""
            Dim oFI As FieldInfo

            ' Each field adds a ",column" piece; a field whose DbName differs from its DisplayName
            ' also gets a bracketed alias.
            For Each oFI In m_FieldInfos
                strSQL = strSQL & "," & oFI.DbName
                ' No space is inserted before "as", so a differing DbName must end in whitespace
                ' for the select to parse, e.g. DbName "serial " with DisplayName "serial" yields
                ' "serial as [serial]".
                If oFI.DbName <> oFI.DisplayName Then strSQL = strSQL & "as [" & oFI.DisplayName & "]"
            Next
            ' Substring(1) drops the leading comma; with no fields the string is empty, Substring
            ' throws and the outer Catch shows the message.
            strSQL = "select " & strSQL.Substring(1)
            strSQL = strSQL & " " & m_FromClause & " " & m_JoinClause & " " & _
                    m_GroupBy & " " & m_OrderBy


            ' Opening and closing at once checks that m_ConnectString reaches the server before
            ' the adapter runs; a failure goes straight to the Catch.
            Dim oconnect As New SqlConnection(m_ConnectString)
            oconnect.Open()
            oconnect.Close()

            data_adapter = New SqlDataAdapter(strSQL, m_ConnectString)
            data_set = New DataSet

            data_adapter.Fill(data_set)
            ' DisplayResults binds DataGrid1 to data_set, so it must follow the Fill.
            DisplayResults()

            data_table = data_set.Tables(0)
            da = data_set.Tables(0).Rows.Count - 1

            ' da is the last row index. With rows, k and h take the last, highest bnumber and s
            ' the first; with none, k and h are 0. Example: numbers 1 to 7 give k = h = 7 and s =
            ' 1.
            If da = -1 Then
                k = 0
                h = 0
            Else
                Label13.Enabled = True
                Label15.Enabled = True
                data_row = data_set.Tables(0).Rows(da)
                k = data_row("bnumber")
                h = k
                data_row = data_set.Tables(0).Rows(0)
                s = data_row("bnumber")

            End If
            ' Editing actions start disabled; the number branch below can enable some of them
            ' again.
            Label20.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            ToolStripMenuItem03.Enabled = False
            ToolStripMenuItem02.Enabled = False
            ToolStripMenuItem04.Enabled = False
            ToolStripMenuItem01.Enabled = False
            ' Without pay_box the load stops here, showing GroupBox9 with Button19 focused and
            ' leaving the grid on the read covering every number.
            If pay_box = "" Then
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End If
            Dim data_set1 As New DataSet
            ' Modify_table is applied three times, each time to the previous result, and the final
            ' name is probed with a select; any failure, such as a missing table, shows GroupBox9
            ' and ends the load as an empty pay_box does.
            name1 = Modify_table(pay_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            Try
                ' Doubling "]" keeps the whole name inside one bracketed identifier.
                Dim query6 As String = "select * from [" & name1.Replace("]", "]]") & "]"
                Dim oconnect4 As New SqlConnection(CSUD)
                oconnect4.Open()
                oconnect4.Close()
                Dim data_adapter1 As New SqlDataAdapter(query6, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                Dim kk As Integer = data_set1.Tables(0).Rows.Count - 1
            Catch ex As Exception

                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub

            End Try
            ' A non-empty number loads that voucher; otherwise Label26_Click runs and the number
            ' is read back from TextBox1.
            If number <> "" Then
                TextBox1.Text = number
                ' Second setup: the same bkind filter plus bnumber equal to Modify_num(number),
                ' with single quotes doubled inside the literal and no order by.
                InitializeForm(" ", CSUD, _
                                "from bond3", "where bond3.bkind = " & "'" & "دفع " & "' " _
                               & "and bond3.bnumber =  " & "'" & CStr(Modify_num(number)).Replace("'", "''") & "'", "", "")
                first = 1
                ' number is compared with the highest bnumber k and with 1: at the last number
                ' Label14 and Label16 turn off, at 1 Label13 and Label15 turn off, and when h = 1
                ' the last is also the first, so all four turn off. Example: with k = 7, "7"
                ' disables 14 and 16 while "3" enables all four.
                If number = k Then
                    Label15.Enabled = True
                    Label13.Enabled = True
                    Label14.Enabled = False
                    Label16.Enabled = False

                    If h = 1 Then
                        Label15.Enabled = False
                        Label13.Enabled = False
                    End If

                ElseIf number = 1 Then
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

                ' k moves one past the highest bnumber, e.g. 7 becomes 8. number is cleared, so a
                ' later load takes the other branch unless it is set again; come = 2 marks this
                ' path and come = 1 the other.
                k = k + 1
                number = ""
                come = 2
                Label20.Enabled = False
                ToolStripMenuItem01.Enabled = False

                ' A flag at 0 disables its pair and any other value enables it: upayd drives
                ' Label24 and ToolStripMenuItem03, upayu Label25 and ToolStripMenuItem02, upayp
                ' Label37 and ToolStripMenuItem05.
                If upayd = 0 Then
                    Label24.Enabled = False
                    ToolStripMenuItem03.Enabled = False
                Else
                    Label24.Enabled = True
                    ToolStripMenuItem03.Enabled = True
                End If
                If upayu = 0 Then
                    Label25.Enabled = False
                    ToolStripMenuItem02.Enabled = False
                Else
                    Label25.Enabled = True
                    ToolStripMenuItem02.Enabled = True
                End If
                If upayp = 0 Then
                    Label37.Enabled = False
                    ToolStripMenuItem05.Enabled = False
                Else
                    Label37.Enabled = True
                    ToolStripMenuItem05.Enabled = True
                End If
                Label26.Enabled = True
            Else
                ' Label26_Click receives this handler's sender and e; TextBox1 is read after it
                ' returns, and Val gives 0 for text that does not start with a number.
                Me.Label26_Click(sender, e)
                k = Val(TextBox1.Text)
                InitializeForm(" ", CSUD, _
                "from bond3", "where bond3.bkind = " & "'" & "دفع " & "' " _
               & "and bond3.bnumber =  " & "'" & Modify_num(k) & "'", "", "")
                come = 1


                ' In this branch the flags only disable; nothing here turns a pair back on.
                If upaya = 0 Or demo = 1 Then
                    Label20.Enabled = False
                    ToolStripMenuItem01.Enabled = False
                End If
                If upayd = 0 Then
                    Label24.Enabled = False
                    ToolStripMenuItem03.Enabled = False
                End If
                If upayu = 0 Then
                    Label25.Enabled = False
                    ToolStripMenuItem02.Enabled = False
                End If
                If upayp = 0 Then
                    Label37.Enabled = False
                    ToolStripMenuItem05.Enabled = False
                End If

            End If

            Dim data_set2 As New DataSet

            ' The select is rebuilt because InitializeForm has just been called again with the
            ' bnumber filter.
            strSQL = ""

            For Each oFI In m_FieldInfos
                strSQL = strSQL & "," & oFI.DbName
                If oFI.DbName <> oFI.DisplayName Then strSQL = strSQL & "as [" & oFI.DisplayName & "]"
            Next
            strSQL = "select " & strSQL.Substring(1)
            strSQL = strSQL & " " & m_FromClause & " " & m_JoinClause & " " & _
                    m_GroupBy & " " & m_OrderBy

            oconnect = New SqlConnection(m_ConnectString)
            oconnect.Open()
            oconnect.Close()

            Dim odata_adapter As New SqlDataAdapter(strSQL, m_ConnectString)
            odata_adapter.Fill(data_set2)
            ' DisplayResults still binds to data_set and maps its style to that table's name; the
            ' next line swaps the source to data_set2, and the style still applies because Fill
            ' names the first table "Table" in both sets.
            DisplayResults()

            DataGrid1.DataSource = data_set2.Tables(0)

            Dim data_table2 As DataTable = data_set2.Tables(0)

            DateTimePicker1.DataBindings.Clear()
            ' lin stays -1 with no rows and becomes the last row index when rows exist.
            lin = -1

            Label78.Text = user_name
            Label91.Text = ""
            DomainUpDown1.Text = "1"

            xxxl = 1
            Dim da2 As Integer = data_set2.Tables(0).Rows.Count - 1

            ' With rows, the controls are bound to data_table2 so they take the first row's
            ' values, which are read into variables and totals before every binding is cleared
            ' again.
            If da2 >= 0 Then

                Label78.DataBindings.Clear()

                Label91.DataBindings.Clear()

                ComboBox11.DataBindings.Clear()
                TextBox7.DataBindings.Clear()
                TextBox9.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()

                Label78.DataBindings.Add("text", data_table2, "bname")
                DomainUpDown1.DataBindings.Add("text", data_table2, "brank")

                If upaya = 0 Or demo = 1 Then
                    Label20.Enabled = False
                    ToolStripMenuItem01.Enabled = False
                End If
                If upayd = 0 Then
                    Label24.Enabled = False
                    ToolStripMenuItem03.Enabled = False
                End If
                If upayu = 0 Then
                    Label25.Enabled = False
                    ToolStripMenuItem02.Enabled = False
                End If
                If upayp = 0 Then
                    Label37.Enabled = False
                    ToolStripMenuItem05.Enabled = False
                End If

                DisplayResults()

                DataGrid1.DataSource = data_set2.Tables(0)

                If da2 < 0 Then
                    Me.Label26_Click(sender, e)

                    Exit Sub
                Else
                    ' TextBox3 still holds pay_box here, because its gacount binding is added a
                    ' few lines later.
                    new_balance(TextBox3.Text.Trim)
                    Label17.DataBindings.Clear()
                    Label18.DataBindings.Clear()
                    TextBox2.DataBindings.Clear()
                    TextBox8.DataBindings.Clear()
                    ComboBox19.DataBindings.Clear()
                    ComboBox3.DataBindings.Clear()
                    TextBox3.DataBindings.Clear()
                    DateTimePicker1.DataBindings.Clear()

                    Label17.DataBindings.Clear()

                    Label91.DataBindings.Add("text", data_table2, "bon20")
                    DateTimePicker1.DataBindings.Add("text", data_table2, "dedate")

                    TextBox2.DataBindings.Add("text", data_table2, "bnote")
                    TextBox8.DataBindings.Add("text", data_table2, "orderz")
                    ComboBox19.DataBindings.Add("text", data_table2, "bon1")
                    ComboBox3.DataBindings.Add("text", data_table2, "bon13")
                    TextBox3.DataBindings.Add("text", data_table2, "gacount")

                    ' bal1 and bal2 fill Label18 and Label17, which the balance step below reads
                    ' while the bindings are still attached.
                    Label18.DataBindings.Add("text", data_table2, "bal1".ToString.Trim)
                    Label17.DataBindings.Add("text", data_table2, "bal2".ToString.Trim)
                    TextBox9.DataBindings.Add("text", data_table2, "bon12")
                    ' old_name keeps the gacount value that the binding has just placed in
                    ' TextBox3.
                    old_name = TextBox3.Text
                End If
                If da2 < 0 Then
                    updat = 0
                    Label37.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    ToolStripMenuItem03.Enabled = False
                    ToolStripMenuItem02.Enabled = False
                    ToolStripMenuItem05.Enabled = False
                End If
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()

                old_number = TextBox1.Text

                ' ListBox4 gets every serial, while ListBox5 skips rows whose acount is blank
                ' after trimming, so the two lists can differ in length.
                For i = 0 To da2

                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("serial"))
                    If data_row("acount").ToString.Trim <> "" Then
                        ListBox5.Items.Add(data_row("acount"))
                    End If

                Next

                lin = da2
                f = DataGrid1.VisibleRowCount

                c = 0
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"

                ' c sums grid column 0, which DisplayResults maps to bon6; Val reads only a
                ' leading number and gives 0 otherwise.
                For i = 0 To da2
                    c = c + Val(DataGrid1.Item(i, 0).ToString)
                Next
                Label10.Text = Format(c, count)

                Dim yyt As Decimal

                ' The opening balance is bal1 when non-zero, else bal2 negated, and hh = balance -
                ' c. Example: bal1 = 1000, c = 400 puts 600 in Label11; bal1 = 0, bal2 = 300, c =
                ' 500 gives -800, shown as 800 in Label12; hh = 0 leaves both at "00.00".
                If Label18.Text = 0 Then
                    yyt = -Val(Label17.Text)
                Else
                    yyt = Label18.Text
                End If
                balance = yyt

                hh = -c + yyt

                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                ElseIf hh < 0 Then
                    Label12.Text = Format(Math.Abs(hh), count)
                End If
                ' Clearing the bindings leaves each control showing the first row's values but
                ' detached from data_table2, so later edits do not write back into the table.
                Label78.DataBindings.Clear()

                Label91.DataBindings.Clear()

                ComboBox11.DataBindings.Clear()
                TextBox7.DataBindings.Clear()
                TextBox9.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()

                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                ComboBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                TextBox3.DataBindings.Clear()


                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                Label19.Visible = False
            Else
                ' With no rows Label19 appears unless new_i is "n".
                If new_i <> "n" Then
                    Label19.Visible = True
                    Label19.BringToFront()
                End If

            End If


            ' round_data = 2 disables the editing actions again after the branches above may have
            ' enabled some; Label37 and ToolStripMenuItem05 are not touched here.
            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False
            End If

            ' pay_exbal 0 hides the balance labels and clears CheckBox1, 1 shows them and checks
            ' it, and any other value leaves them as they were.
            If pay_exbal = 0 Then
                Label17.Visible = False
                Label18.Visible = False
                Label8.Visible = False
                Label11.Visible = False
                Label12.Visible = False
                CheckBox1.Checked = False
            ElseIf pay_exbal = 1 Then
                Label17.Visible = True
                Label18.Visible = True
                Label8.Visible = True
                Label11.Visible = True
                Label12.Visible = True
                CheckBox1.Checked = True
            End If

            strSQL16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"

            data_adapter16 = New SqlDataAdapter(strSQL16, CSUD)
            ' If(x, "") turns a Nothing snnb1 or snnb3 into an empty string, so the parameters
            ' always have a value.
            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb1, ""))
            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))

            data_set16 = New DataSet

            data_adapter16.Fill(data_set16)
            kk16 = data_set16.Tables(0).Rows.Count - 1
            Dim old_des As String
            Dim new_des As String


            ' Rows are sorted by taa03 and only consecutive repeats of taa04 are skipped, so taa04
            ' values A, A, B, A add the items A, B, A.
            For i As Integer = 0 To kk16


                data_row16 = data_set16.Tables(0).Rows(i)
                If i = 0 Then

                    new_des = data_row16("taa04")
                    ToolStripMenuItem3.DropDownItems.Add(new_des)
                    old_des = new_des
                Else
                    new_des = data_row16("taa04")
                    If new_des <> old_des Then
                        ToolStripMenuItem3.DropDownItems.Add(new_des)
                        old_des = new_des
                    End If

                End If
            Next

            ' new_balance runs again, now with TextBox3 holding the gacount left by the binding,
            ' or still pay_box when there were no rows.
            new_balance(TextBox3.Text.Trim)
        Catch ex As Exception
            ' 48 is MsgBoxStyle.Exclamation.
            MsgBox(ex.Message, 48, "DorroRio - A1865")

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid's one table style on each call; clearing first stops styles from piling
    ''' up. MappingName must match the bound table's name, or the grid falls back to showing every
    ''' column. With column styles set, only bon6, acount and declaration appear, in that order.
    ''' </summary>
    Private Sub DisplayResults()
        DataGrid1.TableStyles.Clear()    ' 1
        DataGrid1.DataSource = data_set.Tables(0)    ' 2
        Dim dgStyle As New DataGridTableStyle()    ' 3
        dgStyle.MappingName = data_set.Tables(0).TableName    ' 4

        dgStyle.BackColor = Color.White        ' Style
        dgStyle.AlternatingBackColor = Color.Lavender
        dgStyle.ForeColor = Color.Black
        dgStyle.GridLineColor = Color.Silver
        dgStyle.GridLineStyle = DataGridLineStyle.Solid
        dgStyle.HeaderBackColor = Color.WhiteSmoke
        dgStyle.HeaderForeColor = Color.Black
        dgStyle.AllowSorting = False
        dgStyle.RowHeaderWidth = 25

        Dim dgc1 As New DataGridTextBoxColumn()    ' 5
        dgc1.MappingName = "bon6"    ' 6
        ' close_lan "1" or "3" gives Arabic headers and "2" English; any other value leaves
        ' HeaderText at its default.
        If close_lan = "1" Or close_lan = "3" Then
            dgc1.HeaderText = "المبلغ"    ' 7
        ElseIf close_lan = "2" Then
            dgc1.HeaderText = "Amount"
        End If
        dgc1.NullText = ""
        dgc1.Width = 105 ' 8
        dgStyle.GridColumnStyles.Add(dgc1)    ' 9

        Dim dgc2 As New DataGridTextBoxColumn()
        dgc2.MappingName = "acount"
        If close_lan = "1" Or close_lan = "3" Then
            dgc2.HeaderText = "الحساب"
        ElseIf close_lan = "2" Then
            dgc2.HeaderText = "Account"
        End If
        dgc2.NullText = ""
        dgc2.Width = 215
        dgStyle.GridColumnStyles.Add(dgc2)

        Dim dgc As New DataGridTextBoxColumn()
        dgc.MappingName = "declaration"
        If close_lan = "1" Or close_lan = "3" Then
            dgc.HeaderText = "البيان"
        ElseIf close_lan = "2" Then
            dgc.HeaderText = "Description"
        End If
        dgc.NullText = ""
        dgc.Width = 340
        dgStyle.GridColumnStyles.Add(dgc)

        DataGrid1.TableStyles.Add(dgStyle)
    End Sub
    ''' <summary>
    ''' Also fires when Form6_Load assigns new_date and when the dedate binding pushes a value;
    ''' Label7 gets VB's default Date-to-String text.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Label7.Text = DateTimePicker1.Value
    End Sub

End Class
