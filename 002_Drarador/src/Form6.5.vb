' Loads one payment voucher at a time from the bond3 table, filtered to the payment kind and the
' voucher number typed in TextBox1. Label14 steps forward one number and Label13 steps back one.
' Each step rebuilds the SELECT from the clauses and field list set by InitializeForm and fills
' the shared data_set and data_table. It briefly binds the header controls to the table to copy
' the first row's values, then lists every row's serials and accounts. It totals the grid's first
' column against the account balance and enables or disables buttons and menu items by the user
' flags. get_newlists and the Enter-key handler are smaller helpers for reloading the lists and
' running the number lookup.
Imports System.Data.SqlClient

Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves to the next voucher number and redisplays it; the Label13 handler below runs the same
    ''' loading steps after stepping back instead.
    ''' </summary>
    Private Sub Label14_Click(sender As System.Object, e As System.EventArgs) Handles Label14.Click
        Try
            ' These fields are shared with the rest of the form: new_i, first and xxxl mark the
            ' current mode, k holds the voucher number now shown, and old_number snapshots that
            ' number.
            new_i = "o"
            Cursor = Cursors.WaitCursor
            first = 1
            ' Val treats an empty or non-numeric box as 0, so a blank TextBox1 moves to voucher 1.
            TextBox1.Text = Val(TextBox1.Text) + 1
            k = Val(TextBox1.Text) 'num
            xxxl = 1
            old_number = CInt(TextBox1.Text)
            ' Buttons are first set for browsing an existing voucher: saving and adding are off
            ' and the other actions are on. The permission checks and the empty-result branch
            ' further down may turn some of them off again.
            Label20.Enabled = False 'save
            Label25.Enabled = True 'preveoius return values
            Label24.Enabled = True 'next value
            Label26.Enabled = True 'print preview
            Label15.Enabled = True 'first rec
            Label13.Enabled = True 'before
            Label37.Enabled = True 'split
            ToolStripMenuItem03.Enabled = True '" سابق "
            ToolStripMenuItem02.Enabled = True '" قائمة سابق "
            ToolStripMenuItem04.Enabled = True '" طباعة "
            ToolStripMenuItem01.Enabled = False '" اضافة "
            ToolStripMenuItem05.Enabled = True '" تجزئة "


            ' When the new number equals h, both forward controls (Label14 and Label16) are
            ' disabled so the user cannot step past it.
            If k = h Then
                Label16.Enabled = False
                Label14.Enabled = False
            End If
            ' The voucher number goes through Modify_num and is quoted as a string, so bnumber is
            ' compared as text; bkind must match the payment kind literal exactly, including its
            ' trailing space.
            InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = 'دفع ' and bond3.bnumber =  '" & Modify_num(k) & "'", "", "")
            Dim field_list As String = ""
            Dim field_info As FieldInfo
            ' Builds the column list from m_FieldInfos, aliasing a column only when its display
            ' name differs, e.g. bname plus bon20 shown as Amount gives ",bname,bon20 as
            ' [Amount]".
            For Each field_info In m_FieldInfos
                field_list = field_list & "," & field_info.DbName
                If field_info.DbName <> field_info.DisplayName Then _
                    field_list = field_list & " as [" & field_info.DisplayName & "]"
            Next field_info
            ' Substring(1) drops the leading comma, giving "select bname,bon20 as [Amount]"; an
            ' empty field list makes Substring throw, and the Catch reports it.
            field_list = "select " & field_list.Substring(1)

            Dim sql As String = _
                field_list & " " & _
                m_FromClause & " " & _
                m_JoinClause & " " & _
                m_GroupBy & " " & _
                m_OrderBy

            ' Opening and closing a connection first makes an unreachable server fail here, before
            ' the adapter runs, and the error goes to the Catch message box.
            Dim db_connection As New SqlConnection(m_ConnectString)
            db_connection.Open()
            db_connection.Close()


            ' The adapter opens its own connection for Fill; data_set and data_table are replaced
            ' on every navigation, so any earlier reference to them no longer matches the screen.
            data_adapter = New SqlDataAdapter(sql, m_ConnectString)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)


            ' Old bindings must be cleared before Add, because binding the same property twice
            ' throws.
            Label78.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()
            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            ' Binding to data_table copies the current row's values into these controls, which is
            ' row 0 for a freshly filled table; the bindings are removed near the end of the
            ' handler, and the controls keep the copied text.
            Label78.DataBindings.Add("text", data_table, "bname")
            Label91.DataBindings.Add("text", data_table, "bon20")
            ComboBox11.DataBindings.Add("text", data_table, "bon4")
            TextBox7.DataBindings.Add("text", data_table, "bon5")
            TextBox9.DataBindings.Add("text", data_table, "bon12")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
            ' The permission flags override the defaults above: upaya or demo turns off saving and
            ' adding, upayd turns off Label24, upayu turns off Label25, and upayp turns off
            ' splitting.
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
            ' The grid is bound to the same table, so its first column can be summed below.
            DataGrid1.DataSource = data_set.Tables(0)

            Dim last_i As Integer
            last_i = data_set.Tables(0).Rows.Count - 1

            ' No rows means no voucher of this kind with this number: editing actions are
            ' disabled, only printing stays on, lin is set to -1 as the empty marker and Label19
            ' is shown on top before leaving.
            If last_i < 0 Then
                Label20.Enabled = False ' save
                ToolStripMenuItem01.Enabled = False '" اضافة "
                Label24.Enabled = False 'next value
                ToolStripMenuItem03.Enabled = False '" سابق "
                Label25.Enabled = False 'preveoius return values
                ToolStripMenuItem02.Enabled = False '" قائمة سابق "
                Label37.Enabled = False 'split
                ToolStripMenuItem05.Enabled = False '" تجزئة "
                Label26.Enabled = True 'print preview
                lin = -1
                Label19.Visible = True
                Label19.BringToFront()
                Cursor = Cursors.Default
                Exit Sub
            Else
                Label19.Visible = False
            End If
            ' This call still sees the account text left from the previously shown voucher,
            ' because TextBox3 is rebound only afterwards.
            new_balance(TextBox3.Text.Trim)
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ' now_orderz is read straight after the binding, so it takes the orderz of the first
            ' row; Val gives 0 for a blank value.
            now_orderz = Val(TextBox8.Text)
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon13")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            ' old_name keeps the account as loaded so that it can be compared after the user
            ' edits.
            old_name = TextBox3.Text
            f = DataGrid1.VisibleRowCount
            c = 0
            If last_i < 0 Then
                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False 'next value
                Label25.Enabled = False 'preveoius return values
                ToolStripMenuItem03.Enabled = False '" سابق "
                ToolStripMenuItem02.Enabled = False '" قائمة سابق "
                ToolStripMenuItem05.Enabled = False '" تجزئة "
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ' car is taken from the last row, while the bound controls show the first row.
            data_row = data_set.Tables(0).Rows(last_i)
            car = data_row("carde")

            ' ListBox4 gets a serial for every row, while ListBox5 gets only non-blank accounts,
            ' so the two lists can differ in length and their indexes need not line up.
            For i = 0 To last_i
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row("serial"))
                If data_row("acount").ToString.Trim <> "" Then


                    ListBox5.Items.Add(data_row("acount"))
                End If
            Next

            ' lin keeps the index of the last row (row count minus one), which the previous
            ' handler tests to tell an empty voucher from a loaded one.
            lin = last_i
            ' Label9 to Label12 are reset so that a total from the previous voucher never stays on
            ' screen; only one of Label11 and Label12 is filled below.
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            ' Adds up the grid's first column over all rows; Val turns non-numeric cells into 0.
            ' For example, cells 100 and 250 give c = 350.
            For i = 0 To last_i
                c = c + Val(DataGrid1.Item(i, 0).ToString)
            Next
            Label10.Text = Format(c, count)
            Dim bbal As Decimal
            ' bal1 is the primary balance; when it is zero, bal2 is used with its sign flipped.
            ' For example, bal1 = 0 and bal2 = 500 give bbal = -500.
            If Val(Label18.Text) = 0 Then
                bbal = (-Val(Label17.Text))
            Else
                bbal = Label18.Text
            End If
            balance = bbal
            ' The remaining balance is the balance minus the voucher total. For example, c = 350
            ' with bbal = -500 gives hh = -850, shown as 850 in Label12; with bal1 = 1000, hh =
            ' 650 is shown in Label11. When hh is zero, both labels stay at 00.00.
            hh = (-c) + bbal

            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = (Format((Math.Abs(hh)), count))
            End If

            ' All bindings are dropped so that later edits to these controls do not write back
            ' into data_table; the controls keep the values they showed.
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
            Cursor = Cursors.Default
            ' When round_data is 2, saving, moving, listing and printing are all locked, whatever
            ' the permission flags allowed.
            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False


            End If
            ' Run again now that TextBox3 holds the account of the voucher just loaded.
            new_balance(TextBox3.Text.Trim)
        Catch ex As Exception
            ' Any failure (connection, SQL, a missing column or a conversion) ends up here and
            ' only shows a message, so the buttons and labels set before the failure stay as they
            ' are.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4578")
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the previous voucher number, or saves first when the user is on a new entry just
    ''' past the last number.
    ''' </summary>
    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click
        Try
            new_i = "o"
            ' This condition holds when browsing mode is set, the number is one past h and the
            ' current voucher has rows: Label20's save handler runs instead of moving, and action
            ' = 1 is recorded.
            If xxxl = 1 And k = h + 1 And lin > -1 Then
                Label20_Click(sender, e) ' save
                action = 1
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            xxxl = 1
            first = 1
            ' Stepping back from 1 gives 0, and blank text also becomes 0 before the subtraction,
            ' giving -1; the query then finds no rows and the empty branch handles it.
            TextBox1.Text = Val(TextBox1.Text) - 1
            k = Val(TextBox1.Text) 'num
            old_number = CInt(TextBox1.Text)
            Label20.Enabled = False 'save
            Label25.Enabled = True 'preveoius return values
            Label24.Enabled = True 'next value
            Label26.Enabled = True 'print preview
            ' Moving back always makes forward movement possible again, so both forward controls
            ' are re-enabled unless k equals h.
            Label16.Enabled = True 'last rec
            Label14.Enabled = True
            Label37.Enabled = True 'split
            ToolStripMenuItem03.Enabled = True '" سابق "
            ToolStripMenuItem02.Enabled = True '" قائمة سابق "
            ToolStripMenuItem04.Enabled = True '" طباعة "
            ToolStripMenuItem01.Enabled = False '" اضافة "
            ToolStripMenuItem05.Enabled = True '" تجزئة "

            If k = h Then
                Label14.Enabled = False
                Label16.Enabled = False
            End If

            ' When the number reaches s, both backward controls (Label13 and Label15) are
            ' disabled.
            If k = s Then
                Label13.Enabled = False
                Label15.Enabled = False
            End If
            ' The loading below repeats the forward handler step for step; a change to the query,
            ' the bindings or the balance sum has to be made in both handlers.
            InitializeForm(" ", CSUD, "from bond3", "where bond3.bkind = 'دفع ' and bond3.bnumber = '" & Modify_num(k) & "'", "", "")
            Dim field_list As String = ""
            Dim field_info As FieldInfo
            For Each field_info In m_FieldInfos
                field_list = field_list & "," & field_info.DbName
                If field_info.DbName <> field_info.DisplayName Then _
                    field_list = field_list & " as [" & field_info.DisplayName & "]"
            Next field_info
            field_list = "select " & field_list.Substring(1)

            Dim sql As String = _
                field_list & " " & _
                m_FromClause & " " & _
                m_JoinClause & " " & _
                m_GroupBy & " " & _
                m_OrderBy

            Dim db_connection As New SqlConnection(m_ConnectString)
            db_connection.Open()
            db_connection.Close()


            data_adapter = New SqlDataAdapter(sql, m_ConnectString)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)


            Label78.DataBindings.Clear()
            Label91.DataBindings.Clear()
            ComboBox11.DataBindings.Clear()
            TextBox7.DataBindings.Clear()
            TextBox9.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            Label78.DataBindings.Add("text", data_table, "bname")
            Label91.DataBindings.Add("text", data_table, "bon20")
            ComboBox11.DataBindings.Add("text", data_table, "bon4")
            TextBox7.DataBindings.Add("text", data_table, "bon5")
            TextBox9.DataBindings.Add("text", data_table, "bon12")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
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
            DataGrid1.DataSource = data_set.Tables(0)

            ' From here the empty check, the list filling and the balance calculation match the
            ' forward handler, including the h+1 case tested above through lin.
            Dim last_i As Integer
            last_i = data_set.Tables(0).Rows.Count - 1
            If last_i < 0 Then
                Label20.Enabled = False ' save
                ToolStripMenuItem01.Enabled = False '" اضافة "
                Label24.Enabled = False 'next value
                ToolStripMenuItem03.Enabled = False '" سابق "
                Label25.Enabled = False 'preveoius return values
                ToolStripMenuItem02.Enabled = False '" قائمة سابق "
                Label37.Enabled = False 'split
                ToolStripMenuItem05.Enabled = False '" تجزئة "
                Label26.Enabled = True 'print preview
                lin = -1
                Label19.Visible = True
                Label19.BringToFront()
                Cursor = Cursors.Default
                Exit Sub
            Else
                Label19.Visible = False
            End If
            new_balance(TextBox3.Text.Trim)
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            now_orderz = Val(TextBox8.Text)
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon13")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            old_name = TextBox3.Text
            If last_i < 0 Then
                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False 'next value
                Label25.Enabled = False 'preveoius return values
                ToolStripMenuItem03.Enabled = False '" سابق "
                ToolStripMenuItem02.Enabled = False '" قائمة سابق "
                ToolStripMenuItem05.Enabled = False '" تجزئة "
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            data_row = data_set.Tables(0).Rows(last_i)
            car = data_row("carde")
            For i = 0 To last_i
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row("serial"))
                If data_row("acount").ToString.Trim <> "" Then


                    ListBox5.Items.Add(data_row("acount"))
                End If

            Next
            lin = last_i
            f = DataGrid1.VisibleRowCount
            c = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            For i = 0 To last_i
                c = c + Val(DataGrid1.Item(i, 0).ToString)

            Next

            Label10.Text = Format(c, count)
            Dim bbal As Decimal
            ' Same rule as in the forward handler: bal1 is used unless it is zero, in which case
            ' the negated bal2 is used.
            If Val(Label18.Text) = 0 Then
                bbal = (-Val(Label17.Text))
            Else
                bbal = Label18.Text
            End If
            balance = bbal
            hh = (-c) + bbal

            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = (Format((Math.Abs(hh)), count))
            End If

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
            Cursor = Cursors.Default
            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem04.Enabled = False
                ToolStripMenuItem01.Enabled = False

            End If
            new_balance(TextBox3.Text.Trim)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1757")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads ListBox4 and ListBox5 for voucher number hj. It filters on bnumber only, with no
    ''' kind filter, so rows of any bkind that share the number are listed.
    ''' </summary>
    Private Sub get_newlists(ByVal hj As Integer)
        Dim myset As DataSet = New DataSet
        ' The number goes through Modify_num and is compared as quoted text, as in the navigation
        ' queries; CSUD is used directly as the connection string.
        Dim sql As String = "select * from bond3 where bnumber =  '" & Modify_num(hj) & "'"
        Dim myAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(sql, CSUD)
        myset = New DataSet()
        myAdapter.Fill(myset)
        Dim count As Integer
        ' The local count shadows any form-level count; with zero rows it is -1, the loop does not
        ' run, and both lists end up empty.
        count = myset.Tables(0).Rows.Count - 1
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        For j As Integer = 0 To count

            ' data_row is a form-level field, so after this loop it holds the last row read here,
            ' replacing whatever the navigation handlers left in it.
            data_row = myset.Tables(0).Rows(j)

            ListBox4.Items.Add(data_row("serial"))
            If data_row("acount").ToString.Trim <> "" Then

                ListBox5.Items.Add(data_row("acount"))
            End If
        Next
        ' Snapshots the number and account as they stand in the text boxes, not values from the
        ' query; CInt throws if TextBox1 is blank or non-numeric.
        old_number = CInt(TextBox1.Text)
        old_name = (TextBox3.Text)
    End Sub

    ''' <summary>
    ''' Pressing Enter in the number box runs the same lookup as leaving the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As System.Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim q As EventArgs
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' q is never assigned, so the Leave handler receives Nothing as its event arguments,
            ' and the key press itself is not marked handled.
            TextBox1_Leave(sender, q)
        End If
    End Sub

End Class
