' Sets up a journal-entry form. On load it fills two combo boxes from lookup tables, reads the
' bond4 rows of one fixed bkind to find the highest bnumber, and checks that the table named by
' dai_box exists. It then picks a bnumber, which is either the one passed in through number or one
' derived from the highest, and reloads the grid for that number alone. When rows come back,
' header controls are briefly bound to the result so they take the first row's values, and the
' first two grid columns plus an opening balance are summed into Label9 to Label12. DisplayResults
' styles DataGrid1 from data_set, so data_set must already be filled when it runs, and
' module-level variables such as k, h, come, lin and orderz carry the state on to other handlers.
Imports DevComponents.DotNetBar

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

#Region " Class Level Declarations "

    'Class level variable declarations

#End Region

    ''' <summary>
    ''' Runs the whole setup inside one Try, so any failure stops the remaining steps and leaves the
    ''' form only partly configured.
    ''' </summary>
    Private Sub Form9_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'fill ComboBox19
            strSQL20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            ' Only rows with mklfa8 = 1 are loaded, sorted by mklfa2, so the combo lists names in
            ' ascending order.
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            '
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' A blank first entry is added only when at least one row came back; with no rows,
                ' ComboBox19 stays completely empty.
                If i = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row20("mklfa2"))
            Next
            '-------------------------------------------------------------
            ComboBox3.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(j)
                ' ComboBox3 gets no blank entry, and the text set from bas22 just below does not
                ' have to be one of the listed items.
                ComboBox3.Items.Add(data_row13("taa01"))
            Next
            ComboBox3.Text = bas22

            TextBox3.Text = dai_box

            ' A Focus in Load does nothing on Windows (the screen is not shown and active yet); Mono focuses at once,
            ' raising TextBox1's Enter before the setup below.
            If ActiveForm Is Me Then TextBox1.Focus()
            Me.Refresh()
            ' CDate converts new_date with the current culture; a value that is not a date throws,
            ' and the outer Catch shows the message. Setting the value also raises
            ' DateTimePicker1_ValueChanged, which copies it into Label7.
            DateTimePicker1.Value = CDate(new_date)
            DateTimePicker2.Value = CDate(new_date)

            ' The order of these calls sets the order of the columns in the SELECT list built from
            ' m_FieldInfos below.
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

            ' The SQL built below is assembled from m_FromClause, m_JoinClause, m_GroupBy and
            ' m_OrderBy, and the later calls that add a bnumber filter reuse the same assembly, so
            ' the grid shows whatever the most recent InitializeForm call described.
            InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' ", "", "order by bnumber asc")
            '
            ' Create the SqlCommand
            Dim sFields As String = Nothing
            oCmd = New SqlClient.SqlCommand()
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)

            ' For each field defined, add the DB name into the field list
            For Each Field As FieldInfo In m_FieldInfos
                ' Each field is prefixed with a comma, and the first comma is removed after the
                ' loop; an empty m_FieldInfos leaves sFields as Nothing, so Substring throws and
                ' the outer Catch handles it.
                sFields &= "," & Field.DbName
                If Field.DbName <> Field.DisplayName Then
                    sFields &= "as [" & Field.DisplayName & "]"
                End If
            Next

            'Strip Leading comma
            sFields = "select " & sFields.Substring(1)

            ' Produce the final combines SQL statement string
            Dim strSQL As String = sFields & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

            'Read connection and populate data in the DataGrid
            Dim oConnection As New SqlClient.SqlConnection(m_ConnectString)
            ' Opening and closing at once only tests the connection string; if the connection
            ' fails, the error reaches the outer Catch before any query runs.
            oConnection.Open()
            oConnection.Close()

            data_adapter = New SqlClient.SqlDataAdapter(strSQL, m_ConnectString)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            DisplayResults()

            data_table = data_set.Tables(0)
            ' da is the index of the last row, or -1 when there are no entries of this bkind.
            da = data_set.Tables(0).Rows.Count - 1
            If da = -1 Then
                k = 0
                h = 0
            Else
                Label13.Enabled = True
                Label15.Enabled = True
                ' The rows are ordered by bnumber ascending, so the last row gives the highest
                ' number (k and h) and the first row gives the lowest (s). For example, numbers 1
                ' to 7 give k = 7, h = 7 and s = 1.
                data_row = data_set.Tables(0).Rows(da)
                k = data_row("bnumber")
                h = k
                data_row = data_set.Tables(0).Rows(0)
                s = data_row("bnumber")
            End If
            ' All action labels and menu items start disabled, and the permission flags below
            ' decide which ones come back.
            Label20.Enabled = False
            Label24.Enabled = False
            Label25.Enabled = False
            Label48.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem7.Enabled = False
            MenuItem8.Enabled = False

            ' With no dai_box, the form shows GroupBox9 and stops, so the grid, totals and orderz
            ' are never set.
            If dai_box = "" Then
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End If

            Dim datas As DataSet = New DataSet()
            ' name1 is the result of passing dai_box through Modify_table three times in a row.
            name1 = Modify_table(dai_box)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            '
            Try
                Dim query1 As String = "select * from " & name1
                Using oConnection1 As New SqlClient.SqlConnection(CSUD)

                oConnection1.Open()

                ' object_id returns NULL when no object has that name. Passing the name as a
                ' parameter keeps it out of the SQL text, and the table is queried only after it
                ' is found.
                Dim oCheck As New SqlClient.SqlCommand("select object_id(@name)", oConnection1)
                oCheck.Parameters.Add("@name", SqlDbType.NVarChar, 776).Value = name1
                If IsDBNull(oCheck.ExecuteScalar()) Then
                    ' This throw goes to the inner Catch, which shows GroupBox9 and exits, the
                    ' same as an empty dai_box.
                    Throw New ArgumentException(name1)
                End If
                End Using

                Dim data_adapter1 As New SqlClient.SqlDataAdapter(query1, CSUD)
                datas = New DataSet()
                data_adapter1.Fill(datas)
                Dim ii As Integer = datas.Tables(0).Rows.Count - 1
            Catch ex As Exception
                GroupBox9.Visible = True
                GroupBox9.BringToFront()
                Button19.Select()
                Exit Sub
            End Try
            '
            If number <> "" Then
                ' A number passed in by the caller opens that existing entry and marks the form
                ' with come = 2.
                TextBox1.Text = number
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' " & " and bond4.bnumber = '" & Modify_num(number) & "'", "", "")
                first = 1
                ' The labels are enabled by position. With k = 7: number 7 disables Label14/16 and
                ' keeps Label13/15, and also turns off Label13/15 when h is 1, meaning only one
                ' entry; number 1 disables Label13/15; any other number enables all four. A
                ' non-numeric number makes CDbl throw.
                If CDbl(number) = k Then
                    Label15.Enabled = True
                    Label13.Enabled = True
                    Label14.Enabled = False
                    Label16.Enabled = False
                    If h = 1 Then
                        Label15.Enabled = False
                        Label13.Enabled = False
                    End If
                ElseIf CDbl(number) = 1 Then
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
                ' k now sits one above the highest existing bnumber.
                k = k + 1

                ' number is cleared so that opening the form again does not reuse it.
                number = ""
                come = 2
                Label20.Enabled = False
                MenuItem7.Enabled = False
                ' Each permission flag controls one label and menu item pair: udailyd controls
                ' Label24 and MenuItem2, udailyu controls Label25 and MenuItem4, and udailyp
                ' controls Label48 and MenuItem8.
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
                ' With k = 7, round_data = 2 shows entry 7 and any other value shows a new number,
                ' 8. An empty table gives k = 0, so 0 or 1.
                If round_data = 2 Then
                    TextBox1.Text = k
                Else
                    TextBox1.Text = (k + 1)
                End If
                ' k is read back from the text so it matches the number shown.
                k = Val(TextBox1.Text)

                InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية ' " & " and bond4.bnumber = '" & Modify_num(k) & "'", "", "")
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
            '
            Dim ds As DataSet = New DataSet()
            ' The field list is rebuilt because the InitializeForm call above now restricts the
            ' query to one bnumber.
            Dim sFields1 As String = Nothing

            ' For each field defined, add the DB name into the field list
            For Each Field As FieldInfo In m_FieldInfos
                sFields1 &= "," & Field.DbName
                If Field.DbName <> Field.DisplayName Then
                    sFields1 &= "as [" & Field.DisplayName & "]"
                End If
            Next

            'Strip Leading comma
            sFields1 = "select " & sFields1.Substring(1)

            ' Produce the final combines SQL statement string
            Dim strSQL1 As String = sFields1 & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy

            'Read connection and populate data in the DataGrid
            Dim oConnection2 As New SqlClient.SqlConnection(m_ConnectString)
            oConnection2.Open()
            oConnection2.Close()
            Dim data_adapter_1 As New SqlClient.SqlDataAdapter(strSQL1, m_ConnectString)
            data_adapter_1.Fill(ds)
            ' DisplayResults binds data_set first, and the next line replaces the source with ds.
            ' Fill names the first table "Table" in both DataSets, so the style's MappingName
            ' still matches.
            DisplayResults()
            DataGrid1.DataSource = ds.Tables(0)
            '
            Dim dt As DataTable = ds.Tables(0)

            DateTimePicker1.DataBindings.Clear()
            ' lin = -1 and the defaults for Label78 and DomainUpDown1 remain when the query
            ' returns no lines.
            lin = -1
            Label78.Text = user_name
            DomainUpDown1.Text = "1"
            xxxl = 1
            '
            Dim uu As Integer = ds.Tables(0).Rows.Count - 1
            '
            If uu >= 0 Then

                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()

                ' Binding to dt shows the first row's bname and brank; the bindings are cleared
                ' further down, and the controls keep the values.
                Label78.DataBindings.Add("text", dt, "bname")
                DomainUpDown1.DataBindings.Add("text", dt, "brank")
                '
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
                ' When urank is less than the entry's brank, setup stops here, so the totals,
                ' ListBox4/5, the balance and orderz are not filled in.
                If urank < DomainUpDown1.Text Then
                    Exit Sub
                End If
                '
                DisplayResults()
                DataGrid1.DataSource = ds.Tables(0)
                If uu < 0 Then
                    Label26_Click(sender, e)
                    Exit Sub
                End If
                ' new_balance runs before TextBox3 is bound to gacount, so it receives the dai_box
                ' text set earlier.
                Call new_balance(TextBox3.Text.Trim)
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                '------------------------------
                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                '---------------
                DateTimePicker1.DataBindings.Add("text", dt, "dedate")
                TextBox2.DataBindings.Add("text", dt, "bnote")
                TextBox8.DataBindings.Add("text", dt, "orderz")
                ComboBox19.DataBindings.Add("text", dt, "bon1")
                ComboBox3.DataBindings.Add("text", dt, "bon2")
                TextBox3.DataBindings.Add("text", dt, "gacount")
                Label18.DataBindings.Add("text", dt, "bal1".ToString.Trim)
                Label17.DataBindings.Add("text", dt, "bal2".ToString.Trim)
                '-------------------------
                old_name = TextBox3.Text
                If uu < 0 Then
                    updat = 0
                    Label48.Enabled = False
                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem8.Enabled = False
                End If
                '
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                ' old_number keeps the entry number that was loaded, and CInt throws if TextBox1
                ' is not numeric.
                old_number = CInt(TextBox1.Text)
                ' ListBox4 and ListBox5 hold serial and acount in row order, so index i in either
                ' list matches grid row i, and lin ends as the last index.
                For i = 0 To uu
                    data_row = ds.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("serial"))
                    ListBox5.Items.Add(data_row("acount"))
                Next
                lin = uu

                f = DataGrid1.VisibleRowCount
                c = 0 : d = 0
                Label9.Text = "00.00" : Label10.Text = "00.00" : Label11.Text = "00.00" : Label12.Text = "00.00"
                ' With DisplayResults' style, column 0 is debt and column 1 is credit. Val of an
                ' empty or DBNull cell gives 0, so blank cells add nothing.
                For i = 0 To uu
                    c = c + Val(DataGrid1.Item(i, 0).ToString)
                    d = d + Val(DataGrid1.Item(i, 1).ToString)
                Next
                Label9.Text = Format(c, count) : Label10.Text = Format(d, count)
                Dim b As Decimal

                ' An opening balance in bal1 is used as it is, and otherwise bal2 is taken as
                ' negative. For example, bal1 = 0 and bal2 = 250 give b = -250, and an empty bal1
                ' also counts as 0.
                If Val(Label18.Text) = 0 Then
                    b = -Val(Label17.Text.Trim)
                Else
                    b = CDec(Label18.Text.Trim)
                End If
                balance1 = b

                ' With c = 1000, d = 400 and b = -250, hh = 350, which goes to Label11. A result
                ' of -350 puts 350 in Label12. Both labels were reset above, so at most one of
                ' them shows a nonzero value.
                hh = (c - d + b)
                If hh > 0 Then
                    Label11.Text = Format(hh, count)
                Else
                    If hh < 0 Then
                        Dim hh1 As Decimal
                        hh1 = Math.Abs(hh)
                        Label12.Text = Format(hh1, count)
                    Else
                        Label11.Text = "00.00"
                        Label12.Text = "00.00"
                    End If
                End If

                ' Clearing every binding stops later edits to these controls from writing back to
                ' dt, while the controls keep the first-row values already shown.
                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()
                '------------------------------
                TextBox2.DataBindings.Clear()
                TextBox8.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                ComboBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()

            End If
            '
            If round_data = 2 Then
                ' round_data = 2 turns off these controls after all the permission checks,
                ' whatever the flags allowed.
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
            End If

            '---------------------------
            query69 = "select top 1 * from history order by bar DESC"
            ' The highest bar in history plus one becomes the next orderz; for example, bar 41
            ' gives 42, and an empty history gives 1.
            data_adapter69 = New SqlClient.SqlDataAdapter(query69, CSUD)
            data_set69 = New DataSet()
            data_adapter69.Fill(data_set69)
            kk69 = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            ' This overwrites the orderz value shown from the loaded row, because TextBox8's
            ' binding has already been cleared.
            TextBox8.Text = orderz


            DataGrid1.Select()
            DataGrid1.Focus()
            ' Focus moves to the first cell of the grid so the user can start in the first line.
            DataGrid1.CurrentCell = New DataGridCell(0, 0)

        Catch ex As Exception
            ' Any failure in the load steps is shown here, and the steps after the failing one do
            ' not run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2019")
        End Try


    End Sub

    ''' <summary>
    ''' Binds DataGrid1 to data_set's first table and adds a table style with only the debt, credit,
    ''' acount and declaration columns, so the other selected fields are fetched but not shown. The
    ''' column order here fixes which fields grid columns 0 and 1 hold for the totals in the Load
    ''' handler.
    ''' </summary>
    Private Sub DisplayResults()
        ' This sub routine sets up the column editing.
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)

        Dim ts1 As New DataGridTableStyle()
        ts1.MappingName = data_set.Tables(0).TableName
        ts1.BackColor = Color.White
        ts1.AlternatingBackColor = Color.Lavender
        ts1.ForeColor = Color.Black
        ts1.GridLineColor = Color.Silver
        ts1.GridLineStyle = System.Windows.Forms.DataGridLineStyle.Solid
        ts1.HeaderBackColor = Color.WhiteSmoke
        ts1.HeaderForeColor = Color.Black


        Dim colStyle As New DataGridTextBoxColumn()
        colStyle.MappingName = "debt"
        colStyle.HeaderText = "مقبوضات"
        colStyle.NullText = ""
        colStyle.Width = 100
        ts1.GridColumnStyles.Add(colStyle)

        '-----------------------------
        Dim colStyle1 As New DataGridTextBoxColumn()
        colStyle1.MappingName = "credit"
        colStyle1.HeaderText = "مدفوعات "
        colStyle1.NullText = ""
        colStyle1.Width = 100
        ts1.GridColumnStyles.Add(colStyle1)

        '-----------------------------------
        Dim colStyle12 As New DataGridTextBoxColumn()
        colStyle12.MappingName = "acount"
        colStyle12.HeaderText = "الحساب"
        colStyle12.NullText = ""
        colStyle12.Width = 170
        ts1.GridColumnStyles.Add(colStyle12)
        '
        Dim colStyle2 As New DataGridTextBoxColumn()
        colStyle2.MappingName = "declaration"
        colStyle2.HeaderText = "البيان"
        colStyle2.NullText = ""
        colStyle2.Width = 340
        ts1.GridColumnStyles.Add(colStyle2)
        '
        Me.DataGrid1.TableStyles.Add(ts1)

    End Sub

    ''' <summary>
    ''' Label7 shows the picker's date as text in the current culture, and it updates both when code
    ''' sets the value and when the user changes it.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' ------------------------[ DateTimePicker1.ValueChanged ]---------------------
        Label7.Text = DateTimePicker1.Value
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
    End Sub

End Class
