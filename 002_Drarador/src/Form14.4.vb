' Shows one bond of kind 'ميزانية ' from bond6: either an existing bond whose number arrives in
' number, or the next free number. Form14_Load fills a lookup combo, registers the bond6 fields
' and reads every bond of that kind to find the highest and lowest numbers. It then probes the
' table named from bal_box, re-queries only the chosen bond's lines, copies the first line's
' header fields into controls and totals debit and credit into a balance. DisplayResults sets the
' grid's column layout and order, which the totals loop relies on. Shared state such as k, h,
' come, number, bal_box, round_data and the ubal* flags decides which labels and menu items end up
' enabled.
Imports System.Data.SqlClient
Partial Public Class Form14
    Inherits System.Windows.Forms.Form

    'Fields of this class

    Private Sub Form14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 116   'Default left and top for this window
        Me.Left = 3
        ' ComboBox19 is filled from the mklfa rows whose mklfa8 is 1, sorted by mklfa2.
        query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
        data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
        data_set20 = New DataSet
        data_adapter20.Fill(data_set20)
        kk20 = data_set20.Tables(0).Rows.Count - 1
        ComboBox19.Items.Clear()
        For i = 0 To kk20
            data_row20 = data_set20.Tables(0).Rows(i)
            ' The blank entry is added only on the first pass, so it heads the list and lets the
            ' field stay empty. With no mklfa rows, kk20 is -1, the loop never runs and the combo
            ' stays completely empty.
            If (i = 0) Then
                ComboBox19.Items.Add("")
            End If
            ComboBox19.Items.Add((data_row20("mklfa2")))
        Next
        TextBox3.Text = bal_box
        ' TO LOAD ARABIC LANAGUAGE GIVEN FROM KEYBOARD
        If System.Windows.Forms.InputLanguage.InstalledInputLanguages.Count > 1 Then
            System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(1)
        End If
        ' A Focus in Load does nothing on Windows (the screen is not shown and active yet); Mono focuses at once,
        ' raising TextBox1's Enter before the setup below.
        If ActiveForm Is Me Then TextBox1.Focus()
        Refresh()
        Label3.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label4.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label5.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label6.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label8.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label9.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label10.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label11.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label12.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label17.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label18.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label20.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label19.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label24.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label25.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label26.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label27.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label23.ForeColor = Color.FromArgb(255, 92, 91, 157)
        Label40.ForeColor = Color.FromArgb(255, 92, 91, 157)
        ' Both pickers start at new_date. When the bond has lines, DateTimePicker1 is later bound
        ' to dedate and then unbound, so it keeps the first line's date.
        DateTimePicker1.Value = new_date
        DateTimePicker2.Value = new_date
        ' The SELECT loops below turn m_FieldInfos into the column list. The grid columns in
        ' DisplayResults and the bname, brank, bnote, gacount, bal1, bal2 and bon1 bindings all
        ' need a matching field registered here.
        AddField("serial ", "serial", "", True, False, HorizontalAlignment.Center)
        AddField("dedate ", "dedate", "", True, True, HorizontalAlignment.Center)
        AddField("acount ", "acount", "", True, True, HorizontalAlignment.Left)
        AddField("declaration ", "declaration", "", True, True, HorizontalAlignment.Left)
        AddField("debt ", "debt", "", True, True, HorizontalAlignment.Left)
        AddField("credit ", "credit", "", True, True, HorizontalAlignment.Left)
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
        ' This call comes before the SELECT is assembled because the assembly reads m_FromClause,
        ' m_JoinClause, m_GroupBy and m_OrderBy. This first query covers every bond of this kind,
        ' ordered by bnumber.
        InitializeForm(" ", CSUD,
                   "from bond6",
                   "where bond6.bkind = 'ميزانية ' ",
                   "",
                   "order by bnumber asc")
        '
        ' Create the comand for accessing data
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' Construct the "SELECT" clause by concatenating the field names and
        ' clauses together.
        Dim select_clause As String
        ' Each field appends ",name", plus "as [display]" when the two names differ, and the
        ' leading comma is cut off after the loop. Example: fields a and b build ",a,b" and then
        ' "select a,b".
        For Each field_info As FieldInfo In m_FieldInfos
            select_clause = select_clause & "," & field_info.DbName
            ' Use a column alias if necessary.
            If field_info.DbName <> field_info.DisplayName Then
                select_clause = select_clause & "as [" & _
                    field_info.DisplayName & "]"
            End If
        Next field_info
        ' Strip off the leading comma.
        select_clause = "select " & select_clause.Substring(1)

        ' See what the SELECT statement looks like.
        Dim sql As String = select_clause & " " & _
            m_FromClause & " " & m_JoinClause & " " & _
            m_GroupBy & " " & m_OrderBy

        Dim db_connection As New SqlConnection(m_ConnectString)
        db_connection.Open()
        ' Create and populate a DataSet.
        data_adapter = New SqlDataAdapter(sql, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        db_connection.Close()
        ' Display the results.
        DisplayResults()
        data_table = data_set.Tables(0)

        da = data_set.Tables(0).Rows.Count - 1

        ' With no bonds, k and h are 0, so the new-bond branch below offers number 1 (k + 1). s is
        ' left untouched.
        If da = -1 Then 'empty
            k = 0
            h = 0
        Else
            Label13.Enabled = True
            Label15.Enabled = True
            'Show last of dastters
            data_row = data_set.Tables(0).Rows(da)
            ' With ascending bnumber order, the last row gives the highest number and the first
            ' row the lowest. h keeps the highest even after k is incremented later. Example:
            ' bonds 3, 5 and 9 give k = 9, h = 9 and s = 3.
            k = data_row("bnumber")
            h = k
            '''search about the first name of bond6
            data_row = data_set.Tables(0).Rows(0)
            s = data_row("bnumber")
        End If
        ' Navigation and edit controls all start disabled. The branches below turn back on only
        ' those that the bond's position and the ubal* flags allow.
        Label20.Enabled = False
        Label14.Enabled = False
        Label16.Enabled = False
        Label24.Enabled = False
        Label25.Enabled = False
        Label26.Enabled = False
        Label40.Enabled = False
        MenuItem2.Enabled = False
        MenuItem3.Enabled = False
        MenuItem4.Enabled = False
        MenuItem5.Enabled = False
        MenuItem7.Enabled = False
        MenuItem8.Enabled = False

        ' With no bal_box, Load stops here with GroupBox9 shown and Button19 selected. No bond is
        ' loaded and every control switched off above stays off.
        If bal_box = "" Then
            GroupBox9.Visible = True
            Button19.Select()
            Exit Sub
        Else
            ' search about name of the table FROM
            Dim data_set2 As New DataSet
            ' Modify_table is applied three times in a row to turn bal_box into the table name
            ' name1.
            name1 = Modify_table(bal_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            Dim db_connection2 As SqlConnection = Nothing
            Try
                ' The SELECT only checks that name1 can be read. Any failure, such as a missing
                ' table, shows GroupBox9 and ends Load, just like an empty bal_box. Finally
                ' disposes the connection on both paths.
                Dim select_clause1 As String = "select * from " & name1
                db_connection2 = New SqlConnection(CSUD)
                db_connection2.Open()
                Dim data_adapter2 As New SqlDataAdapter(select_clause1, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                Dim last_row2 As Integer = data_set2.Tables(0).Rows.Count - 1
            Catch ex As Exception
                GroupBox9.Visible = True
                Button19.Select()
                Exit Sub
            Finally
                If db_connection2 IsNot Nothing Then
                    db_connection2.Dispose()
                End If
            End Try
        End If
        ' A non-empty number opens that bond's lines. number is cleared afterwards, so it applies
        ' to one load only.
        If (number <> "") Then
            TextBox1.Text = number
            InitializeForm(" ", CSUD,
            "from bond6",
            "where bond6.bkind = 'ميزانية '  and bond6.bnumber = '" & Modify_num(number) & "'",
            "",
            "")
            first = 1

            ' number is compared with k and with 1 through implicit conversion. Labels 13 and 15
            ' come on for the last bond, 14 and 16 for the first, and all four in between. When h
            ' is 1, the single bond is both first and last, so all four stay off. Example: k = 9
            ' and number "9" turn 13 and 15 on and 14 and 16 off.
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
            ' While an existing bond is shown, k moves one past the highest number. come is 2 in
            ' this branch and 1 in the new-number branch.
            k = k + 1
            number = ""
            come = 2
            Label20.Enabled = False
            MenuItem7.Enabled = False
            ' Each ubal* flag controls one label/menu pair: ubald controls Label24 and MenuItem2,
            ' ubalu controls Label25 and MenuItem4, and ubalp controls Label40 and MenuItem8. A
            ' flag of 0 turns its pair off; any other value turns it on.
            If ubald = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            Else
                Label24.Enabled = True
                MenuItem2.Enabled = True
            End If

            If ubalu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            Else
                Label25.Enabled = True
                MenuItem4.Enabled = True
            End If
            If ubalp = 0 Then
                Label40.Enabled = False
                MenuItem8.Enabled = False
            Else
                Label40.Enabled = True
                MenuItem8.Enabled = True
            End If

            Label26.Enabled = True

        Else
            ' With no number passed in, the form offers the next free number k + 1, or k itself
            ' when round_data is 2. Example: a highest number of 9 shows "10" and sets k = 10. Val
            ' brings k back to a number from the box text.
            If round_data = 2 Then
                TextBox1.Text = k
            Else
                TextBox1.Text = k + 1
            End If
            k = Val(TextBox1.Text)
            InitializeForm(" ", CSUD,
                "from bond6",
                "where bond6.bkind = 'ميزانية '  and bond6.bnumber = '" & Modify_num(k) & "'",
                "",
                "")
            come = 1

            ' In this branch the flags can only turn controls off. The pairs were already disabled
            ' above, so they stay off whatever the flags hold.
            If (ubala = 0 Or demo = 1) Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ubald = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ubalu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ubalp = 0 Then
                Label40.Enabled = False
                MenuItem8.Enabled = False
            End If
        End If

        ' The clauses now come from the latest InitializeForm call, which filters on one bnumber,
        ' so this query returns only the lines of the bond shown in TextBox1.
        Dim data_set3 As New DataSet

        Dim select_clause3 As String = ""
        For Each field_info As FieldInfo In m_FieldInfos
            select_clause3 = select_clause3 & "," & field_info.DbName
            ' Use a column alias if necessary.
            If field_info.DbName <> field_info.DisplayName Then
                select_clause3 = select_clause3 & "as [" & _
                    field_info.DisplayName & "]"
            End If
        Next field_info
        ' Strip off the leading comma.
        select_clause3 = "select " & select_clause3.Substring(1)

        ' See what the SELECT statement looks like.
        Dim sql3 As String = select_clause3 & " " & _
            m_FromClause & " " & m_JoinClause & " " & _
            m_GroupBy & " " & m_OrderBy

        Dim db_connection3 As New SqlConnection(m_ConnectString)
        db_connection3.Open()
        ' Create and populate a DataSet.
        Dim data_adapter3 As New SqlDataAdapter(sql3, m_ConnectString)
        data_adapter3.Fill(data_set3)
        db_connection3.Close()
        ' Display the results.
        DisplayResults()


        ' DisplayResults binds the grid to data_set. Switching the source to data_set3 afterwards
        ' keeps the style, because both tables come from Fill with the default name "Table", which
        ' the style's MappingName matches.
        DataGrid1.DataSource = data_set3.Tables(0)

        Dim data_table3 As DataTable = data_set3.Tables(0)
        DateTimePicker1.DataBindings.Clear()
        lin = -1
        Label78.Text = user_name
        DomainUpDown1.Text = 1
        xxxl = 1

        Dim che1 As Integer
        ' che1 is the index of the last row. A value of -1 means the bond number has no lines yet.
        che1 = data_set3.Tables(0).Rows.Count - 1
        ' For a bond with no lines, updat becomes 0, the Label24/25/40 and MenuItem2/4/8 pairs are
        ' turned off, and Label26_Click runs before Load ends.
        If che1 < 0 Then 'empt
            updat = 0
            Label40.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            MenuItem2.Enabled = False
            MenuItem4.Enabled = False
            MenuItem8.Enabled = False
            Label26_Click(sender, e)
            Exit Sub
        End If
        If che1 >= 0 Then
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            ' These bindings read the current row, which is the first line, so Label78 and
            ' DomainUpDown1 take its bname and brank.
            Label78.DataBindings.Add("text", data_table3, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table3, "brank")

            If (ubala = 0 Or demo = 1) Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If ubald = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ubalu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ubalp = 0 Then
                Label40.Enabled = False
                MenuItem8.Enabled = False
            End If
            ' urank is compared with the bond's brank through implicit conversion. When urank is
            ' lower, Load stops with the grid filled but without totals, list boxes or other
            ' header fields, and Label78 and DomainUpDown1 stay bound.
            If urank < DomainUpDown1.Text Then
                Exit Sub
            End If

            DisplayResults()
            DataGrid1.DataSource = data_set3.Tables(0)


            If che1 < 0 Then 'empt
                Label26_Click(sender, e)
                Exit Sub
            End If

            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            ' The header fields take the first line's values. new_balance receives gacount right
            ' after TextBox3 is bound to it.
            DateTimePicker1.DataBindings.Add("text", data_table3, "dedate")
            TextBox2.DataBindings.Add("text", data_table3, "bnote")
            ComboBox19.DataBindings.Add("text", data_table3, "bon1")
            TextBox3.DataBindings.Add("text", data_table3, "gacount")
            new_balance(TextBox3.Text)
            Label18.DataBindings.Add("text", data_table3, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table3, "bal2".ToString.Trim)
            old_name = TextBox3.Text
            c = 0
            d = 0
            If che1 < 0 Then
                updat = 0
                Label40.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            old_number = TextBox1.Text
            ' ListBox4 and ListBox5 get each line's serial and acount in row order, so index i in
            ' both lists refers to the same line.
            For i = 0 To che1
                data_row = data_set3.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row("serial"))
                ListBox5.Items.Add(data_row("acount"))
            Next

            lin = che1
            Label9.Text = "00.00"
            Label10.Text = "00.00"
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            ' Grid column 0 is debt and column 1 is credit, as fixed by the column order in
            ' DisplayResults, so c totals debt and d totals credit. Val reads the leading number
            ' of the cell text and gives 0 when there is none.
            For i = 0 To che1
                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next
            Label9.Text = Format(c, "###,###")
            Label10.Text = Format(d, "###,###")
            Dim q As Decimal

            ' The opening amount q is bal1 when it is non-zero; otherwise it is bal2 negated. hh
            ' adds q to debit minus credit. Example: debts 1500, credits 400, bal1 0 and bal2 300
            ' give q = -300 and hh = 800, so Label11 shows "800" and Label12 keeps "00.00".
            If (Label18.Text = 0) Then
                q = -Val(Label17.Text)
            Else
                q = Label18.Text
            End If
            balance1 = q
            hh = c - d + q
            If hh > 0 Then
                Label11.Text = Format(hh, "###,###")
            ElseIf hh < 0 Then
                ' A negative result is shown as a positive amount in Label12, while Label11 keeps
                ' the "00.00" set above.
                Label12.Text = Format(System.Math.Abs(hh), "###,###")
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If
            ' Clearing the bindings leaves each control holding the first line's value as plain
            ' text.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
        End If
        ' round_data 2 turns off these labels and menu items last, overriding any earlier
        ' enabling. The early exits above return before reaching this step.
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
    End Sub
    'DisplayResults in the DataGrid1.
    Private Sub DisplayResults()
        ' Display the results.
        DataGrid1.TableStyles.Clear()
        ' The grid is always pointed at data_set here. Callers that need another table, as
        ' Form14_Load does with data_set3, must set DataSource again afterwards.
        DataGrid1.DataSource = data_set.Tables(0)

        Dim table_style As New DataGridTableStyle
        ' The DataGrid applies a style only to a list whose name equals MappingName, so the style
        ' follows the table's name rather than the table object.
        table_style.MappingName = data_set.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.PapayaWhip
        table_style.ForeColor = Color.SaddleBrown
        table_style.GridLineColor = Color.OldLace
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.NavajoWhite
        table_style.HeaderForeColor = Color.SaddleBrown
        table_style.HeaderFont = New Font("Microsoft Sans Serif", _
            10, Drawing.FontStyle.Bold, GraphicsUnit.Point, 0)
        table_style.AllowSorting = False


        ' Make a column for each field.
        Dim column_style As DataGridTextBoxColumn
        ' Only these five columns are shown, in this order, with Arabic headers. Their positions 0
        ' to 4 are the indexes that DataGrid1.Item(row, column) uses in Form14_Load.
        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "debt"
        column_style.HeaderText = "مدين "
        column_style.NullText = ""
        column_style.Width = 82
        table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "credit"
        column_style.HeaderText = "دائن"
        column_style.NullText = ""
        column_style.Width = 82
        table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "acount"
        column_style.HeaderText = "الحساب المقابل"
        column_style.NullText = ""
        column_style.Width = 160

        table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "declaration"
        column_style.HeaderText = "البيان"
        column_style.NullText = ""
        column_style.Width = 190
        table_style.GridColumnStyles.Add(column_style)

        column_style = New DataGridTextBoxColumn
        column_style.MappingName = "dedate"
        column_style.HeaderText = "التاريخ"
        column_style.NullText = ""
        column_style.Width = 95
        table_style.GridColumnStyles.Add(column_style)

        DataGrid1.TableStyles.Add(table_style)

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Label7 mirrors the picker as text, including when new_date or a binding sets the value.
        Label7.Text = DateTimePicker1.Value
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub


End Class
