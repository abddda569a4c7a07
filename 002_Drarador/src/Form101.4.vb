' Loads one voucher from table bond4, restricted to a fixed bkind value, into Form101 by its
' number. The number can be reached by stepping forward (Label14), stepping back (Label13), or
' typing it into TextBox1 and pressing Enter or leaving the box. Each path sets k and the enabled
' state of the labels and menu items from the bounds s and h and the flags udailya, udailyd,
' udailyu, udailyp, demo and round_data. It then builds a SELECT from m_FieldInfos after
' InitializeForm and fills the shared data_set and data_table. If urank is high enough, the rows
' go to DataGrid1, ListBox4 and ListBox5, and column totals and a balance go to Label9–Label12;
' otherwise clear_voucher empties the display. Header fields are bound only long enough to copy
' the first row's values, and shared fields such as k, lin, car, first, old_number and old_name
' stay set after each load.
Imports System.Data.SqlClient

Partial Public Class Form101
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Steps to the next voucher number. Val turns empty or non-numeric text into 0, so an empty
    ''' TextBox1 becomes 1, and k and old_number take the new number. Controls are broadly enabled
    ''' first so that the permission checks after the query can switch individual ones back off.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        Me.Cursor = Cursors.WaitCursor
        first = 1
        TextBox1.Text = Val(TextBox1.Text) + 1
        k = Val(TextBox1.Text)
        xxxl = 1
        old_number = TextBox1.Text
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

        ' Reaching h disables Label14 and Label16, so forward stepping stops at h; Label13 and
        ' Label15 remain enabled on this path.
        If k = h Then
            Label16.Enabled = False
            Label14.Enabled = False
        End If

        Dim sSelectStatement As String
        Dim sFieldList As String

        ' The WHERE piece selects rows whose bkind equals the fixed literal here, trailing space
        ' included, and whose bnumber equals Modify_num(k) as a quoted string. This call runs
        ' before the m_ fields below are read.
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber =  '" & Modify_num(k) & "'", "", "")


        ' Builds a comma-led list of columns. Example: entries (bnumber, bnumber) and (bname,
        ' Name) give ",bnumber,bname as [Name]", aliasing only where the display name differs from
        ' the database name.
        For Each uFieldInfo As FieldInfo In m_FieldInfos
            sFieldList = sFieldList & "," & uFieldInfo.DbName

            If uFieldInfo.DbName <> uFieldInfo.DisplayName Then
                sFieldList = sFieldList & " as [" & uFieldInfo.DisplayName & "]"
            End If
        Next

        ' Substring(1) drops the leading comma; this needs at least one entry in m_FieldInfos,
        ' since sFieldList is otherwise still Nothing.
        sFieldList = "select " & sFieldList.Substring(1)

        ' The pieces are joined with single spaces, so an empty piece only leaves extra spaces in
        ' the statement.
        sSelectStatement = sFieldList & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        Dim objConnection As New SqlConnection(m_ConnectString)

        objConnection.Open()


        ' Given a connection string, the adapter makes its own SqlConnection, which Fill opens and
        ' closes; the rows land in a fresh data_set that replaces the previous voucher's.
        data_adapter = New SqlClient.SqlDataAdapter(sSelectStatement, m_ConnectString)

        data_set = New DataSet()

        data_adapter.Fill(data_set)
        objConnection.Close()


        data_table = data_set.Tables(0)


        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()


        ' A simple binding shows the current row of data_table, which after a fresh Fill is row 0,
        ' so Label78 and DomainUpDown1 take that row's bname and brank.
        Label78.DataBindings.Add("text", data_table, "bname")

        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

        ' Each flag at 0 disables one label together with its menu item so both routes to the same
        ' command stay in step; these checks come after the blanket enabling above and so override
        ' it.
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

        ' The voucher is shown only when the user's rank is at least the brank bound just above
        ' from the first row. Otherwise the grid, lists, totals and balance labels are emptied
        ' and the edit controls disabled.
        If urank >= DomainUpDown1.Text Then

            DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)

            ' Index of the last row, or -1 when no row matched the number.
            Dim defined_rows As Integer = data_set.Tables(0).Rows.Count - 1

            ' With no rows, Label20, Label24, Label25 and Label48 and their menu items are
            ' disabled, Label26 is enabled and lin becomes -1. The handler then returns before the
            ' header bindings are made and while Label78 and DomainUpDown1 are still bound.
            If defined_rows < 0 Then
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
                Exit Sub


            End If
            ' new_balance runs before TextBox3 is rebound to gacount below, so it receives the
            ' text TextBox3 shows at this moment, not this voucher's gacount.
            new_balance(TextBox3.Text.Trim)

            '^^^............
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()

            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()


            ' These bindings copy row 0's header values into the controls; Label18 and Label17
            ' receive bal1 and bal2, which the balance step below reads back from their text.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            '^^^^^^^^^

            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)


            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)

            ' old_name records row 0's gacount as now shown in TextBox3.
            old_name = TextBox3.Text

            '^^^^^^^^^^^^^^

            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0


            If defined_rows < 0 Then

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

            ' car takes carde from the last row; defined_rows is at least 0 here because the empty
            ' case has already returned.
            data_row = data_set.Tables(0).Rows(defined_rows)


            car = data_row("carde")

            ' One item per row is added in row order, so index i in ListBox4 (serial) and ListBox5
            ' (acount) matches row i of the grid.
            For i = 0 To defined_rows

                data_row = data_set.Tables(0).Rows(i)

                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))

            Next


            ' lin holds the index of the last loaded row; every empty or hidden case sets it to
            ' -1.
            lin = defined_rows


            '^^^^^^^^

            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' d sums grid column 0 and c sums column 1 over all rows; Val reads the leading number
            ' of each cell's text and yields 0 for empty or non-numeric cells.
            For i = 0 To defined_rows

                d = d + Val(DataGrid1.Item(i, 0).ToString)

                c = c + Val(DataGrid1.Item(i, 1).ToString)

            Next

            ' Both totals are formatted with count when either is positive. The ElseIf after this
            ' block touches Label10 only when Label9 reads nonzero, so at most one of the two is
            ' reset to 00.00.
            If d > 0 Then
                Label9.Text = Format(d, count)
                Label10.Text = Format(c, count)
            ElseIf c > 0 Then
                Label9.Text = Format(d, count)
                Label10.Text = Format(c, count)

            Else
                Label9.Text = "00.00"
                Label10.Text = "00.00"

            End If
            If Val(Label9.Text) = 0 Then
                Label9.Text = "00.00"
            ElseIf Val(Label10.Text) = 0 Then
                Label10.Text = "00.00"
            End If
            ' hh = bal1 + d − (bal2 + c). Example: bal1 500, bal2 0, d 200 and c 50 give 650,
            ' shown in Label11 with Label12 at 00.00; a negative result goes to Label12 as its
            ' absolute value. CDbl needs both label texts to be numeric.
            hh = CDbl(Label18.Text) + d - (CDbl(Label17.Text) + c)

            If hh > 0 Then
                Label11.Text = Format(hh, count)
                Label12.Text = "00.00"
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
                Label11.Text = "00.00"
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"

            End If


            ' Removing every binding leaves the copied texts in place but detaches the controls
            ' from data_table, so the next load can add the same bindings again without two
            ' bindings on one property.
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

            ' round_data = 2 disables Label20, Label24, Label25, Label26 and MenuItem2, 4, 5 and 7
            ' after all other checks, so it overrides both the permission flags and the loaded
            ' state.
            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If


        Else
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
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        Label24.Enabled = False
        MenuItem2.Enabled = False
        Label25.Enabled = False
        MenuItem4.Enabled = False
        Label48.Enabled = False
        MenuItem8.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

        ' When xxxl is 1, k is one past h and the loaded voucher has rows, the click is handed to
        ' Label20_Click and action is set to 1 instead of stepping back.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Call Label20_Click(sender, e)
            action = 1
            Exit Sub
        End If


        xxxl = 1

        Me.Cursor = Cursors.WaitCursor

        first = 1
        ' Otherwise it steps back one number. Label14 and Label16 are re-enabled because k has
        ' moved below its previous value, and the checks below disable the pair at whichever bound
        ' k now equals.
        TextBox1.Text = Val(TextBox1.Text) - 1

        k = Val(TextBox1.Text)

        old_number = TextBox1.Text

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



        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If
        ' At k = s, Label13 and Label15 are disabled, so backward stepping stops at s.
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If


        Dim sSelectStatement As String
        Dim sFieldList As String

        ' From here the load matches Label14_Click, except that the list rebuild comes before the
        ' totals are reset.
        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber = '" & Modify_num(k) & "'", "", "")


        For Each uFieldInfo As FieldInfo In m_FieldInfos
            sFieldList = sFieldList & "," & uFieldInfo.DbName

            If uFieldInfo.DbName <> uFieldInfo.DisplayName Then
                sFieldList = sFieldList & " as [" & uFieldInfo.DisplayName & "]"
            End If
        Next

        sFieldList = "select " & sFieldList.Substring(1)

        sSelectStatement = sFieldList & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

        Dim objConnection As New SqlConnection(m_ConnectString)

        objConnection.Open()

        data_adapter = New SqlClient.SqlDataAdapter(sSelectStatement, m_ConnectString)

        data_set = New DataSet()

        data_adapter.Fill(data_set)
        objConnection.Close()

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

        If urank >= DomainUpDown1.Text Then

            DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)

            Dim defined_rows As Integer = data_set.Tables(0).Rows.Count - 1

            If defined_rows < 0 Then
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
                Exit Sub

            End If

            new_balance(TextBox3.Text.Trim)

            '^^^............

            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()

            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()


            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            '^^^^^^^^^

            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)


            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)


            old_name = TextBox3.Text


            '^^^^^^^^^^^^^^


            If defined_rows < 0 Then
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



            data_row = data_set.Tables(0).Rows(defined_rows)


            car = data_row("carde")

            For i = 0 To defined_rows

                data_row = data_set.Tables(0).Rows(i)

                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))

            Next


            lin = defined_rows


            '^^^^^^^^
            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0

            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            For i = 0 To defined_rows

                d = d + Val(DataGrid1.Item(i, 0).ToString)

                c = c + Val(DataGrid1.Item(i, 1).ToString)

            Next
            If d > 0 Then
                Label9.Text = Format(d, count)
                Label10.Text = Format(c, count)
            ElseIf c > 0 Then
                Label9.Text = Format(d, count)
                Label10.Text = Format(c, count)

            Else
                Label9.Text = "00.00"
                Label10.Text = "00.00"

            End If
            If Val(Label9.Text) = 0 Then
                Label9.Text = "00.00"
            ElseIf Val(Label10.Text) = 0 Then
                Label10.Text = "00.00"
            End If
            hh = CDbl(Label18.Text) + d - (CDbl(Label17.Text) + c)

            If hh > 0 Then
                Label11.Text = Format(hh, count)
                Label12.Text = "00.00"
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)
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
            DateTimePicker1.DataBindings.Clear()

            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()

            Me.Cursor = Cursors.Default


            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If

        Else
            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox4 and ListBox5 from every bond4 row whose bnumber is Modify_num(hj), with no
    ''' bkind filter, using its own DataSet so data_set and the grid are untouched. The shared
    ''' data_row ends on the last row read. With no rows, ko is -1, the loop does not run and both
    ''' lists stay empty. old_number and old_name are then taken from TextBox1 and TextBox3 as they
    ''' stand.
    ''' </summary>
    Private Sub get_newlists(ByVal hj As Integer)

        Dim objTbl As New DataSet
        Dim oradp As SqlDataAdapter
        Dim sql As String

        sql = "select * from bond4 where bnumber =  '" & Modify_num(hj) & "'"

        oradp = New SqlDataAdapter(sql, CSUD)

        objTbl = New DataSet()

        oradp.Fill(objTbl)
        Dim ko As Integer

        ko = objTbl.Tables(0).Rows.Count - 1

        ListBox4.Items.Clear()
        ListBox5.Items.Clear()

        For n As Integer = 0 To ko

            data_row = objTbl.Tables(0).Rows(n)

            ListBox4.Items.Add(data_row("serial"))
            ListBox5.Items.Add(data_row("acount"))

        Next
        old_number = TextBox1.Text
        old_name = TextBox3.Text
    End Sub

    ''' <summary>
    ''' Enter (carriage return) runs the same load as leaving the box. TextBox1_Leave does not read
    ''' e, so passing the unassigned empty_args, which is Nothing, is enough.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim empty_args As System.EventArgs
        If e.KeyChar = ControlChars.Cr Then TextBox1_Leave(sender, empty_args)
    End Sub

    ''' <summary>
    ''' Loads whatever number is typed into TextBox1, with Val giving 0 for non-numeric text. All
    ''' four stepping labels are enabled first and then disabled at s or h, so their state fits
    ''' wherever the number lies.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        Me.Cursor = Cursors.WaitCursor

        k = Val(TextBox1.Text)

        xxxl = 1

        old_number = TextBox1.Text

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
        Label13.Enabled = True
        Label14.Enabled = True
        Label15.Enabled = True
        Label16.Enabled = True
        If k = s Then
            Label13.Enabled = False
            Label15.Enabled = False
        End If

        If k = h Then
            Label14.Enabled = False
            Label16.Enabled = False
        End If

        Dim sSelectStatement As String
        Dim sFieldList As String


        InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber =  '" & Modify_num(k) & "'", "", "")


        For Each uFieldInfo As FieldInfo In m_FieldInfos
            sFieldList = sFieldList & "," & uFieldInfo.DbName

            If uFieldInfo.DbName <> uFieldInfo.DisplayName Then
                sFieldList = sFieldList & " as [" & uFieldInfo.DisplayName & "]"
            End If
        Next

        sFieldList = "select " & sFieldList.Substring(1)

        sSelectStatement = sFieldList & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy


        Dim objConnection As New SqlConnection(m_ConnectString)


        objConnection.Open()

        data_adapter = New SqlClient.SqlDataAdapter(sSelectStatement, m_ConnectString)

        data_set = New DataSet()

        data_adapter.Fill(data_set)
        objConnection.Close()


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

        If urank >= DomainUpDown1.Text Then


            DisplayResults()

            DataGrid1.DataSource = data_set.Tables(0)

            ' On this path new_balance runs before the empty check, and the header bindings below
            ' are made even when no rows came back.
            new_balance(TextBox3.Text.Trim)

            Dim defined_rows As Integer = data_set.Tables(0).Rows.Count - 1
            '^^^............
            TextBox2.DataBindings.Clear()
            TextBox8.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()

            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()

            Label18.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()


            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            '^^^^^^^^^

            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)


            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)


            old_name = TextBox3.Text

            '^^^^^^^^^^^^^^
            If defined_rows < 0 Then
                ' With no rows, first becomes 0 (it is 1 after a load with rows), lin -1 and
                ' Label26 enabled while the change controls are disabled; the handler returns with
                ' all bindings still attached.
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
                Exit Sub

            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            data_row = data_set.Tables(0).Rows(defined_rows)


            car = data_row("carde")

            For i = 0 To defined_rows

                data_row = data_set.Tables(0).Rows(i)

                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))
            Next

            lin = defined_rows
            '^^^^^^^^
            first = 1

            f = DataGrid1.VisibleRowCount
            c = 0
            d = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            ' Here c sums column 0 and d sums column 1, the reverse of the names in the stepping
            ' handlers, and Label9 and Label10 always show the formatted totals, even when zero.
            For i = 0 To defined_rows

                c = c + Val(DataGrid1.Item(i, 0).ToString)

                d = d + Val(DataGrid1.Item(i, 1).ToString)

            Next

            Label9.Text = Format(c, count)
            Label10.Text = Format(d, count)


            ' balance1 comes from Label18 (bal1) unless that text equals 0 as a number, in which
            ' case it is Label17 (bal2) negated.
            If Label18.Text = 0 Then

                balance1 = -Val(Label17.Text)
            Else

                balance1 = Label18.Text
            End If

            ' Example: bal1 0, bal2 300, column 0 total 100 and column 1 total 40 give balance1 =
            ' −300 and hh = 100 − 40 − 300 = −240, shown as 240 in Label12.
            hh = c - d + balance1

            ' Each sign branch writes only one label; the other keeps the 00.00 set before the
            ' loop.
            If hh > 0 Then
                Label11.Text = Format(hh, count)

            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), count)

            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"

            End If
            '^^^^^^^^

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
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If
        Else
            clear_voucher()
        End If

    End Sub


End Class
