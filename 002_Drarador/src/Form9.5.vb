' Loads the bond4 rows that share one bnumber and a fixed bkind value, one number at a time:
' Label14 moves to the next number, Label13 to the previous one, and Enter or leaving TextBox1
' jumps to the typed number. Each path writes the number into TextBox1, k and old_number, calls
' InitializeForm, builds a select from m_FieldInfos and the m_ clauses, and fills data_set. It
' then binds the header controls to data_table only long enough to copy the first row's values,
' and clears those bindings again. The rows feed DataGrid1, the parallel ListBox4 and ListBox5,
' and the totals and balance in Label9 to Label12, while lin keeps the last row index or -1 for
' the test in Label13_Click. After each load the flags udailya, udailyd, udailyu, udailyp, demo
' and round_data switch action labels and menu items off, and get_newlists refreshes the two list
' boxes on its own for a given number.
Imports DevComponents.DotNetBar2
Imports System.Data.SqlClient
Imports DevComponents.Editors
Imports DevComponents.DotNetBar2.Design

Partial Public Class Form9
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Advances to the next number and reloads it. Unlike Label13_Click it never tests s, and it
    ''' re-enables Label13 and Label15 unconditionally. It disables the forward pair Label14 and
    ''' Label16 only when the new k equals h.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            first = 1
            ' Val turns the box text into a number, so "17" becomes 18, and empty or non-numeric
            ' text becomes 1. The result goes back into TextBox1 before k and old_number read it,
            ' so the CInt below always gets numeric text.
            TextBox1.Text = Val(TextBox1.Text) + 1
            k = Val(TextBox1.Text)
            xxxl = 1
            old_number = CInt(TextBox1.Text)
            ' Action states are first reset to a baseline in which everything is enabled except
            ' Label20 and MenuItem7. The permission checks after the fill switch parts of them off
            ' again, so this order matters.
            Label20.Enabled = False
            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label15.Enabled = True
            Label13.Enabled = True
            Label48.Enabled = True
            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem7.Enabled = False
            MenuItem8.Enabled = True
            If k = h Then
                Label16.Enabled = False
                Label14.Enabled = False
            End If
            Me.InitializeForm(" ", Module1.CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber =  '" & Modify_num(k) & "'", "", "")
            Dim strSelect As String
            ' Each FieldInfo appends a comma and its DbName, plus a bracketed alias when the
            ' display name differs, and Substring(1) drops the leading comma. With no FieldInfo
            ' entries strSelect stays Nothing and Substring throws, which the Catch reports.
            For Each objFieldInfo As FieldInfo In m_FieldInfos
                strSelect &= "," & objFieldInfo.DbName
                If objFieldInfo.DbName <> objFieldInfo.DisplayName Then _
                    strSelect &= "as [" & objFieldInfo.DisplayName & "]"
            Next
            strSelect = "select " & strSelect.Substring(1)
            Dim Sql As String = strSelect & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
            Dim cn As New SqlConnection(m_ConnectString)
            cn.Open()
            cn.Close()
            ' The adapter receives the connection string rather than cn, so Fill opens and closes
            ' its own connection. A failing query throws into the Catch below.
            Me.data_adapter = New SqlDataAdapter(Sql, m_ConnectString)
            Me.data_set = New DataSet
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            ' A binding to the DataTable shows the row at the binding position, which is the first
            ' row of a freshly filled table. Label78 and DomainUpDown1 therefore receive that
            ' row's bname and brank, and DomainUpDown1.Text feeds the rank test below.
            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")

            ' These checks run after the baseline enables and can only disable, so a zero flag
            ' always wins over the reset. demo = 1 disables Label20 and MenuItem7 just as udailya
            ' = 0 does.
            If udailya = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If udailyd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If udailyu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If udailyp = 0 Then
                Label48.Enabled = False
                MenuItem8.Enabled = False
            End If

            ' Exiting here skips DisplayResults and the grid update, so DataGrid1, the list boxes
            ' and the totals keep what they showed before. TextBox1, k, Label78 and DomainUpDown1
            ' already reflect the new number, and Finally still restores the cursor.
            If urank < DomainUpDown1.Text Then
                Exit Sub
            End If
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)


            ' Rowscount is the last row index, so an empty result gives -1 and takes the Else
            ' branch.
            Dim Rowscount As Integer = data_set.Tables(0).Rows.Count - 1
            If Rowscount >= 0 Then
                Label94.Visible = False

                new_balance(TextBox3.Text.Trim())
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()

                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                ComboBox3.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()

                ' Each header control copies one column of the first row. All these bindings are
                ' cleared further down, so the controls end up holding plain text that later edits
                ' do not write back into data_table.
                DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
                TextBox2.DataBindings.Add("text", data_table, "bnote")
                TextBox8.DataBindings.Add("text", data_table, "orderz")
                ComboBox19.DataBindings.Add("text", data_table, "bon1")
                ComboBox3.DataBindings.Add("text", data_table, "bon2")
                TextBox3.DataBindings.Add("text", data_table, "gacount")
                Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
                Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
                ' old_name is read right after TextBox3 is bound to gacount, so it holds that
                ' column's value from the first row.
                old_name = TextBox3.Text

                f = DataGrid1.VisibleRowCount
                sver = 0
                sdeb = 0

                If Rowscount < 0 Then
                    updat = 0

                    Label48.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem8.Enabled = False
                End If
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                ' car comes from the last row's carde before the loop below reuses data_row.
                data_row = data_set.Tables(0).Rows(Rowscount)
                car = data_row("carde")

                ' ListBox4 and ListBox5 stay parallel: item i of each comes from row i, serial in
                ' one and acount in the other.
                For i = 0 To Rowscount
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("serial"))
                    ListBox5.Items.Add(data_row("acount"))
                Next i

                lin = Rowscount


                '''''''''''''''''''''''''''''''''''
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"
                ' sdeb sums the first grid column and sver the second, both read as text through
                ' DataGrid1.Item(row, column). Val counts an empty cell as 0.
                For i = 0 To Rowscount
                    sdeb = sdeb + Val(DataGrid1.Item(i, 0).ToString)
                    sver = sver + Val(DataGrid1.Item(i, 1).ToString)
                Next i
                ' Both totals are formatted with the count pattern when either one is positive;
                ' otherwise both show "00.00". For example, sdeb 0 and sver 40 formats Label9 from
                ' 0 and Label10 from 40 before the check below.
                If sdeb > 0 Then
                    Label9.Text = Format(sdeb, count)
                    Label10.Text = Format(sver, count)
                ElseIf sver > 0 Then
                    Label9.Text = Format(sdeb, count)
                    Label10.Text = Format(sver, count)
                Else
                    Label9.Text = "00.00"
                    Label10.Text = "00.00"
                End If
                ' Replaces a formatted zero that reads back as 0 with "00.00", as with Label9 in
                ' the example above. Because of ElseIf, at most one label is rewritten, and
                ' Label10 is checked only when Label9 is non-zero.
                If Val(Label9.Text) = 0 Then
                    Label9.Text = "00.00"
                ElseIf Val(Label10.Text) = 0 Then
                    Label10.Text = "00.00"
                End If

                '''''''''''''''''''''''''''''''''''

                hh = Val(Label18.Text) + sdeb - (Val(Label17.Text) + sver)
                ' hh = bal1 + column 0 total - (bal2 + column 1 total). For example, 100 + 50 -
                ' (30 + 20) = 100 shows in Label11, while -100 would show 100 in Label12. Val
                ' reads empty label text as 0.
                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                    Label12.Text = "00.00"
                ElseIf hh < 0 Then
                    Label12.Text = Format(System.Math.Abs(hh), count)
                    Label11.Text = "00.00"
                Else
                    Label11.Text = "00.00"
                    Label12.Text = "00.00"
                End If

                ' Clearing every binding leaves the copied first-row values as plain text. After
                ' this, position changes on data_table no longer move these controls.
                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                ComboBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                Me.Cursor = Cursors.Default
                ' round_data = 2 runs after the permission checks and disables more controls, but
                ' it leaves Label48 and MenuItem8 as they were. It applies only when rows were
                ' found.
                If round_data = 2 Then
                    Label20.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem5.Enabled = False
                    MenuItem7.Enabled = False
                End If
            Else
                ' With no rows, Label94 is shown and Label20, Label24, Label25 and Label48 are
                ' disabled with their menu items. Label26 is re-enabled and lin becomes -1.
                Label94.Visible = True
                Label20.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label48.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True
                lin = -1
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' Any failure in the query, the bindings or the totals ends here as a message box.
            ' Controls and state changed before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5573")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Steps back one number, with one exception. When xxxl is 1, k is one above h and at least one
    ''' line is loaded, it hands over to Label20_Click, sets action to 1 and leaves TextBox1 and k
    ''' unchanged.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.Click
        Try
            ' And evaluates all three tests. Each load in these handlers sets xxxl to 1, so after
            ' such a load only k and lin decide.
            If xxxl = 1 And k = h + 1 And lin > -1 Then
                Label20_Click(sender, e)
                action = 1
                Exit Sub
            End If
            xxxl = 1
            Me.Cursor = Cursors.WaitCursor
            first = 1
            ' Val("18") - 1 gives 17, and empty text gives -1.
            TextBox1.Text = Val(TextBox1.Text) - 1
            k = Val(TextBox1.Text)
            old_number = CInt(TextBox1.Text)
            Label20.Enabled = False
            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label16.Enabled = True
            Label14.Enabled = True
            Label48.Enabled = True
            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem7.Enabled = False
            MenuItem8.Enabled = True
            ' Label14 and Label16 are re-enabled first, so only the k = h test can switch them
            ' off. Unlike Label14_Click, this handler also tests s and disables Label13 and
            ' Label15 when the new k equals it.
            If k = h Then
                Label14.Enabled = False
                Label16.Enabled = False
            End If
            If k = s Then
                Label13.Enabled = False
                Label15.Enabled = False
            End If
            Me.InitializeForm(" ", Module1.CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber = '" & Modify_num(k) & "'", "", "")
            Dim strSelect As String
            For Each objFieldInfo As FieldInfo In m_FieldInfos
                strSelect &= "," & objFieldInfo.DbName
                If objFieldInfo.DbName <> objFieldInfo.DisplayName Then _
                    strSelect &= "as [" & objFieldInfo.DisplayName & "]"
            Next
            strSelect = "select " & strSelect.Substring(1)
            Dim Sql As String = strSelect & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

            Dim cn As New SqlConnection(m_ConnectString)
            cn.Open()
            cn.Close()
            Me.data_adapter = New SqlDataAdapter(Sql, m_ConnectString)
            Me.data_set = New DataSet
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")
            If udailya = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If udailyd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If udailyu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If udailyp = 0 Then
                Label48.Enabled = False
                MenuItem8.Enabled = False
            End If

            ' Same early exit as in Label14_Click: the grid, list boxes and totals stay as they
            ' were for the voucher shown before.
            If urank < DomainUpDown1.Text Then
                Exit Sub
            End If
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)

            Dim Rowscount As Integer = data_set.Tables(0).Rows.Count - 1
            If Rowscount >= 0 Then

                Label94.Visible = False
                new_balance(TextBox3.Text.Trim())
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
                ComboBox19.DataBindings.Add("text", data_table, "bon1")
                ComboBox3.DataBindings.Add("text", data_table, "bon2")
                TextBox3.DataBindings.Add("text", data_table, "gacount")
                Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
                Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
                old_name = TextBox3.Text

                If Rowscount < 0 Then
                    updat = 0
                    Label48.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem8.Enabled = False
                End If
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                data_row = data_set.Tables(0).Rows(Rowscount)
                car = data_row("carde")

                For i = 0 To Rowscount
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("serial"))
                    ListBox5.Items.Add(data_row("acount"))
                Next i
                lin = Rowscount

                f = DataGrid1.VisibleRowCount
                sver = 0
                sdeb = 0
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"

                ' Column 0 totals into sdeb and column 1 into sver, as in Label14_Click.
                ' TextBox1_Leave uses the opposite variable names for the same columns.
                For i = 0 To Rowscount
                    sdeb = sdeb + Val(DataGrid1.Item(i, 0).ToString)
                    sver = sver + Val(DataGrid1.Item(i, 1).ToString)
                Next i

                If sdeb > 0 Then
                    Label9.Text = Format(sdeb, count)
                    Label10.Text = Format(sver, count)
                ElseIf sver > 0 Then
                    Label9.Text = Format(sdeb, count)
                    Label10.Text = Format(sver, count)
                Else
                    Label9.Text = "00.00"
                    Label10.Text = "00.00"
                End If
                If Val(Label9.Text) = 0 Then
                    Label9.Text = "00.00"
                ElseIf Val(Label10.Text) = 0 Then
                    Label10.Text = "00.00"
                End If


                hh = Val(Label18.Text) + sdeb - (Val(Label17.Text) + sver)
                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                    Label12.Text = "00.00"
                ElseIf hh < 0 Then
                    Label12.Text = Format(System.Math.Abs(hh), count)
                    Label11.Text = "00.00"
                Else
                    Label11.Text = "00.00"
                    Label12.Text = "00.00"
                End If

                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                ComboBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                Me.Cursor = Cursors.Default

                If round_data = 2 Then
                    Label20.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem5.Enabled = False
                    MenuItem7.Enabled = False
                End If

            Else
                Label94.Visible = True
                Label20.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label48.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True
                lin = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4537")

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reloads ListBox4 and ListBox5 with serial and acount for the number hj, straight from bond4
    ''' through Module1.CSUD, without touching data_set or the grid. Unlike the navigation queries,
    ''' it filters only on bnumber and not on bkind. Afterwards old_number and old_name come from
    ''' the current text of TextBox1 and TextBox3, not from hj.
    ''' </summary>
    Private Sub get_newlists(ByVal hj As Integer)
        Dim data_set1 As New DataSet

        Dim erwot1 As String = "select * from bond4 where bnumber =  '" & Modify_num(hj) & "'"
        Dim data_adapter1 As New SqlDataAdapter(erwot1, Module1.CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        Dim Rowscount As Integer = data_set1.Tables(0).Rows.Count - 1

        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ' When the result is empty, Rowscount is -1, the loop does not run, and both lists stay
        ' empty.
        For i As Integer = 0 To Rowscount
            data_row = data_set1.Tables(0).Rows(i)
            ListBox4.Items.Add(data_row("serial"))
            ListBox5.Items.Add(data_row("acount"))
        Next i

        ' CInt needs numeric text in TextBox1. A conversion failure is not caught here and goes to
        ' the caller.
        old_number = CInt(TextBox1.Text)
        old_name = TextBox3.Text
    End Sub
    ''' <summary>
    ''' Enter calls the Leave handler directly with ev, which is Nothing, and TextBox1_Leave never
    ''' reads e. When the box later loses focus, the same load runs a second time.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim ev As System.EventArgs
        If e.KeyChar = Chr(13) Then
            TextBox1_Leave(sender, ev)
        End If
    End Sub
    ''' <summary>
    ''' Loads the number typed into TextBox1 with the same query and bindings as the step handlers.
    ''' It only disables Label13/Label15 and Label14/Label16 when k equals s or h, and never
    ''' re-enables them.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Me.Cursor = Cursors.WaitCursor
        ' Val reads a leading number and yields 0 for text without one, and old_number takes the
        ' same value. This handler has no Try around it.
        k = Val(TextBox1.Text)
        xxxl = 1
        old_number = CInt(Val(TextBox1.Text))
        Label26.Enabled = True
        Label20.Enabled = False
        Label24.Enabled = True
        Label25.Enabled = True
        Label48.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        MenuItem8.Enabled = True
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If
        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If
        Me.InitializeForm(" ", Module1.CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber =  '" & Modify_num(k) & "'", "", "")
        Dim strSelect As String
        For Each objFieldInfo As FieldInfo In m_FieldInfos
            strSelect &= "," & objFieldInfo.DbName
            If objFieldInfo.DbName <> objFieldInfo.DisplayName Then _
                strSelect &= "as [" & objFieldInfo.DisplayName & "]"
        Next
        strSelect = "select " & strSelect.Substring(1)
        Dim Sql As String = strSelect & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        Dim cn As New SqlConnection(m_ConnectString)
        cn.Open()
        cn.Close()
        Me.data_adapter = New SqlDataAdapter(Sql, m_ConnectString)
        Me.data_set = New DataSet
        data_adapter.Fill(data_set)
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")
        If udailya = 0 Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If
        If udailyd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If udailyu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If udailyp = 0 Then
            Label48.Enabled = False
            MenuItem8.Enabled = False
        End If

        ' Lines are shown only when urank is at least the voucher's brank. Otherwise the lines
        ' and totals are emptied and the edit, delete and print controls disabled.
        If urank >= DomainUpDown1.Text Then
            ' Unlike the step handlers, the empty case is decided inside this branch, after
            ' binding, and sets first to 0.
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            new_balance(TextBox3.Text.Trim())
            Dim Rowscount As Integer = data_set.Tables(0).Rows.Count - 1

            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            ComboBox3.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon2")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            old_name = TextBox3.Text
            ' An empty result shows Label94 and disables Label20, Label24, Label25 and Label48
            ' with their menu items. first = 0 and lin = -1 record that no lines are loaded.
            If Rowscount < 0 Then
                Label94.Visible = True
                updat = 0
                Label48.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label20.Enabled = False
                Label26.Enabled = True
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                MenuItem8.Enabled = False
                first = 0
                lin = -1
                Me.Cursor = Cursors.Default
            Else
                Label94.Visible = False
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                data_row = data_set.Tables(0).Rows(Rowscount)
                car = data_row("carde")

                For i = 0 To Rowscount
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("serial"))
                    ListBox5.Items.Add(data_row("acount"))
                Next i

                lin = Rowscount
                first = 1
                f = DataGrid1.VisibleRowCount
                sver = 0
                sdeb = 0
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"

                ' Here sver sums column 0 and sdeb column 1, the reverse of the names in the step
                ' handlers. Label9 and Label10 are always formatted, even when zero.
                For i = 0 To Rowscount
                    sver = sver + Val(DataGrid1.Item(i, 0).ToString)
                    sdeb = sdeb + Val(DataGrid1.Item(i, 1).ToString)
                Next i

                Label9.Text = Format(sver, count)
                Label10.Text = Format(sdeb, count)

                ' balance1 takes bal1 when it reads non-zero, and minus bal2 otherwise. For
                ' example, column totals 50 and 20 with bal1 0 and bal2 30 give balance1 -30 and
                ' hh = 50 - 20 - 30 = 0, so both labels show "00.00". With bal1 100 instead, hh =
                ' 130 and goes to Label11.
                If Val(Label18.Text) = 0 Then
                    balance1 = -Val(Label17.Text)
                Else
                    balance1 = CDec(Label18.Text)
                End If
                hh = sver - sdeb + balance1

                ' Label11 and Label12 were both set to "00.00" above, so only the label matching
                ' the sign of hh is rewritten here.
                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                ElseIf hh < 0 Then
                    Label12.Text = Format(System.Math.Abs(hh), count)
                Else
                    Label11.Text = "00.00"
                    Label12.Text = "00.00"
                End If

                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                ComboBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                Me.Cursor = Cursors.Default
                If round_data = 2 Then
                    Label20.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem5.Enabled = False
                    MenuItem7.Enabled = False
                End If
            End If
        Else
            ' Clone copies the table's columns without its rows, so the grid keeps its column
            ' layout but shows no lines. The list boxes, lin and the totals are emptied to match.
            DataGrid1.DataSource = data_set.Tables(0).Clone()
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            lin = -1
            Label9.Text = "00.00" : Label10.Text = "00.00" : Label11.Text = "00.00" : Label12.Text = "00.00"
            Label24.Enabled = False
            MenuItem2.Enabled = False
            Label25.Enabled = False
            MenuItem4.Enabled = False
            Label48.Enabled = False
            MenuItem8.Enabled = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
