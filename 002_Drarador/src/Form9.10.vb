' Edits multi-line debit/credit entries stored in the bond4 table, together with per-account
' tables whose names come from passing an account name through modify_table three times. Label26
' prepares a blank new entry, Label36 deletes the loaded entry and hands the preceding number to
' after_del, and after_del reloads one entry and recomputes its totals and running balance.
' update_record and update_record1 write single rows through the connection owned by the form's
' oCmd. The steps share form-level state: lin (index of the last loaded row, -1 when none),
' data_set, balance and the permission flags udailya, udailyd, udailyu and udailyp, which are
' reapplied after each load.
Imports System.Data.SqlClient

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

#Region "  التعريف التلقائي  "



#End Region

#Region "  تعريف متغيرات العمل   "

#End Region

#Region "  تعريف كلاس التحديث  "
    ''' <summary>
    ''' Updates the rows of table_name whose column named by t7 equals t8 and whose bkind and serial
    ''' also match. table_name and t7 are spliced into the SQL text, so they must be valid
    ''' identifiers. The data values travel as parameters, and a Nothing string is sent as an empty
    ''' string. The Decimal amounts are sent as text produced by CStr, which follows the current
    ''' culture.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As Integer)

        Dim strSQL As String = "update " & table_name & " set  debt = @debt, credit = @credit, acount = @acount, declaration = @declaration, dedate = @dedate, bnote = @bnote where " & t7 & " = @key and bkind = @bkind and serial = @serial"
        ' Borrows the connection of the form-level oCmd instead of opening a new one. That
        ' connection must be closed on entry, because SqlConnection.Open throws on an open
        ' connection and the error would only reach the message box.
        Dim oCmd As New SqlCommand(strSQL, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@debt", CStr(t1))
        oCmd.Parameters.AddWithValue("@credit", CStr(t2))
        oCmd.Parameters.AddWithValue("@acount", If(t3, ""))
        oCmd.Parameters.AddWithValue("@declaration", If(t4, ""))
        oCmd.Parameters.AddWithValue("@dedate", If(t5, ""))
        oCmd.Parameters.AddWithValue("@bnote", If(t6, ""))
        oCmd.Parameters.AddWithValue("@key", CStr(t8))
        oCmd.Parameters.AddWithValue("@bkind", If(t9, ""))
        oCmd.Parameters.AddWithValue("@serial", t10)

        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            ' The shared connection is closed whether the update succeeded or failed, so the next
            ' caller can open it again.
            Me.oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same write path as update_record, but the row is matched by serial alone, and gacount, bal1,
    ''' bal2 and brank are also set. The serial is the last parameter (t11), after t12, t13 and t14,
    ''' so callers must pass arguments in that order. brank and serial are sent as strings converted
    ''' from Integer.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As Integer, ByVal t11 As Integer)
        Dim strSQL As String = "update " & table_name & " set  debt = @debt, credit = @credit, acount = @acount, declaration = @declaration, dedate = @dedate, bnote = @bnote, gacount = @gacount, bal1 = @bal1, bal2 = @bal2, brank = @brank where serial = @serial"
        Dim oCmd As New SqlCommand(strSQL, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@debt", CStr(t1))
        oCmd.Parameters.AddWithValue("@credit", CStr(t2))
        oCmd.Parameters.AddWithValue("@acount", If(t3, ""))
        oCmd.Parameters.AddWithValue("@declaration", If(t4, ""))
        oCmd.Parameters.AddWithValue("@dedate", If(t5, ""))
        oCmd.Parameters.AddWithValue("@bnote", If(t6, ""))
        oCmd.Parameters.AddWithValue("@gacount", If(t7, ""))
        oCmd.Parameters.AddWithValue("@bal1", If(t12, ""))
        oCmd.Parameters.AddWithValue("@bal2", If(t13, ""))
        oCmd.Parameters.AddWithValue("@brank", CStr(t14))
        oCmd.Parameters.AddWithValue("@serial", CStr(t11))

        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            Me.oCmd.Connection.Close() ' always close or table is locked
        End Try
    End Sub

#End Region

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        Try
            ' When round_data is 2 the handler does nothing.
            If round_data = 2 Then
            Else
                Dim selection_clause As String
                Dim strSQL As String

                ' Puts the form into new-entry mode. The edit, delete, print and related menu
                ' commands are disabled until an entry exists, and lin = -1 marks that no rows are
                ' loaded.
                first = 0
                Label94.Visible = False
                Label20.Enabled = False
                Label25.Enabled = False
                Label24.Enabled = False
                Label48.Enabled = False
                MenuItem2.Enabled = False
                MenuItem3.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
                MenuItem8.Enabled = False
                DateTimePicker1.Value = Module1.new_date
                get_number("bond4")
                lin = -1
                ' get_number runs first, and new_number + 1 is then taken as the number for the
                ' new entry. For example, if new_number is 57, TextBox1 shows 58 and the grid is
                ' queried for bnumber 58, which is expected to return no rows.
                TextBox1.Text = new_number + 1
                Label16.Enabled = False
                Label15.Enabled = True
                Label14.Enabled = False
                Label13.Enabled = True
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bnumber = '" &
                             modify_num(new_number + 1) & "'", "", "")

                selection_clause = ""

                ' Builds the column list from m_FieldInfos. Each field adds a leading comma and,
                ' when its display name differs, an alias. Substring(1) then drops the first
                ' comma: fields debt and credit give ",debt,credit" and then "select debt,credit".
                ' An empty m_FieldInfos would make Substring(1) throw.
                For Each field_info As FieldInfo In m_FieldInfos
                    selection_clause &= "," & field_info.DbName

                    If field_info.DbName <> field_info.DisplayName Then
                        selection_clause &= "as [" & field_info.DisplayName & "]"
                    End If
                Next

                selection_clause = "select " & selection_clause.Substring(1)


                strSQL = selection_clause & " " & _
                                m_FromClause & " " & _
                                m_JoinClause & " " & _
                                m_GroupBy & " " & _
                                m_OrderBy

                Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(m_ConnectString)

                ' Opening and closing a connection before the fill makes a bad connection string
                ' fail here, inside the Try.
                cn.Open()
                cn.Close()


                data_adapter = New SqlClient.SqlDataAdapter(strSQL, m_ConnectString)    'Fill the dataadapter.


                data_set = New DataSet  'Fill the dataset 

                data_adapter.Fill(data_set)


                DisplayResults()    'display results 

                DataGrid1.DataSource = data_set.Tables(0)

                DateTimePicker1.Value = Now

                TextBox2.Text = ""
                TextBox3.Text = dai_box

                Dim data_set2 As New DataSet
                Dim data_adapter2 As SqlDataAdapter
                Dim table_name As String

                ' The account table name is derived from dai_box by applying modify_table three
                ' times. The same triple pass is used in Label36_Click, so both places resolve to
                ' the same table.
                name1 = modify_table(dai_box)
                name1 = modify_table(name1)
                name1 = modify_table(name1)
                table_name = "select * from " & name1 'dai_box

                Dim cn1 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)
                cn1.Open()
                cn1.Close()
                data_adapter2 = New SqlDataAdapter(table_name, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                Dim p As Integer
                ' Sums debt and credit over every row of the account table. Val turns non-numeric
                ' or empty cells into 0 rather than throwing.
                p = data_set2.Tables(0).Rows.Count - 1
                bd = 0
                bc = 0
                balance = 0
                For i = 0 To p
                    data_row = data_set2.Tables(0).Rows(i)

                    bd = bd + Val(data_row("debt"))
                    bc = bc + Val(data_row("credit"))

                Next i
                balance = 0
                balance = bd - bc
                Label17.Text = "00.00"
                Label18.Text = "00.00"

                ' A positive balance goes to Label18; zero or negative goes to Label17 as an
                ' absolute value. For example, debt 500 and credit 200 give 300 in Label18 and
                ' leave Label17 at "00.00". Debt 100 and credit 400 give 300 in Label17.
                If balance > 0 Then
                    Label18.Text = Format(balance, count)
                Else
                    Label17.Text = Format(Math.Abs(balance), count)
                End If

                ' Reloads the grid for the new number read back from TextBox1. Here bnumber is
                ' compared unquoted and filtered by bkind, unlike the first query.
                k = Val(TextBox1.Text)
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية '  and bond4.bnumber = " &
                             k, "", "")
                selection_clause = ""
                Dim data_set1 As New DataSet
                For Each field_info As FieldInfo In m_FieldInfos
                    selection_clause &= "," & field_info.DbName
                    If field_info.DbName <> field_info.DisplayName Then
                        selection_clause &= "as [" & field_info.DisplayName & "]"
                    End If
                Next

                selection_clause = "select " & selection_clause.Substring(1)
                strSQL = selection_clause & " " & _
                             m_FromClause & " " & _
                             m_JoinClause & " " & _
                             m_GroupBy & " " & _
                             m_OrderBy
                Dim cn2 As SqlClient.SqlConnection = New SqlClient.SqlConnection(m_ConnectString)
                cn2.Open()
                cn2.Close()
                Dim data_adapter1 As SqlDataAdapter = New SqlDataAdapter(strSQL, m_ConnectString)
                data_adapter1.Fill(data_set1)
                DisplayResults()
                DataGrid1.DataSource = data_set1.Tables(0)
                Dim data_table1 As DataTable
                data_table1 = data_set1.Tables(0)
                DateTimePicker1.DataBindings.Clear()


                ' Resets the entry totals (c, d and Labels 9 to 12) so that lines added to the new
                ' entry start from zero.
                f = DataGrid1.VisibleRowCount
                c = 0
                d = 0
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"
                Label78.Text = user_name

                DomainUpDown1.Text = "1"

                ' Permission flags override the defaults: each flag at 0 keeps its button and menu
                ' item disabled, and demo = 1 also blocks the command guarded by udailya.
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

                ' The next order number is one more than the highest bar in history. For example,
                ' a top bar of 41 gives 42, and an empty history table gives 1.
                query69 = "select top 1 * from history order by bar DESC"
                data_adapter69 = New SqlDataAdapter(query69, CSUD)
                data_set69 = New DataSet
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

                strSQL20 = "select * from mklfa" & " order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                ' The blank first item is added inside the loop at i = 0, so it appears only when
                ' mklfa has at least one row. An empty table leaves ComboBox19 with no items at
                ' all.
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next

                DataGrid1.Select()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(0, 0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2017")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the entry identified by old_number, then shows the entry before it.
    ''' </summary>
    Private Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click
        Label1_MouseMove(sender, Nothing)
        f = DataGrid1.VisibleRowCount
        GroupBox1.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        ProgressBar1.Value = 50
        ' Runs once per loaded row, from 0 to lin, so nothing is deleted when lin is -1. Each pass
        ' reads the account name from grid column 2 of that row and deletes old_number's rows from
        ' that account's table. The same pass also deletes from the table derived from old_name
        ' and from bond4, so those two deletes repeat once per row.
        For i = 0 To lin
            name1 = modify_table(DataGrid1.Item(i, 2).ToString)
            name1 = modify_table(name1)
            name1 = modify_table(name1)

            name2 = modify_table(old_name)
            name2 = modify_table(name2)
            name2 = modify_table(name2)

            delet_record(name2, "bnumber", old_number, "يومية")
            delet_record(name1, "bnumber", old_number, "يومية")
            delet_record("bond4", "bnumber", modify_num(old_number), "يومية")
        Next
        ' The daily record is matched by bkind text made of the fixed kind literal, a space and
        ' the entry number.
        delet_record1("daily", "bkind", "يومية " & old_number)

        ' Steps back one number but never below 1. For example, old_number 1 gives 0, which is
        ' raised to 1, so after_del reloads number 1.
        TextBox1.Text = Val(old_number) - 1
        If TextBox1.Text = 0 Then
            TextBox1.Text = 1
        End If
        after_del(TextBox1.Text)
        get_number("bond4")
        ProgressBar1.Value = 90
        ProgressBar1.Visible = False

        Label35_Click(sender, e)

        ' The permission flags are applied again after the reload, so a user without rights cannot
        ' reach disabled commands after a delete.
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

    End Sub

    ''' <summary>
    ''' Loads entry num1 of the fixed kind from bond4 into the grid and recomputes totals and the
    ''' running balance. Navigation labels are disabled when num1 equals h or s.
    ''' </summary>
    Private Sub after_del(ByVal num1 As Integer)

        Dim selection_clause, strSQL As String

        Try
            k = num1
            If k = h Then
                Label14.Enabled = False
                Label16.Enabled = False
            End If
            If k = s Then
                Label13.Enabled = False
                Label15.Enabled = False
            End If

            InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' and bond4.bnumber ='" &
                         modify_num(k) & "'", "", "")

            selection_clause = ""
            For Each field_info As FieldInfo In m_FieldInfos
                selection_clause &= "," & field_info.DbName
                If field_info.DbName <> field_info.DisplayName Then
                    selection_clause &= "as [" & field_info.DisplayName & "]"
                End If
            Next

            selection_clause = "select " & selection_clause.Substring(1)
            strSQL = selection_clause & " " & _
                        m_FromClause & " " & _
                        m_JoinClause & " " & _
                        m_GroupBy & " " & _
                        m_OrderBy
            Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(m_ConnectString)
            cn.Open()
            cn.Close()
            data_adapter = New SqlDataAdapter(strSQL, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            ' Temporary bindings copy bname and brank from the first row into Label78 and
            ' DomainUpDown1. Those controls are read below, and all bindings are cleared at the
            ' end so the controls keep the text without staying tied to data_table.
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
            ' If the user's rank is below the entry's brank, the method stops before the grid is
            ' rebound. The grid then keeps whatever it showed before.
            If urank < DomainUpDown1.Text Then
                Exit Sub
            End If

            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            Dim p As Integer
            p = data_set.Tables(0).Rows.Count - 1
            ' With no rows, every command except new (Label26) is disabled and lin is set to -1,
            ' so Label36_Click will delete nothing.
            If p < 0 Then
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
                Exit Sub
            End If

            ' new_balance receives the trimmed account name before TextBox3 is rebound to the
            ' entry's gacount.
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
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ComboBox3.DataBindings.Add("text", data_table, "bon2")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            ' bal1 feeds Label18 (positive side) and bal2 feeds Label17 (negative side). This
            ' matches the labels used for the opening balance in Label26_Click.
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)

            If p < 0 Then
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

            ' car takes carde from the last row, p.
            data_row = data_set.Tables(0).Rows(p)
            car = data_row("carde")
            ' ListBox4 and ListBox5 are filled in parallel, so index i in both refers to grid row
            ' i (its serial and its account).
            For i = 0 To p
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))
            Next i

            ' lin is set to the last row index, which Label36_Click uses as its loop bound.
            lin = p
            f = DataGrid1.VisibleRowCount

            c = 0
            d = 0
            Label9.Text = "00.00"
            Label10.Text = "00.00"

            Label11.Text = "00.00"
            Label12.Text = "00.00"

            ' Grid column 0 is summed as debit (c) and column 1 as credit (d).
            For i = 0 To p
                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next

            Label9.Text = Format(c, count)
            Label10.Text = Format(d, count)

            Dim t As Decimal

            ' Rebuilds the signed opening balance from the two labels: Label18 counts as positive,
            ' and Label17 counts as negative when Label18 is zero.
            If Val(Label18.Text) = 0 Then
                t = -Val(Label17.Text)
            Else
                t = Label18.Text
            End If

            balance1 = t
            ' Closing balance is the entry's net movement plus the opening balance. For example, c
            ' = 1000, d = 400 and t = -250 give 350 in Label11. A result of -120 shows 120 in
            ' Label12, and exactly 0 shows "00.00" in both.
            hh = (c - d) + t
            If hh > 0 Then

                Label11.Text = Format(hh, count)

            ElseIf hh < 0 Then

                Label12.Text = Format(Math.Abs(hh), count)
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If

            ' Clearing bindings here leaves the copied values in place while detaching the
            ' controls, so later edits do not write into data_table.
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

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5574")
        End Try

    End Sub

    ''' <summary>
    ''' Hides GroupBox1 and clears Label37. Label36_Click calls this directly after a delete.
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label35.Click
        Label1_MouseMove(sender, Nothing)

        GroupBox1.Visible = False

        Label37.Text = ""

    End Sub

    ''' <summary>
    ''' Clears the TextBox4 to TextBox6 fields, hides GroupBox2 and re-enables Label20 and MenuItem7
    ''' without checking udailya or demo.
    ''' </summary>
    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click

        Label28_MouseMove(sender, Nothing)

        TextBox6.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        Label20.Enabled = True
        MenuItem7.Enabled = True
        MenuItem3.Enabled = False
        GroupBox2.Visible = False


    End Sub

    Private Sub ListBox3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.DoubleClick
        ' This local String shadows the form-level balance, so picking an item never changes the
        ' running balance field.
        Dim balance As String
        balance = ListBox3.SelectedItem

        TextBox5.Text = balance
        ' sfraction receives the picked value and TextBox6's current text.
        sfraction(TextBox5.Text, TextBox6.Text)
        ListBox3.Visible = False

    End Sub

    Private Sub ListBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Enter
        ' When the list gets focus, the first item is preselected. If the list holds exactly one
        ' item, it is accepted at once, exactly as a double-click would, and the list closes. An
        ' empty list is left untouched.
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)

            If ListBox3.Items.Count = 1 Then
                ListBox3.SetSelected(0, True)
                TextBox5.Text = ListBox3.SelectedItem
                sfraction(TextBox5.Text, TextBox6.Text)
                ListBox3.Visible = False
            End If
        End If

    End Sub

    Private Sub ListBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox3.KeyPress

        ' Esc (character 27) closes the list without picking anything.
        If e.KeyChar = Chr(27) Then

            ListBox3.Visible = False

        End If

        ' Enter (character 13) picks the selected item through the double-click handler.
        If e.KeyChar = Chr(13) Then

            ListBox3_DoubleClick(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Sets acoex to 1 when no treetable row has acom equal to acouname. When a match exists, acoex
    ''' is left unchanged, so callers must reset it before calling. A Nothing name is searched as an
    ''' empty string.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set As New DataSet
        Dim selection_clause As String
        selection_clause = "select * from treetable where acom = @acom"
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)
        Dim data_adapter As SqlDataAdapter = New SqlDataAdapter(selection_clause, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        data_set = New DataSet
        ' Fill opens and closes the adapter's own connection, built from CSUD.
        data_adapter.Fill(data_set)

        If (data_set.Tables(0).Rows.Count - 1) < 0 Then
            acoex = 1
        End If
    End Sub
End Class
