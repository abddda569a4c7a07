' Loads one voucher's rows from drarador005, limited to a fixed bkind and one bnumber, into
' DataGrid1 and the form's controls, then works out a total and a balance difference.
' Label15_Click loads number s, Label16_Click loads number h, and TextBox1_Enter loads the number
' typed in TextBox1. Each calls InitializeForm, which sets m_FieldInfos and the m_ clause fields,
' then builds a SELECT from them and fills data_set. The two click handlers also gate controls by
' rank and flags, read first-row values through temporary bindings and fill ListBox4/ListBox5.
' bayan and get_nun are separate lookups that share the data_adapter5/data_set5/kk5/data_row5
' fields, which each call overwrites.
Imports System.Data.SqlClient

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        ' The shortcut needs all three conditions: a load has already set xxxl to 1, the number
        ' last read by TextBox1_Enter (k) is one past h, and the last load found rows (lin > -1).
        ' In that case the work goes to Label21_Click instead of reloading.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Call Label21_Click(sender, e)
            action = 2
        Else
            Me.Cursor = Cursors.WaitCursor

            ' These flags and old_number keep the shown voucher number, s, so later handlers can
            ' compare against it.
            xxxl = 1
            first = 1

            TextBox1.Text = s
            old_number = TextBox1.Text
            ' Label15/Label13 are disabled and Label14/Label16 enabled here, which is the mirror
            ' of Label16_Click. Each of the two handlers leaves only the other side of the pair
            ' clickable.
            Label21.Enabled = False
            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label16.Enabled = True
            Label15.Enabled = False
            Label14.Enabled = True
            Label13.Enabled = False
            Label37.Enabled = True
            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem7.Enabled = False
            MenuItem8.Enabled = True


            ' InitializeForm must run first because it sets m_FieldInfos, m_FromClause,
            ' m_JoinClause, m_GroupBy, m_OrderBy and m_ConnectString, which are used below.
            ' bnumber is matched as text, after Modify_num is applied to s.
            InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط' and drarador005.bnumber =  '" & Modify_num(s) & "'", "", "")


            ' Build the field list.
            Dim select_field_list As String = ""
            ' Each column is added with a leading comma. For example, fields bname and brank whose
            ' DbName equals DisplayName give ",bname,brank", and Substring(1) then turns that into
            ' "select bname,brank". An empty m_FieldInfos leaves "", and Substring(1) throws on
            ' it.
            For Each info As FieldInfo In m_FieldInfos
                select_field_list &= "," & _
                    info.DbName

                If info.DbName <> info.DisplayName Then
                    select_field_list &= "as [" & _
                        info.DisplayName & "]"
                End If
            Next info
            select_field_list = "select " & select_field_list.Substring(1)

            ' Build the complete SQL query.
            Dim sql_query As String
            sql_query = select_field_list & " " & _
                m_FromClause & " " & _
                m_JoinClause & " " & _
                m_GroupBy & " " & _
                m_OrderBy

            Dim db_cn As New SqlConnection(m_ConnectString)
            db_cn.Open()


            ' The adapter is built from the connection string itself, so Fill opens and closes its
            ' own connection.
            data_adapter = New SqlDataAdapter(sql_query, m_ConnectString)

            data_set = New DataSet
            data_adapter.Fill(data_set)
            db_cn.Close()
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            ' Binding to data_table makes each control show the current row, which is the first
            ' row, so brank below is the first row's rank.
            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")

            ' Each flag that is 0 turns off one control pair: ugeta for Label21/MenuItem7 (demo =
            ' 1 does too), ugetd for Label24/MenuItem2, ugetu for Label25/MenuItem4, and ugetp for
            ' Label37/MenuItem8.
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


            ' The voucher is shown only when the user's rank is at least the brank bound from its
            ' first row. The comparison converts that text to a number, so brank must be numeric.
            ' Otherwise clear_voucher empties the grid, lists and totals.
            If urank >= DomainUpDown1.Text Then
                DisplayResults()
                DataGrid1.DataSource = data_set.Tables(0)
                Dim last_row As Integer
                last_row = data_set.Tables(0).Rows.Count - 1
                ' With no rows, every action except Label26 is disabled and lin is set to -1,
                ' which Label15's shortcut test reads. The early exit also resets the cursor,
                ' because the normal reset further down is skipped.
                If last_row < 0 Then
                    Label21.Enabled = False
                    MenuItem7.Enabled = False
                    Label24.Enabled = False
                    MenuItem2.Enabled = False
                    Label25.Enabled = False
                    MenuItem4.Enabled = False
                    Label37.Enabled = False
                    MenuItem8.Enabled = False
                    Label26.Enabled = True
                    lin = -1
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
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
                    ' now_orderz is read right after the binding is added, so it holds the first
                    ' row's orderz. Val turns text that is not numeric into 0.
                    now_orderz = Val(TextBox8.Text)

                    ComboBox19.DataBindings.Add("text", data_table, "bon1")
                    TextBox3.DataBindings.Add("text", data_table, "gacount")
                    ' bal1 feeds Label18 and bal2 feeds Label17. Both are used only for the
                    ' balance calculation below.
                    Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
                    Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
                End If
                ' old_name keeps the first row's gacount before the bindings are removed.
                old_name = TextBox3.Text

                If last_row < 0 Then
                    updat = 0
                    Label37.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem8.Enabled = False
                End If

                ListBox4.Items.Clear()
                ListBox5.Items.Clear()

                ' car is taken from the last row's carde, while the bound controls show the first
                ' row.
                data_row = data_set.Tables(0).Rows.Item(last_row)
                car = data_row.Item("carde")

                ' ListBox4 and ListBox5 are filled in row order, so the same index in each list
                ' refers to one row's serial and acount.
                For i = 0 To last_row
                    data_row = data_set.Tables(0).Rows.Item(i)
                    ListBox4.Items.Add(data_row.Item("serial"))
                    ListBox5.Items.Add(data_row.Item("acount"))
                Next i

                lin = last_row

                f = DataGrid1.VisibleRowCount
                c = 0
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"

                For i = 0 To last_row
                    ' Column 0 of every grid row is summed with Val, so a cell that is not numeric
                    ' counts as 0.
                    c = c + Val(DataGrid1(i, 0).ToString)
                Next i
                Label9.Text = Format(c, count)
                ' A zero bal1 means the balance is bal2 negated. For example, bal1 = 0, bal2 = 150
                ' and c = 100 give balance -150 and hh -250, so Label12 shows 250. With bal1 = 500
                ' and c = 200, hh is 300 and goes to Label11. Label18's text must convert to a
                ' number for this test.
                If Label18.Text = 0 Then
                    balance = -Val(Label17.Text)
                Else
                    balance = Label18.Text
                End If
                hh = balance - c
                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                ElseIf hh < 0 Then
                    Label12.Text = Format(Math.Abs(hh), count)
                End If

                ' All bindings are removed once the values have been read, so later edits to these
                ' controls no longer reach data_table.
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

                ' When round_data is 2, the Label21/24/25/26 actions and their menu items stay off
                ' even if the flags above allowed them.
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
                clear_voucher()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the reload branch of Label15_Click, but for number h and with no shortcut test.
    ''' Here Label16/Label14 are disabled and Label15/Label13 enabled.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        Me.Cursor = Cursors.WaitCursor

        first = 1
        TextBox1.Text = h
        xxxl = 1
        old_number = TextBox1.Text
        Label21.Enabled = False
        Label25.Enabled = True
        Label24.Enabled = True
        Label26.Enabled = True
        Label16.Enabled = False
        Label15.Enabled = True
        Label14.Enabled = False
        Label13.Enabled = True
        Label37.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        MenuItem8.Enabled = True

        InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط' and drarador005.bnumber =  '" & Modify_num(h) & "'", "", "")

        ' Build the field list.
        Dim select_field_list As String = ""
        For Each info As FieldInfo In m_FieldInfos
            select_field_list &= "," & _
                info.DbName

            If info.DbName <> info.DisplayName Then
                select_field_list &= "as [" & _
                    info.DisplayName & "]"
            End If
        Next info
        select_field_list = "select " & select_field_list.Substring(1)

        ' Build the complete SQL query.
        Dim sql_query As String
        sql_query = select_field_list & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy

        Dim db_cn As New SqlConnection(m_ConnectString)
        db_cn.Open()


        data_adapter = New SqlDataAdapter(sql_query, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        db_cn.Close()
        data_table = data_set.Tables(0)
        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        Label78.DataBindings.Add("text", data_table, "bname")
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")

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
            DataGrid1.DataSource = data_set.Tables(0)
            Dim last_row As Integer
            last_row = data_set.Tables(0).Rows.Count - 1
            If last_row < 0 Then
                Label21.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label37.Enabled = False
                MenuItem8.Enabled = False
                Label26.Enabled = True
                lin = -1
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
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
                now_orderz = Val(TextBox8.Text)

                ComboBox19.DataBindings.Add("text", data_table, "bon1")
                TextBox3.DataBindings.Add("text", data_table, "gacount")
                Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
                Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            End If

            old_name = TextBox3.Text

            If last_row < 0 Then
                updat = 0
                Label37.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If

            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            data_row = data_set.Tables(0).Rows.Item(last_row)
            car = data_row.Item("carde")

            For i = 0 To last_row
                data_row = data_set.Tables(0).Rows.Item(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next i

            lin = last_row

            f = DataGrid1.VisibleRowCount
            c = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            For i = 0 To last_row
                c = c + Val(DataGrid1(i, 0).ToString)
            Next i
            Label9.Text = Format(c, count)
            If Label18.Text = 0 Then
                balance = -Val(Label17.Text)
            Else
                balance = Label18.Text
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
            clear_voucher()
        End If
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter

        ' k is also the value that Label15_Click compares against h + 1. Text that is not numeric
        ' gives 0.
        k = Val(TextBox1.Text.Trim)

        InitializeForm(" ", CSUD, "from drarador005", "where drarador005.bkind = 'قبض قسط' and drarador005.bnumber =  '" & Modify_num(k) & "'", "", "")


        ' Build the field list.
        Dim select_field_list As String = ""
        For Each info As FieldInfo In m_FieldInfos
            select_field_list &= "," & _
                info.DbName

            If info.DbName <> info.DisplayName Then
                select_field_list &= "as [" & _
                    info.DisplayName & "]"
            End If
        Next info
        select_field_list = "select " & select_field_list.Substring(1)

        ' Build the complete SQL query.
        Dim sql_query As String
        sql_query = select_field_list & " " & _
            m_FromClause & " " & _
            m_JoinClause & " " & _
            m_GroupBy & " " & _
            m_OrderBy

        Dim db_cn As New SqlConnection(m_ConnectString)
        db_cn.Open()


        data_adapter = New SqlDataAdapter(sql_query, m_ConnectString)
        data_set = New DataSet

        data_adapter.Fill(data_set)
        db_cn.Close()
        ' Unlike the click handlers, there is no rank check or control gating here. Only
        ' DateTimePicker1 is bound, and that binding is left in place.
        DisplayResults()
        DataGrid1.DataSource = data_set.Tables(0)
        data_table = data_set.Tables(0)
        Dim last_row As Integer
        last_row = data_set.Tables(0).Rows.Count - 1

        DateTimePicker1.DataBindings.Clear()

        DateTimePicker1.DataBindings.Add("text", data_table, "dedate")

        f = DataGrid1.VisibleRowCount
        c = 0
        Label9.Text = "00.00"
        Label10.Text = "00.00"
        Label11.Text = "00.00"
        Label12.Text = "00.00"
        ' last_row is -1 when no rows match, so the loop does not run and c stays 0.
        For i = 0 To last_row
            c = c + Val(DataGrid1(i, 0).ToString)
        Next i
        If c > 0 Then
            Label10.Text = Format(c, count)
        ElseIf c < 0 Then
            Label9.Text = Format(c, count)
        End If
        ' balance is not recomputed here, so hh uses the balance left from the last Label15 or
        ' Label16 load, or 0 before any load. Unlike those loads, a positive total goes to Label10
        ' and a negative one to Label9.
        hh = balance - c
        If hh > 0 Then
            Label11.Text = Format(hh, count)
        ElseIf hh < 0 Then
            Label12.Text = Format(Math.Abs(hh), count)
        End If
    End Sub
    ''' <summary>
    ''' Puts the fixed prefix plus the aname of the last matching treetable row (acom = t1, cchek =
    ''' 1, sorted by aname ascending) into TextBox2. If nothing matches, TextBox2 keeps its text.
    ''' </summary>
    Public Sub bayan(ByVal t1 As String)
        Try
            strSQL5 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"

            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            ' A Nothing t1 is sent as an empty string, so the parameter always has a value.
            data_adapter5.SelectCommand.Parameters.AddWithValue("@acom", If(t1, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                data_row5 = data_set5.Tables(0).Rows.Item(kk5)
                TextBox2.Text = "دفعة " & data_row5.Item("aname")
            End If
        Catch ex As Exception
            ' Any query error is shown in a message box with code A2481, and TextBox2 is left
            ' unchanged.
            MsgBox(ex.Message, 48, "DorroRio - A2481")
        End Try
    End Sub
    ''' <summary>
    ''' Returns Val of taa01 from the last drarador004 row whose taa02 equals t1, with rows sorted
    ''' by taa01. The numeric result is converted to the String nu.
    ''' </summary>
    Public Function get_nun(ByVal t1 As String)
        Dim nu As String = ""
        Try
            strSQL5 = "select * from drarador004 where taa02 = @taa02 order by taa01"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa02", If(t1, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            ' With no matching rows, nu stays "" and that empty string is returned.
            If kk5 >= 0 Then
                data_row5 = data_set5.Tables(0).Rows.Item(kk5)
                nu = Val(data_row5.Item("taa01"))
            End If
            Return nu
        Catch ex As Exception
            ' After an error the message box with code A2478 is shown and the function ends
            ' without a Return, so the caller gets Nothing.
            MsgBox(ex.Message, 48, "DorroRio - A2478")
        End Try
    End Function
End Class
