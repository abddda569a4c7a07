' Browses the drarador005 rows that carry one fixed bkind value, one voucher number at a time.
' Label14 steps forward, Label13 steps back, and TextBox1 jumps to a typed number on Enter or when
' focus leaves it. Each of these handlers sets k from TextBox1, calls InitializeForm, builds a
' select from m_FieldInfos, fills data_set and compares the first row's brank with urank. On
' success it shows the rows in DataGrid1, puts serial and acount into ListBox4 and ListBox5,
' totals the first grid column into Label9 and puts the remaining balance in Label11 or Label12;
' otherwise clear_voucher empties the view. State passes between handlers through form-level
' fields such as k, lin, first, old_number, old_name, car and now_orderz, and the ugeta, ugetd,
' ugetu and ugetp flags re-disable controls after each load.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Management
Imports DevComponents.DotNetBar
Imports System


Partial Public Class Form90
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Steps to the next voucher number. TextBox1 is raised before the query runs, so the box
    ''' already holds the new number when an empty result reaches the cancel branch below.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        ' The cursor goes back to Default on every normal way out: the empty-result exit, the end
        ' of the success branch and clear_voucher.
        Me.Cursor = Cursors.WaitCursor
        first = 1
        ' Val reads only leading digits, so "41" becomes 42 and empty or non-numeric text becomes
        ' 0, giving 1. The sum is written back to the box as text.
        TextBox1.Text = Val(TextBox1.Text) + 1
        k = Val(TextBox1.Text)
        xxxl = 1
        old_number = TextBox1.Text
        ' These controls are enabled before the query. The permission checks after the fill can
        ' turn some of them off again, so the final state depends on both steps.
        Label21.Enabled = False ' add
        Label25.Enabled = True ' save
        Label24.Enabled = True ' delete
        Label26.Enabled = True ' cancel
        Label15.Enabled = True
        Label13.Enabled = True ' previous
        Label37.Enabled = True ' last
        MenuItem2.Enabled = True ' delete
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True ' save
        MenuItem5.Enabled = True ' cancel
        MenuItem7.Enabled = False ' add
        MenuItem8.Enabled = True ' last

        ' At k = h both forward controls are disabled, so this handler cannot step past h.
        If k = h Then
            Label16.Enabled = False
            Label14.Enabled = False
        End If

        ' The voucher number goes through Modify_num and is quoted into the where text. The loop
        ' and command below read m_FieldInfos and the m_ clauses, which are set only by this call,
        ' so this call must come first.
        InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط' and drarador005.bnumber =  '" & Modify_num(k) & "'", "", "")
        Dim select_command As String = ""
        ' select ...
        For Each field_info As FieldInfo In m_FieldInfos
            select_command = select_command & "," & field_info.DbName
            ' Add the AS clause if we need one.
            If field_info.DbName <> field_info.DisplayName Then select_command = select_command & "as [" & field_info.DisplayName & "]"
        Next field_info
        ' Each column was added with a leading comma, and Substring(1) drops the first one. For
        ' example, bname then brank gives ",bname,brank", which becomes "select bname,brank". An
        ' empty field list leaves "", and Substring(1) then throws ArgumentOutOfRangeException.
        select_command = "select " & select_command.Substring(1)

        ' Complete the select command.
        Dim full_command As String = select_command & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        ' Perform the query.
        Dim db_connection As New SqlConnection(m_ConnectString)
        db_connection.Open()
        ' The adapter is given the connection string, not db_connection, so Fill opens and closes
        ' its own connection for this query.
        Me.data_adapter = New SqlDataAdapter(full_command, m_ConnectString)
        ' A new DataSet on each load keeps rows from the previous voucher out of Tables(0).
        Me.data_set = New DataSet()
        Me.data_adapter.Fill(Me.data_set)
        db_connection.Close()

        ' Make the single-record data-bound labels.
        Me.data_table = Me.data_set.Tables(0)
        ' Each binding is cleared before it is added again, because a second binding on the same
        ' Text property raises an ArgumentException.
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        ' A simple binding shows the current row, which is row 0 of a newly bound table. Label78
        ' and DomainUpDown1 therefore reflect the first row only.
        Label78.DataBindings.Add("text", Me.data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", Me.data_table, "brank")
        ' A zero permission flag disables the matching label and menu item pair. demo = 1 also
        ' blocks add, whatever ugeta holds.
        If ugeta = 0 Or demo = 1 Then
            Label21.Enabled = False
            MenuItem7.Enabled = False
        End If
        If ugetd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If ugetu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ugetp = 0 Then
            Label37.Enabled = False
            MenuItem8.Enabled = False
        End If
        ' DomainUpDown1 is bound to brank, so it shows the first returned row's rank and the
        ' user's rank is compared with that row only. VB converts the text to a number for the
        ' comparison. When the check fails, clear_voucher empties the grid, lists and totals.
        If urank >= DomainUpDown1.Text Then

            DisplayResults()
            ' The grid shows the same table that the single-value bindings read.
            Me.DataGrid1.DataSource = Me.data_set.Tables(0)
            Dim last_row As Integer = Me.data_set.Tables(0).Rows.Count - 1
            If last_row < 0 Then
                ' An empty result runs the cancel handler directly and sets lin to -1, the same
                ' value clear_voucher uses when nothing is shown.
                Label26_Click(sender, e)
                lin = -1
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Make the single-record data-bound labels.
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            ' The bindings below copy row 0's dedate, bnote, orderz, bon1, gacount, bal1 and bal2
            ' into controls. They are removed further down once the values have been read.
            DateTimePicker1.DataBindings.Add("text", Me.data_table, "dedate")
            TextBox2.DataBindings.Add("text", Me.data_table, "bnote")
            TextBox8.DataBindings.Add("text", Me.data_table, "orderz")
            ' now_orderz keeps the shown orderz as a number. Val turns empty or non-numeric text
            ' into 0.
            now_orderz = Val(TextBox8.Text)
            ComboBox19.DataBindings.Add("text", Me.data_table, "bon1")
            TextBox3.DataBindings.Add("text", Me.data_table, "gacount")

            ' "bal1".ToString.Trim is just "bal1", so Label18 binds to bal1 and Label17 to bal2.
            Label18.DataBindings.Add("text", Me.data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", Me.data_table, "bal2".ToString.Trim)

            ' old_name keeps the gacount shown after this load. It stays in the field after the
            ' bindings are cleared.
            old_name = TextBox3.Text

            ' VisibleRowCount counts the grid rows that fit on screen, so f depends on the grid's
            ' height as well as on the row total.
            f = DataGrid1.VisibleRowCount

            c = 0
            If last_row < 0 Then
                updat = 0
                Label21.Enabled = False ' add
                MenuItem7.Enabled = False ' add
                Label24.Enabled = False ' delete
                MenuItem2.Enabled = False ' delete
                Label25.Enabled = False ' save
                MenuItem4.Enabled = False ' save
                Label37.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True ' cancel
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            data_row = Me.data_set.Tables(0).Rows(last_row)
            ' car is read from the last row, so when a voucher has several rows the final row's
            ' carde is the one kept.
            car = data_row.Item("carde")

            ' Get the record's values.
            For i = 0 To last_row
                data_row = Me.data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i
            ' lin holds the index of the last row: 3 rows give 2, and -1 is used when nothing is
            ' loaded.
            lin = last_row

            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            For i = 0 To last_row
                ' DataGrid1.Item(row, column) reads column 0, the first field in the select. Val
                ' stops at the first character that is not a digit, so "1,250" adds only 1.
                c = c + Val(DataGrid1.Item(i, 0).ToString)

            Next i

            ' The sum is shown with the count pattern. Label10 stays at "00.00" on this path.
            Label9.Text = Format(c, count)

            ' Label18 holds bal1 as text, which VB converts for the comparison. When bal1 is 0,
            ' bal2 is taken as a negative balance.
            If Label18.Text = 0 Then
                balance = -Val(Label17.Text)
            Else : balance = Label18.Text
            End If
            ' Example: bal1 0, bal2 500 and c 200 give balance -500 and hh -700, so Label12 shows
            ' 700. bal1 1000 and c 300 give hh 700 in Label11. hh = 0 leaves both labels at
            ' "00.00".
            hh = balance - c
            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If

            ' With every binding removed, the controls keep the values they already show as plain
            ' text. Later changes to data_set no longer reach them, and the next load can add its
            ' bindings again.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            Me.Cursor = Cursors.Default

            ' With round_data = 2, add, delete, save and cancel are turned off after every
            ' successful load. Label37 and MenuItem8 are left as the permission checks set them.
            If round_data = 2 Then
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If
        Else
            ' The first row's brank was above urank, so the voucher is loaded but not shown.
            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' A voucher above the user's rank: its number stays in TextBox1, the grid, lists and totals
    ''' are emptied and the edit, delete and print controls disabled.
    ''' </summary>
    Private Sub clear_voucher()
        ' Clone copies the table's columns without its rows, so the grid keeps its column layout
        ' but shows no data.
        DataGrid1.DataSource = data_set.Tables(0).Clone()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        lin = -1
        ' The four total labels go back to the same "00.00" text a successful load starts from.
        Label9.Text = "00.00" : Label10.Text = "00.00" : Label11.Text = "00.00" : Label12.Text = "00.00"
        Label24.Enabled = False
        MenuItem2.Enabled = False
        Label25.Enabled = False
        MenuItem4.Enabled = False
        Label37.Enabled = False
        MenuItem8.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Steps to the previous voucher number. The query, rank check and totals work as in the
    ''' forward handler.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        Me.Cursor = Cursors.WaitCursor
        xxxl = 1
        first = 1
        ' Example: "42" becomes 41.
        TextBox1.Text = Val(TextBox1.Text) - 1
        k = Val(TextBox1.Text)

        old_number = TextBox1.Text
        Label21.Enabled = False ' add
        Label25.Enabled = True ' save
        Label24.Enabled = True ' delete
        Label26.Enabled = True ' cancel
        ' Stepping back leaves room ahead, so the forward controls are enabled again unless k
        ' equals h below.
        Label16.Enabled = True
        Label14.Enabled = True
        Label37.Enabled = True ' last
        MenuItem2.Enabled = True ' delete
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True ' save
        MenuItem5.Enabled = True ' cancel
        MenuItem7.Enabled = False ' add
        MenuItem8.Enabled = True ' last
        If k = h Then
            Label16.Enabled = False
            Label14.Enabled = False
        End If
        ' At k = s or k = 1 both backward controls are disabled, so this button cannot take the
        ' number below 1.
        If k = s Or k = 1 Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If

        InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط' and drarador005.bnumber =  '" & Modify_num(k) & "'", "", "")
        Dim select_command As String = ""
        ' select ...
        For Each field_info As FieldInfo In m_FieldInfos
            select_command = select_command & "," & field_info.DbName
            ' Add the AS clause if we need one.
            If field_info.DbName <> field_info.DisplayName Then select_command = select_command & "as [" & field_info.DisplayName & "]"
        Next field_info
        select_command = "select " & select_command.Substring(1)

        ' Complete the select command.
        Dim full_command As String = select_command & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        ' Perform the query.
        Dim db_connection As New SqlConnection(m_ConnectString)
        db_connection.Open()
        Me.data_adapter = New SqlDataAdapter(full_command, m_ConnectString)
        Me.data_set = New DataSet()
        Me.data_adapter.Fill(Me.data_set)
        db_connection.Close()

        ' Make the single-record data-bound labels.
        Me.data_table = Me.data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        Label78.DataBindings.Add("text", Me.data_table, "bname")
        ' As in the forward handler, the rank check below uses the first row's brank through this
        ' binding.
        DomainUpDown1.DataBindings.Add("text", Me.data_table, "brank")
        If ugeta = 0 Or demo = 1 Then
            Label21.Enabled = False
            MenuItem7.Enabled = False
        End If

        If ugetd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If ugetu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ugetp = 0 Then
            Label37.Enabled = False
            MenuItem8.Enabled = False
        End If

        If urank >= DomainUpDown1.Text Then

            DisplayResults()
            Me.DataGrid1.DataSource = Me.data_set.Tables(0)
            Dim last_row As Integer = Me.data_set.Tables(0).Rows.Count - 1

            ' Unlike the forward handler, an empty result here does not run the cancel handler. It
            ' disables add, delete, save and last itself and leaves only cancel enabled.
            If last_row < 0 Then
                Label21.Enabled = False ' add
                MenuItem7.Enabled = False ' add
                Label24.Enabled = False ' delete
                MenuItem2.Enabled = False ' delete
                Label25.Enabled = False ' save
                MenuItem4.Enabled = False ' save
                Label37.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True ' cancel
                lin = -1
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Make the single-record data-bound labels.
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Add("text", Me.data_table, "dedate")
            TextBox2.DataBindings.Add("text", Me.data_table, "bnote")
            TextBox8.DataBindings.Add("text", Me.data_table, "orderz")
            ' Read right after the orderz binding is added, as in the forward handler.
            now_orderz = Val(TextBox8.Text)
            ComboBox19.DataBindings.Add("text", Me.data_table, "bon1")
            TextBox3.DataBindings.Add("text", Me.data_table, "gacount")

            Label18.DataBindings.Add("text", Me.data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", Me.data_table, "bal2".ToString.Trim)

            old_name = TextBox3.Text

            If last_row < 0 Then
                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False ' delete
                Label25.Enabled = False ' save
                MenuItem2.Enabled = False ' delete
                MenuItem4.Enabled = False ' save
                MenuItem8.Enabled = False ' last
            End If

            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            data_row = Me.data_set.Tables(0).Rows(last_row)
            ' As before, the last row's carde wins when the voucher has several rows.
            car = data_row.Item("carde")

            ' Get the record's values.
            For i = 0 To last_row
                data_row = Me.data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i
            lin = last_row
            ' f and c depend only on the grid, so setting them after the lists changes nothing.
            f = DataGrid1.VisibleRowCount
            c = 0

            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            For i = 0 To last_row
                c = c + Val(DataGrid1.Item(i, 0).ToString)
            Next i

            Label9.Text = Format(c, count)
            ' Same balance rule as the forward handler: a zero bal1 turns bal2 into a negative
            ' balance before c is subtracted.
            If Label18.Text = 0 Then
                balance = -Val(Label17.Text)
            Else : balance = Label18.Text
            End If
            hh = balance - c
            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If

            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            Me.Cursor = Cursors.Default

            If round_data = 2 Then
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If
        Else
            ' The rank check failed, so the grid, lists and totals are emptied while TextBox1
            ' keeps the number.
            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' Reloads ListBox4 and ListBox5 for voucher hj from every drarador005 row with that number,
    ''' without the bkind filter the navigation queries use. There is no ORDER BY, so row order is
    ''' whatever the server returns. An empty result leaves both lists empty.
    ''' </summary>
    Private Sub get_newlists(ByVal hj As Integer)

        Dim dsNorthwind As New DataSet

        ' Define the database connection.
        Dim cnnNorthwind As String = CSUD

        ' The number is formatted with Modify_num and quoted, as in the navigation queries, so
        ' both match bnumber the same way.
        Dim select_command1 As String = "select * from drarador005 where bnumber =  '" & Modify_num(hj) & "'"

        ' Create Data Adapter 
        Dim daNorthwind As SqlDataAdapter = New SqlDataAdapter(select_command1, cnnNorthwind)

        ' DataSet that will hold the records. 
        dsNorthwind = New DataSet
        ' Fill The Dataset. 
        daNorthwind.Fill(dsNorthwind)

        ' Find the number of records in the DataTable.
        Dim last_row As Integer = dsNorthwind.Tables(0).Rows.Count - 1

        ListBox4.Items.Clear()
        ListBox5.Items.Clear()

        ' An empty result gives last_row = -1, so the loop does not run and the lists stay
        ' cleared.
        For row_index As Integer = 0 To last_row
            ' Get the next DataRow.
            data_row = dsNorthwind.Tables(0).Rows(row_index)

            ' Get the record's values.
            ListBox4.Items.Add(data_row.Item("serial"))
            ListBox5.Items.Add(data_row.Item("acount"))
        Next row_index

        ' Both values come from the text boxes as they stand, not from the rows loaded here.
        old_number = TextBox1.Text
        old_name = TextBox3.Text

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (character 13) runs the leave handler at once, and that handler does not read its
        ' event argument. When focus later leaves the box, Leave fires again and the voucher is
        ' loaded a second time.
        If e.KeyChar = ChrW(13) Then
            TextBox1_Leave(sender, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Loads whatever number is typed. k is Val of the text, so text that gives 0 or a number with
    ''' no matching rows reaches the empty branch.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Me.Cursor = Cursors.WaitCursor

        k = Val(TextBox1.Text)
        xxxl = 1
        ' Like k, this reads the text with Val, so non-numeric text counts as 0.
        old_number = Val(TextBox1.Text)
        Label26.Enabled = True ' cancel
        Label21.Enabled = False ' add
        Label25.Enabled = True ' save
        Label37.Enabled = True
        MenuItem2.Enabled = True ' delete
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True ' save
        MenuItem5.Enabled = True ' cancel
        MenuItem7.Enabled = False ' add
        MenuItem8.Enabled = True ' last

        ' Here only k = s disables the backward controls; the step-back handler also checks k = 1.
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If
        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If

        InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط' and drarador005.bnumber =  '" & Modify_num(k) & "'", "", "")
        Dim select_command As String = ""
        ' select ...
        For Each field_info As FieldInfo In m_FieldInfos
            select_command = select_command & "," & field_info.DbName
            ' Add the AS clause if we need one.
            If field_info.DbName <> field_info.DisplayName Then select_command = select_command & "as [" & field_info.DisplayName & "]"
        Next field_info
        select_command = "select " & select_command.Substring(1)

        ' Complete the select command.
        Dim full_command As String = select_command & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy


        ' Perform the query.
        Dim db_connection As New SqlConnection(m_ConnectString)
        db_connection.Open()
        Me.data_adapter = New SqlDataAdapter(full_command, m_ConnectString)
        Me.data_set = New DataSet()
        Me.data_adapter.Fill(Me.data_set)
        db_connection.Close()

        ' Make the single-record data-bound labels.
        Me.data_table = Me.data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()
        Label78.DataBindings.Add("text", Me.data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", Me.data_table, "brank")
        If ugeta = 0 Or demo = 1 Then
            Label21.Enabled = False
            MenuItem7.Enabled = False
        End If
        If ugetd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If
        If ugetu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If
        If ugetp = 0 Then
            Label37.Enabled = False
            MenuItem8.Enabled = False
        End If

        If urank >= DomainUpDown1.Text Then

            ' In this handler the empty-row check comes after the bindings are added, so on an
            ' empty result the controls stay bound to the empty table when the handler exits.
            DisplayResults()
            Me.DataGrid1.DataSource = Me.data_set.Tables(0)
            Dim last_row As Integer = Me.data_set.Tables(0).Rows.Count - 1

            ' Make the single-record data-bound labels.
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            DateTimePicker1.DataBindings.Add("text", Me.data_table, "dedate")
            ' TextBox2 shows the declaration column here, while the two step handlers show bnote.
            TextBox2.DataBindings.Add("text", Me.data_table, "declaration")
            TextBox8.DataBindings.Add("text", Me.data_table, "orderz")
            now_orderz = Val(TextBox8.Text)
            ComboBox19.DataBindings.Add("text", Me.data_table, "bon1")
            TextBox3.DataBindings.Add("text", Me.data_table, "gacount")
            Label18.DataBindings.Add("text", Me.data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", Me.data_table, "bal2".ToString.Trim)


            old_name = TextBox3.Text

            If last_row < 0 Then
                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False ' delete
                Label25.Enabled = False ' save
                Label21.Enabled = False ' add
                Label26.Enabled = True ' cancel
                MenuItem2.Enabled = False ' delete
                MenuItem4.Enabled = False ' save
                MenuItem7.Enabled = False ' add
                MenuItem8.Enabled = False ' last
                ' first is 0 only on this empty path and 1 after a successful load. The step
                ' handlers set it to 1 before querying, whatever the query returns.
                first = 0
                lin = -1
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            data_row = Me.data_set.Tables(0).Rows(last_row)
            car = data_row.Item("carde")

            ' Get the record's values.
            For i = 0 To last_row
                data_row = Me.data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i
            lin = last_row
            ' first is set only once rows have been listed, so it marks that a voucher with rows
            ' was loaded by number.
            first = 1
            f = DataGrid1.VisibleRowCount
            c = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            For i = 0 To last_row
                ' Same total as in the step handlers: Val of column 0 for each row, added into c.
                c = c + Val(DataGrid1.Item(i, 0).ToString)

            Next i

            Label9.Text = Format(c, count)

            If Label18.Text = 0 Then
                balance = -Val(Label17.Text)
            Else : balance = Label18.Text
            End If
            ' hh is the balance minus the total. Its sign chooses Label11 or Label12, and zero
            ' leaves both at "00.00".
            hh = balance - c
            If hh > 0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If

            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            Me.Cursor = Cursors.Default

            ' round_data = 2 applies here too, locking editing after a typed-number load.
            If round_data = 2 Then
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If
        Else
            ' The rank check failed here as well, so clear_voucher empties the view and resets the
            ' cursor.
            clear_voucher()
        End If
    End Sub

End Class
