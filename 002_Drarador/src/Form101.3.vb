' Loads one journal voucher from the bond4 table into a DataGrid and fills the header fields,
' totals and balance around it. The field list is registered with AddField, and InitializeForm is
' given the from, filter and order parts. A SELECT is then assembled from m_FieldInfos and the m_
' clause fields and filled, and DisplayResults styles the grid. A first fill over all vouchers of
' the fixed bkind gives the lowest and highest bnumber. After the dai_box table check, a second
' InitializeForm narrows to one number (an existing one in `number`, or the next free one) and
' refills into ds1. Header controls are briefly bound to ds1's first row to copy its values, then
' debt and credit are totalled and the next order number is read from history.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class Form101
    Inherits System.Windows.Forms.Form

#Region " Member Variables "

#End Region

    Private Sub Form101_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' TextBox3 holds dai_box from here until it is rebound to gacount further down, so
            ' new_balance at 282 still receives the dai_box text.
            TextBox3.Text = dai_box
            ' A Focus in Load does nothing on Windows (the screen is not shown and active yet); Mono focuses at once,
            ' raising TextBox1's Enter before the setup below.
            If ActiveForm Is Me Then TextBox1.Focus()
            Refresh()
            ' Both pickers start at new_date. DateTimePicker1 is overwritten by the dedate binding
            ' when the selected voucher has rows.
            DateTimePicker1.Value = new_date
            DateTimePicker2.Value = new_date

            ' Each pair of names differs only by a trailing space, so every field passes the
            ' DbName <> DisplayName test in the SELECT loops and gets a bracketed alias.
            AddField("serial ", "serial", "", True, False, HorizontalAlignment.Center)

            AddField("debt ", "debt", "", True, True, HorizontalAlignment.Left)
            AddField("credit ", "credit", "", True, True, HorizontalAlignment.Left)
            AddField("acount ", "acount", "", True, True, HorizontalAlignment.Left)
            AddField("declaration ", "declaration", "", True, True, HorizontalAlignment.Left)
            AddField("orderz ", "orderz", "", True, True, HorizontalAlignment.Left)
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
            AddField("bon7 ", "bon7", "", True, False, HorizontalAlignment.Center)

            ' First pass covers every voucher of this bkind in ascending bnumber order, so the
            ' first and last rows give the lowest and highest numbers.
            InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' ", "", "order by bnumber asc")
            ' oCmd gets its own command and connection on CSUD and is not executed anywhere in
            ' this method.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' SELECT fields from table
            Dim oField As FieldInfo
            Dim sSelectClause As String = ""
            Dim sSelectClause2 As String = ""
            Dim sCommand As String
            ' This connection is only opened and closed, so a bad connection string or unreachable
            ' server throws here and lands in the outer Catch before any fill.
            Dim oConnection As New SqlConnection(m_ConnectString)
            Dim oDataAdapter As SqlDataAdapter

            ' Build SELECT clause
            For Each oField In m_FieldInfos
                ' For two fields this yields ",serial as [serial ],debt as [debt ]", whichever of
                ' the two names carries the space.
                sSelectClause &= "," & oField.DbName
                If oField.DbName <> oField.DisplayName Then
                    sSelectClause &= " as [" & oField.DisplayName & "]"
                End If
            Next

            ' Substring(1) strips the leading comma. An empty field list leaves "" here, which
            ' makes Substring throw and end in the outer Catch.
            sSelectClause = "select " & sSelectClause.Substring(1)

            ' Issue command and fill the Display Form (ie this one)
            sCommand = sSelectClause & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
            oConnection.Open()
            oConnection.Close()
            ' The adapter opens and closes its own connection from the string during Fill.
            data_adapter = New SqlDataAdapter(sCommand, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' DisplayResults binds the grid to data_set, the full list just filled.
            DisplayResults()

            ' Set maximum number of records
            ' ~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

            data_table = data_set.Tables(0)
            ' This is the index of the last row, or -1 when no voucher of this bkind exists yet.
            da = data_set.Tables(0).Rows.Count - 1
            ' With no vouchers k is 0, so the new-voucher branch below shows 1 (k + 1), or 0 when
            ' round_data is 2.
            If da = -1 Then
                k = 0
                h = 0
            Else
                Label13.Enabled = True
                Label15.Enabled = True
                ' Because of the ascending order, the last row supplies k and h and row 0 supplies
                ' s. For example, numbers 1 to 12 give k = h = 12 and s = 1.
                data_row = data_set.Tables(0).Rows(da)
                k = data_row("bnumber")
                h = k
                data_row = data_set.Tables(0).Rows(0)
                s = data_row("bnumber")
            End If
            ' Every action label and menu item starts disabled; only the open-existing branch
            ' below turns some of them back on.
            Label20.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            Label26.Enabled = False
            Label48.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem8.Enabled = False

            ' With no dai_box the method stops after showing GroupBox9, leaving the grid on the
            ' full list and skipping totals and the order number.
            If dai_box = "" Then
                GroupBox9.Visible = True
                Button19.Select()
                Exit Sub
            End If

            Dim ds As New DataSet
            ' name1 is the result of applying Modify_table three times in a row to dai_box, and it
            ' is used as a table name.
            name1 = Modify_table(dai_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' Only whether this read succeeds matters here. Any failure (for example a table that
            ' cannot be read) takes the same GroupBox9 exit as an empty dai_box.
            Try
                Dim query As String = "select * from " & name1
                ' Inside this block da is the local adapter, not the da assigned at 85.
                Dim da As New SqlClient.SqlDataAdapter(query, CSUD)
                Dim Conn As New SqlClient.SqlConnection(CSUD)
                Conn.Open()
                Conn.Close()
                ds = New DataSet
                da.Fill(ds)
                Dim updat As Integer = ds.Tables(0).Rows.Count - 1
            Catch ex As Exception
                GroupBox9.Visible = True
                Button19.Select()
                Exit Sub
            End Try
            ' A non-empty `number` opens that existing voucher; otherwise a new number is offered.
            If number <> "" Then
                TextBox1.Text = number
                ' The filter targets one bnumber and passes no order clause, so the second fill
                ' returns only that voucher's lines in server order.
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية '  and bond4.bnumber = '" & Modify_num(number) & "'", "", "")
                first = 1
                ' When number equals the highest (k = 12, number = 12), Label13/15 are on and
                ' Label14/16 off. If h is 1 as well, all four end up off. When number is 1, only
                ' Label14/16 are on. Any number in between enables all four.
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

                ' k is raised only after the comparisons above, so from here on it is one past the
                ' highest number.
                k = k + 1
                number = ""
                ' come is 2 on the open-existing path and 1 on the new-number path.
                come = 2
                Label20.Enabled = False
                MenuItem7.Enabled = False
                ' Each of udailyd, udailyu and udailyp switches its label and menu pair: zero
                ' disables it, any other value enables it.
                If udailyd = 0 Then
                    Label24.Enabled = False
                    MenuItem2.Enabled = False
                Else
                    Label24.Enabled = True
                    MenuItem2.Enabled = True
                End If
                If udailyu = 0 Then
                    Label25.Enabled = False
                    MenuItem4.Enabled = False
                Else
                    Label25.Enabled = True
                    MenuItem4.Enabled = True
                End If

                If udailyp = 0 Then
                    Label48.Enabled = False
                    MenuItem8.Enabled = False
                Else
                    Label48.Enabled = True
                    MenuItem8.Enabled = True
                End If

                Label26.Enabled = True
            Else
                ' With round_data 2 the highest existing number is shown itself; otherwise the
                ' next one is. For example, k = 12 shows 13.
                If round_data = 2 Then
                    TextBox1.Text = k
                Else
                    TextBox1.Text = k + 1
                End If

                ' Val re-reads the shown text, so k now equals the displayed number, not the
                ' highest plus one.
                k = Val(TextBox1.Text)
                ' Filtering on the not-yet-used number usually returns no rows, which makes du
                ' below -1 and skips the whole header and totals block.
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية '  and bond4.bnumber = '" & Modify_num(k) & "'", "", "")
                come = 1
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
            End If
            ' ds1 receives the rows of the one selected voucher, while data_set keeps the full
            ' list from the first fill.
            Dim ds1 As New DataSet
            ' Fill DataGrid with all records
            ' ~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            For Each oField In m_FieldInfos
                sSelectClause2 &= "," & oField.DbName
                If oField.DbName <> oField.DisplayName Then
                    sSelectClause2 &= " as [" & oField.DisplayName & "]"
                End If
            Next

            ' Same clause building as the first pass; only InitializeForm's filter differs between
            ' the two fills.
            sSelectClause2 = "select " & sSelectClause2.Substring(1)

            ' Issue command and fill the Display Form (ie this one)
            sCommand = sSelectClause2 & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
            Dim oConnection2 As New SqlConnection(m_ConnectString)
            oConnection2.Open()
            oConnection2.Close()
            oDataAdapter = New SqlDataAdapter(sCommand, m_ConnectString)
            oDataAdapter.Fill(ds1)

            ' DisplayResults points the grid at data_set again. The next line switches it to ds1,
            ' and the style still applies because both tables filled this way share the adapter's
            ' default table name.
            DisplayResults()

            DataGrid1.DataSource = ds1.Tables(0)
            Dim dstx As DataTable = ds1.Tables(0)
            DateTimePicker1.DataBindings.Clear()

            ' lin stays -1 when the voucher has no rows; otherwise it becomes the last row index
            ' at 317.
            lin = -1
            ' Label78 and DomainUpDown1 keep these defaults only when ds1 is empty; the bindings
            ' below overwrite them with the first row's bname and brank.
            Label78.Text = user_name
            DomainUpDown1.Text = "1"
            xxxl = 1
            Dim du As Integer = ds1.Tables(0).Rows.Count - 1
            If du >= 0 Then

                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                ' Adding a Text binding copies the current row's value immediately, so the two
                ' controls show row 0 at once.
                Label78.DataBindings.Add("text", dstx, "bname")
                DomainUpDown1.DataBindings.Add("text", dstx, "brank")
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
                ' If urank compares below the voucher's brank, the method returns here with the
                ' bindings still attached, skipping totals, the order number and grid focus.
                If urank < DomainUpDown1.Text Then
                    Exit Sub
                End If
                DisplayResults()
                DataGrid1.DataSource = ds1.Tables(0)
                If du < 0 Then
                    Label26_Click(sender, e)
                    Exit Sub
                End If

                ' This runs before TextBox3 is rebound, so it is passed the trimmed dai_box text.
                Call new_balance(TextBox3.Text.Trim)

                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                ' These bindings exist only to copy row 0's header values into the controls. They
                ' are cleared at 348, and the copied text stays behind as plain values.
                DateTimePicker1.DataBindings.Add("text", dstx, "dedate")
                TextBox2.DataBindings.Add("text", dstx, "bnote")
                TextBox8.DataBindings.Add("text", dstx, "orderz")
                ComboBox19.DataBindings.Add("text", dstx, "bon1")
                TextBox3.DataBindings.Add("text", dstx, "gacount")

                ' "bal1".ToString.Trim is just "bal1"; Label18 shows bal1 and Label17 shows bal2.
                Label18.DataBindings.Add("text", dstx, "bal1".ToString.Trim)
                Label17.DataBindings.Add("text", dstx, "bal2".ToString.Trim)
                ' old_name and old_number keep the loaded account and voucher number so later code
                ' can compare against them.
                old_name = TextBox3.Text
                If du < 0 Then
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
                old_number = TextBox1.Text
                ' ListBox4 and ListBox5 mirror serial and acount row by row in grid order, and lin
                ' records the last index.
                For i = 0 To du
                    data_row = ds1.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("serial"))
                    ListBox5.Items.Add(data_row("acount"))
                Next i
                lin = du

                f = DataGrid1.VisibleRowCount
                c = 0
                d = 0

                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"
                ' Grid columns 0 and 1 are debt and credit, following the style order in
                ' DisplayResults. An empty cell reads as "" and Val gives 0, so missing amounts
                ' add nothing.
                For i = 0 To du
                    c = c + Val(DataGrid1(i, 0).ToString)
                    d = d + Val(DataGrid1(i, 1).ToString)
                Next
                ' Both totals are formatted with the pattern held in count.
                Label9.Text = Format(c, count)
                Label10.Text = Format(d, count)
                ' A zero bal1 means the opening balance is taken as the negated bal2. For example,
                ' bal1 = 0 and bal2 = 150 give -150. An empty or non-numeric Label18 text makes
                ' this comparison throw into the outer Catch.
                If Label18.Text = 0 Then
                    balance1 = -Val(Label17.Text.Trim)
                Else
                    balance1 = Label18.Text.Trim
                End If
                ' For example, debts 500, credits 200 and balance1 -150 give 150, shown in
                ' Label11. A result of -80 shows 80 in Label12, and zero shows both as "00.00".
                hh = c - d + balance1

                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                ElseIf hh < 0 Then
                    Label12.Text = Format(Math.Abs(hh), count)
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

            End If
            ' round_data 2 disables these actions on either path, whatever the udaily flags
            ' allowed above.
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

            ' The next order number is the highest history.bar plus one. For example, bar 41 gives
            ' 42, and an empty table gives 1. It replaces the orderz value copied into TextBox8
            ' from the voucher.
            query69 = "select top 1 * from history order by bar DESC"
            data_adapter69 = New SqlClient.SqlDataAdapter(query69, CSUD)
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
            DataGrid1.Select()
            DataGrid1.Focus()
            ' The cursor is placed on the first cell so keyboard entry starts at the top row's
            ' debt column.
            DataGrid1.CurrentCell = New DataGridCell(0, 0)
        Catch ex As Exception
            ' Any failure stops the load at that point and shows only the message, leaving the
            ' controls as far as they got.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2019")
        End Try
    End Sub

#Region " Display Results "
    ''' <summary>
    ''' Rebinds the grid to data_set's first table and replaces all table styles with one. Because
    ''' that style lists only six column styles, the grid shows just those six columns, in this
    ''' order, and hides the rest of the SELECT.
    ''' </summary>
    Private Sub DisplayResults()
        DataGrid1.TableStyles.Clear()

        ' Set the DataGrid Parameters
        DataGrid1.DataSource = data_set.Tables(0)

        Dim myGridTableStyle As New DataGridTableStyle

        ' The style takes effect only on a bound table whose name equals this MappingName; ds1's
        ' table matches it by having the same default name.
        myGridTableStyle.MappingName = data_set.Tables(0).TableName
        ' Sets the background color to White.
        myGridTableStyle.BackColor = Color.White
        ' Sets the alternating background color to Lavender.
        myGridTableStyle.AlternatingBackColor = Color.Lavender
        ' Sets the font color to Black.
        myGridTableStyle.ForeColor = Color.Black
        ' Sets the grid line color to Silver.
        myGridTableStyle.GridLineColor = Color.Silver
        ' Sets the grid line style.
        myGridTableStyle.GridLineStyle = System.Windows.Forms.DataGridLineStyle.Solid
        ' Sets the header back color to WhiteSmoke.
        myGridTableStyle.HeaderBackColor = Color.WhiteSmoke
        ' Sets the header font color to Black.
        myGridTableStyle.HeaderForeColor = Color.Black

        Dim TextCol As DataGridTextBoxColumn

        TextCol = New DataGridTextBoxColumn
        With TextCol
            .MappingName = "debt"      ' Column name in DataTable
            .HeaderText = "مقبوضات"              ' Column name to display
            .NullText = ""              ' Display this if data not present
            .Width = 100                ' Set this width
        End With
        myGridTableStyle.GridColumnStyles.Add(TextCol)

        TextCol = New DataGridTextBoxColumn
        With TextCol
            .MappingName = "credit"   ' Column name in DataTable
            .HeaderText = "مدفوعات "           ' Column name to display
            .NullText = ""              ' Display this if data not present
            .Width = 100               ' Set this width
        End With
        myGridTableStyle.GridColumnStyles.Add(TextCol)

        TextCol = New DataGridTextBoxColumn
        With TextCol
            .MappingName = "bon4"      ' Column name in DataTable
            .HeaderText = "عملة "            ' Column name to display
            .NullText = ""              ' Display this if data not present
            .Width = 85                 ' Set this width
        End With
        myGridTableStyle.GridColumnStyles.Add(TextCol)

        TextCol = New DataGridTextBoxColumn
        With TextCol
            .MappingName = "bon5"      ' Column name in DataTable
            .HeaderText = "تعادل "            ' Column name to display
            .NullText = ""              ' Display this if data not present
            .Width = 60                  ' Set this width
        End With
        myGridTableStyle.GridColumnStyles.Add(TextCol)

        TextCol = New DataGridTextBoxColumn
        With TextCol
            .MappingName = "acount"   ' Column name in DataTable
            .HeaderText = "الحساب"       ' Column name to display
            .NullText = ""              ' Display this if data not present
            .Width = 170               ' Set this width
        End With
        myGridTableStyle.GridColumnStyles.Add(TextCol)

        TextCol = New DataGridTextBoxColumn
        With TextCol
            .MappingName = "declaration"    ' Column name in DataTable
            .HeaderText = "البيان"             ' Column name to display
            .NullText = ""               ' Display this if data not present
            .Width = 340                 ' Set this width
        End With
        myGridTableStyle.GridColumnStyles.Add(TextCol)

        DataGrid1.TableStyles.Add(myGridTableStyle)

    End Sub
#End Region
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Runs on every value change, including the assignment at 18 and the dedate binding, so
        ' Label7 always shows the picker's value as text.
        Label7.Text = DateTimePicker1.Value
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
End Class
