' Builds an over-limit report for one chosen account and the accounts up to six levels beneath it
' in treetable. The user picks an account through TextBox1 and the ListBox1 search list.
' Label3_Click then walks child rows by aprim, using ListBox2 to ListBox7 as per-level buffers of
' acom, cchek and aprim triplets. For each collected account, fra1 totals debit minus credit
' inside the chosen date range from that account's own table. When the total passes the depo value
' held in treetable, fra1 writes an overbal row with help from fdeb and fcre. The overbal rows are
' shown in DataGrid1 in one of four column layouts picked by the two check boxes, and closing the
' form empties overbal and tbalance.
Imports System.Data.OleDb
Imports System.Convert
Imports System.Data.SqlClient
Public Class Form25
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' data_adapter and data_set are shared between the account search handlers and the report:
    ''' after a search they hold treetable rows, and after Label3_Click they hold the overbal rows
    ''' the grid shows.
    ''' </summary>
    Private data_adapter As SqlDataAdapter
    Private data_set As New DataSet
    Private data_table As DataTable
    Private oCmd As SqlCommand
    Private data_row As DataRow
    Private data_row1 As DataRow
    Private seq1, strSQL As String
    ''' <summary>
    ''' x11, x12, x21 and x22 are filled by fdeb and fcre and read by fra1 right after those calls;
    ''' strtdate and enddate are set by Label3_Click before any fra1 call and bound there as query
    ''' parameters.
    ''' </summary>
    Private x12, x22, x11, x21, enddate, strtdate As String
    ''' <summary>
    ''' ldeb and lcre are set to 1 from CheckBox1 and CheckBox2 and choose both the grid layout and
    ''' the bond_kind value; acoex is set to 1 by acount_exist when the typed account is missing and
    ''' is cleared again by Label3_Click.
    ''' </summary>
    Private chek, kdeb, kcre, ldeb, lcre, lrat, acoex As Integer

    Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr
    ''' <summary>
    ''' Removes every row of the named table through a fresh CSUD connection; the name is
    ''' concatenated into the statement, so callers pass a finished table name. The open happens
    ''' before Try, so a connection failure reaches the caller, while a failing delete shows a
    ''' message box and Finally still closes the connection.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        oCmd.Connection.Open()
        Dim strDelete As String = "delete from " + table_name
        Dim cmdToExecute As SqlCommand _
         = New SqlCommand(strDelete, oCmd.Connection)
        Try
            cmdToExecute.ExecuteNonQuery()
        Catch excep As Exception
            MsgBox(excep.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as delet_record but on the CSQD connection, which is where overbal and tbalance are
    ''' written and read.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSQD)
        oCmd.Connection.Open()
        Dim strDelete As String = "delete from " + table_name
        Dim cmdToExecute As SqlCommand _
         = New SqlCommand(strDelete, oCmd.Connection)
        Try
            cmdToExecute.ExecuteNonQuery()
        Catch excep As Exception
            MsgBox(excep.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Layout used when both check boxes are checked: all eight overbal columns, namely account,
    ''' balance, depo value, overage, last debit amount and date, last credit amount and date, 865
    ''' pixels wide in total (210+100+80+75+4×100).
    ''' </summary>
    Private Sub DisplayResults()
        ' Clearing first matters because the grid rejects a second table style with the same
        ' mapping name, and every report run adds one.
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        Dim myn As New DataGridTableStyle
        ' A style applies only when its MappingName equals the bound table's name; reading the
        ' table's own name (Table, from an unmapped Fill) keeps the two in step.
        myn.MappingName = data_set.Tables(0).TableName
        myn.BackColor = Color.White
        myn.AlternatingBackColor = Color.PapayaWhip
        myn.ForeColor = Color.SaddleBrown
        myn.GridLineColor = Color.OldLace
        myn.GridLineStyle = DataGridLineStyle.Solid
        myn.HeaderBackColor = Color.NavajoWhite
        myn.HeaderForeColor = Color.SaddleBrown
        myn.AllowSorting = False
        myn.RowHeaderWidth = 15

        ' Each column MappingName must match an overbal column name exactly; NullText of an empty
        ' string shows DBNull cells as blank.
        Dim X0 As New DataGridTextBoxColumn
        X0.MappingName = "acount1"
        X0.HeaderText = "الحساب"
        X0.NullText = ""
        X0.Width = 210
        myn.GridColumnStyles.Add(X0)

        Dim X1 As New DataGridTextBoxColumn
        X1.MappingName = "balance"
        X1.HeaderText = "الرصيد"
        X1.NullText = ""
        X1.Width = 100
        myn.GridColumnStyles.Add(X1)

        Dim X2 As New DataGridTextBoxColumn
        X2.MappingName = "credit"
        X2.HeaderText = "الاعتماد"
        X2.NullText = ""
        X2.Width = 80
        myn.GridColumnStyles.Add(X2)

        Dim X3 As New DataGridTextBoxColumn
        X3.MappingName = "bover"
        X3.HeaderText = "مقدار التجاوز"
        X3.NullText = ""
        X3.Width = 75
        myn.GridColumnStyles.Add(X3)

        Dim X4 As New DataGridTextBoxColumn
        X4.MappingName = "lastdebt"
        X4.HeaderText = "آخر حركة مدينة"
        X4.NullText = ""
        X4.Width = 100
        myn.GridColumnStyles.Add(X4)

        Dim X5 As New DataGridTextBoxColumn
        X5.MappingName = "date1"
        X5.HeaderText = "تاريخها"
        X5.NullText = ""
        X5.Width = 100
        myn.GridColumnStyles.Add(X5)

        Dim X6 As New DataGridTextBoxColumn
        X6.MappingName = "lastcredit"
        X6.HeaderText = "آخر حركة دائنة"
        X6.NullText = ""
        X6.Width = 100
        myn.GridColumnStyles.Add(X6)

        Dim X7 As New DataGridTextBoxColumn
        X7.MappingName = "date2"
        X7.HeaderText = "تاريخها"
        X7.NullText = ""
        X7.Width = 100
        myn.GridColumnStyles.Add(X7)
        Me.DataGrid1.TableStyles.Add(myn)
    End Sub
    ''' <summary>
    ''' Layout when neither box is checked: only account, balance, depo value and overage, widened
    ''' to 340+3×135 = 745 pixels so the four columns fill the same width as the six-column layouts.
    ''' </summary>
    Private Sub DisplayResults1()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        Dim myn As New DataGridTableStyle
        myn.MappingName = data_set.Tables(0).TableName
        myn.BackColor = Color.White
        myn.AlternatingBackColor = Color.PapayaWhip
        myn.ForeColor = Color.SaddleBrown
        myn.GridLineColor = Color.OldLace
        myn.GridLineStyle = DataGridLineStyle.Solid
        myn.HeaderBackColor = Color.NavajoWhite
        myn.HeaderForeColor = Color.SaddleBrown
        myn.AllowSorting = False
        myn.RowHeaderWidth = 15

        Dim X0 As New DataGridTextBoxColumn
        X0.MappingName = "acount1"
        X0.HeaderText = "الحساب"
        X0.NullText = ""
        X0.Width = 340
        myn.GridColumnStyles.Add(X0)

        Dim X1 As New DataGridTextBoxColumn
        X1.MappingName = "balance"
        X1.HeaderText = "الرصيد"
        X1.NullText = ""
        X1.Width = 135
        myn.GridColumnStyles.Add(X1)

        Dim X2 As New DataGridTextBoxColumn
        X2.MappingName = "credit"
        X2.HeaderText = "الاعتماد"
        X2.NullText = ""
        X2.Width = 135
        myn.GridColumnStyles.Add(X2)

        Dim X3 As New DataGridTextBoxColumn
        X3.MappingName = "bover"
        X3.HeaderText = "مقدار التجاوز"
        X3.NullText = ""
        X3.Width = 135
        myn.GridColumnStyles.Add(X3)

        Me.DataGrid1.TableStyles.Add(myn)
    End Sub
    ''' <summary>
    ''' Layout when only the debit box is checked: the four base columns plus last debit amount and
    ''' its date, 245+5×100 = 745 pixels.
    ''' </summary>
    Private Sub DisplayResults2()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        Dim myn As New DataGridTableStyle
        myn.MappingName = data_set.Tables(0).TableName
        myn.BackColor = Color.White
        myn.AlternatingBackColor = Color.PapayaWhip
        myn.ForeColor = Color.SaddleBrown
        myn.GridLineColor = Color.OldLace
        myn.GridLineStyle = DataGridLineStyle.Solid
        myn.HeaderBackColor = Color.NavajoWhite
        myn.HeaderForeColor = Color.SaddleBrown
        myn.AllowSorting = False
        myn.RowHeaderWidth = 15

        Dim X0 As New DataGridTextBoxColumn
        X0.MappingName = "acount1"
        X0.HeaderText = "الحساب"
        X0.NullText = ""
        X0.Width = 245
        myn.GridColumnStyles.Add(X0)

        Dim X1 As New DataGridTextBoxColumn
        X1.MappingName = "balance"
        X1.HeaderText = "الرصيد"
        X1.NullText = ""
        X1.Width = 100
        myn.GridColumnStyles.Add(X1)

        Dim X2 As New DataGridTextBoxColumn
        X2.MappingName = "credit"
        X2.HeaderText = "الاعتماد"
        X2.NullText = ""
        X2.Width = 100
        myn.GridColumnStyles.Add(X2)

        Dim X3 As New DataGridTextBoxColumn
        X3.MappingName = "bover"
        X3.HeaderText = "مقدار التجاوز"
        X3.NullText = ""
        X3.Width = 100
        myn.GridColumnStyles.Add(X3)

        Dim X4 As New DataGridTextBoxColumn
        X4.MappingName = "lastdebt"
        X4.HeaderText = "آخر حركة مدينة"
        X4.NullText = ""
        X4.Width = 100
        myn.GridColumnStyles.Add(X4)

        Dim X5 As New DataGridTextBoxColumn
        X5.MappingName = "date1"
        X5.HeaderText = "تاريخها"
        X5.NullText = ""
        X5.Width = 100
        myn.GridColumnStyles.Add(X5)

        Me.DataGrid1.TableStyles.Add(myn)
    End Sub
    ''' <summary>
    ''' Layout when only the credit box is checked: the four base columns plus last credit amount
    ''' and its date; X6 and X7 keep the names they have in DisplayResults.
    ''' </summary>
    Private Sub DisplayResults3()
        Me.DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set.Tables(0)
        Dim myn As New DataGridTableStyle
        myn.MappingName = data_set.Tables(0).TableName
        myn.BackColor = Color.White
        myn.AlternatingBackColor = Color.PapayaWhip
        myn.ForeColor = Color.SaddleBrown
        myn.GridLineColor = Color.OldLace
        myn.GridLineStyle = DataGridLineStyle.Solid
        myn.HeaderBackColor = Color.NavajoWhite
        myn.HeaderForeColor = Color.SaddleBrown
        myn.AllowSorting = False
        myn.RowHeaderWidth = 15

        Dim X0 As New DataGridTextBoxColumn
        X0.MappingName = "acount1"
        X0.HeaderText = "الحساب"
        X0.NullText = ""
        X0.Width = 245
        myn.GridColumnStyles.Add(X0)

        Dim X1 As New DataGridTextBoxColumn
        X1.MappingName = "balance"
        X1.HeaderText = "الرصيد"
        X1.NullText = ""
        X1.Width = 100
        myn.GridColumnStyles.Add(X1)

        Dim X2 As New DataGridTextBoxColumn
        X2.MappingName = "credit"
        X2.HeaderText = "الاعتماد"
        X2.NullText = ""
        X2.Width = 100
        myn.GridColumnStyles.Add(X2)

        Dim X3 As New DataGridTextBoxColumn
        X3.MappingName = "bover"
        X3.HeaderText = "مقدار التجاوز"
        X3.NullText = ""
        X3.Width = 100
        myn.GridColumnStyles.Add(X3)

        Dim X6 As New DataGridTextBoxColumn
        X6.MappingName = "lastcredit"
        X6.HeaderText = "آخر حركة دائنة"
        X6.NullText = ""
        X6.Width = 100
        myn.GridColumnStyles.Add(X6)

        Dim X7 As New DataGridTextBoxColumn
        X7.MappingName = "date2"
        X7.HeaderText = "تاريخها"
        X7.NullText = ""
        X7.Width = 100
        myn.GridColumnStyles.Add(X7)

        Me.DataGrid1.TableStyles.Add(myn)
    End Sub
    Private Sub Form25_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Switches typing to the second installed input language when more than one is installed;
        ' with a single language the current one stays.
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        End If
        Me.BackColor = Color.FromArgb(255, 241, 242, 228)
        ' oCmd gets a CSUD connection here so that Label3_Click can open and close it on a first
        ' run.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        ' The level buffers start empty because Label3_Click only appends to them.
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ListBox6.Items.Clear()
        ListBox7.Items.Clear()

        ' The form is placed relative to whatever form is active at load time, with that form's
        ' width setting Top and its height setting Left; the small 300×252 size shows only
        ' GroupBox1 until a report runs.
        Dim aform As New Form1
        aform = Form.ActiveForm
        GroupBox1.Top = 0
        GroupBox1.Left = 2
        Me.Top = aform.Width / 6
        Me.Left = aform.Height / 2
        Me.Height = 252
        Me.Width = 300
        ' The default date range comes from Module1.ffdate and Module1.new_date.
        DateTimePicker1.Value = Module1.ffdate
        DateTimePicker2.Value = Module1.new_date
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Searches accounts with cchek = 2 whose acom contains the typed text anywhere, because the
    ''' parameter is wrapped in % on both sides. One match replaces the text with that acom, several
    ''' fill ListBox1 and move focus to it, and none leaves the text as typed.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        ListBox1.Items.Clear()
        Dim i, ncont As Integer
        Dim acount As String = TextBox1.Text.Trim
        strSQL = "select * from treetable where acom like @acount AND cchek = 2 order by aname asc"
        Try
            'create the database command
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acount", "%" & acount & "%")
            'fill the dataset
            data_set = New DataSet
            ' The table mapping names the filled table treetable, so the lookups below can use
            ' that name instead of index 0.
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)
            'create the datatable object
            data_table = data_set.Tables("treetable")

            ' ncont is the last row index: -1 for no rows, 0 for exactly one, higher for several.
            ncont = data_set.Tables("treetable").Rows.Count - 1
            If ncont >= 0 Then
                If ncont = 0 Then
                    data_row = data_set.Tables("treetable").Rows(ncont)
                    ' Assigning Text raises TextChanged, which runs the prefix search again with
                    ' the acom value.
                    TextBox1.Text = data_row("acom")
                    ListBox1.Visible = False
                    TextBox1.Focus()

                ElseIf ncont > 0 Then
                    For i = 0 To ncont
                        data_row = data_set.Tables("treetable").Rows(i)
                        ListBox1.Items.Add(data_row("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    ListBox1.Focus()

                End If
            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Enter (13) runs the report just as Button1 does, and Escape (27) closes the form; args is
    ''' never assigned and passes Nothing, which the called handlers do not read.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim args As EventArgs
        If e.KeyChar = Chr(13) Then
            Label3_Click(sender, args)
        End If
        If e.KeyChar = Chr(27) Then
            Label4_Click(sender, args)

        End If
    End Sub

    ''' <summary>
    ''' Runs on every edit of TextBox1: a starts-with search over aname or anumber among accounts
    ''' with cchek = 2.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim ds As New DataSet
        Dim acc As String
        Dim i, s As Integer
        Dim acount As String = TextBox1.Text.Trim
        ListBox1.Items.Clear()

        ' AND binds tighter than OR in SQL, so this reads (aname like X and cchek = 2) or (anumber
        ' like X and cchek = 2), and both branches keep the cchek = 2 filter.
        acc = "select * from treetable where aname like @acount AND cchek = 2 or anumber like @acount AND cchek = 2 order by aname asc"
        Try
            Dim acop As New SqlDataAdapter(acc, CSUD)
            ' Only a trailing % is added, so this is a starts-with match, unlike the contains
            ' match in TextBox1_Leave.
            acop.SelectCommand.Parameters.AddWithValue("@acount", acount & "%")
            acop.TableMappings.Add("Table", "treetable")
            acop.Fill(ds)
            Dim table As DataTable
            Dim view As DataView
            table = ds.Tables("treetable")
            view = New DataView(table)
            s = ds.Tables("treetable").Rows.Count - 1

            ' No match: the list hides and the caret goes to the end of the text so typing can
            ' continue.
            If s < 0 Then
                ListBox1.Visible = False
                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0
            ElseIf s = 0 Then
                data_row = ds.Tables("treetable").Rows(s)
                ' A single match replaces the text, which re-enters this handler with the acom as
                ' the new prefix.
                TextBox1.Text = data_row("acom")
                ListBox1.Visible = False

            ElseIf s > 0 Then
                Dim s1 As Integer
                For s1 = 0 To s
                    data_row = ds.Tables("treetable").Rows(s1)
                    ListBox1.Items.Add(data_row("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ' Focus stays in the text box with the caret at the end, so the user can keep
                ' typing while the list is shown.
                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the hover fonts, then closes the form; closing runs Form25_Closing, which empties
    ''' overbal and tbalance.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Dim args As System.Windows.Forms.MouseEventArgs
        Label5_MouseMove(sender, args)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Accepts the highlighted item; setting TextBox1.Text raises TextChanged and another search,
    ''' and focus then moves to Button1 so that Enter runs the report.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ListBox1.Visible = False
        TextBox1.Text = ListBox1.SelectedItem

        Button1.Select()
    End Sub

    ''' <summary>
    ''' On entering the list, the first item is selected so Enter works without a click; when there
    ''' is exactly one item, it is accepted at once.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox1.Text = ListBox1.SelectedItem
                Button1.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter behaves like a double-click; Escape hides the list and returns to TextBox1 with its
    ''' text selected for retyping.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Reruns the contains search of TextBox1_Leave on demand.
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        TextBox1_Leave(sender, e)
    End Sub

    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Label3.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Label4.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    ''' <summary>
    ''' Moving over Label5, or calling this handler, puts Label3 and Label4 back to 13 pt regular
    ''' after the bold underlined hover style.
    ''' </summary>
    Private Sub Label5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        Label3.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label4.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Checks one account for going over its limit in the date range. hh is pri passed three times
    ''' through Modify_table and names the account's own movement table. The debt and credit columns
    ''' of rows whose dedate lies between strtdate and enddate are summed, giving dif = debit total
    ''' − credit total. depo and credeb are read from treetable only when dif is nonzero and ch is 0
    ''' or 1; a zero total or a ch of 2 records nothing.
    ''' </summary>
    Public Sub fra1(ByVal names As String, ByVal pri As String, ByVal ch As Integer)
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim hh As String = pri
        Dim strSQL As String
        hh = Modify_table(hh)
        hh = Modify_table(hh)
        hh = Modify_table(hh)
        ' The dates are the yyyy/MM/dd strings from Label3_Click, so that method must set strtdate
        ' and enddate before calling here.
        strSQL = "select * from " + hh.Trim + " WHERE dedate >= @strtdate and dedate <= @enddate"
        Dim mda = New SqlDataAdapter(strSQL, CSUD)
        mda.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
        mda.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
        ds = New DataSet()
        mda.Fill(ds)
        Dim mdd, mdc, dif As Decimal
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            mdd += dr("debt")
            mdc += dr("credit")
        Next
        dif = mdd - mdc
        ' ch arrives as the account's cchek text converted to Integer, so accounts with cchek 2
        ' never pass this test.
        If dif <> 0 AndAlso (ch = 0 Or ch = 1) Then
            Dim mw, wc As Integer
            Dim str As String
            str = "select * from treetable where acom = @acom"
            Dim x2 = New SqlDataAdapter(str, CSUD)
            x2.SelectCommand.Parameters.AddWithValue("@acom", pri)
            x2.TableMappings.Add("Table", "treetable")
            ds = New DataSet
            x2.Fill(ds)
            ' If several treetable rows share this acom, the last one's depo and credeb are used.
            Dim x1 As Integer = ds.Tables("treetable").Rows.Count - 1
            dr = ds.Tables("treetable").Rows(x1)
            mw = dr("depo")
            wc = dr("credeb")
            ' A depo of 0 means the account is not checked at all.
            If mw <> 0 Then
                ' For credeb 1 a debit balance is checked: with depo 1000 and dif 1500 the row
                ' stores an overage of 1500 − 1000 = 500, while a dif of 1000 or less writes
                ' nothing.
                If wc = 1 Then
                    If dif > mw Then
                        ' fdeb must run before fcre, because fdeb blanks all four x fields and
                        ' fcre fills only x21 and x22, and only when it finds a row.
                        fdeb(hh)
                        fcre(hh)
                        ' Positional insert into overbal on CSQD with account, dif, depo, overage,
                        ' last debit amount, its date, last credit amount and its date, in the
                        ' order of the grid columns acount1 to date2.
                        insert_record2("overbal", pri, dif, mw, dif - mw, x11, x12, x21, x22)
                    End If
                ElseIf wc = 2 Then
                    ' For credeb 2 a credit balance is checked against −depo: with depo 1000 and
                    ' dif −1500, −1500 < −1000, and the overage stored is −1500 + 1000 = −500, so
                    ' credit overages come out negative.
                    If dif < -mw Then
                        fdeb(hh)
                        fcre(hh)
                        insert_record2("overbal", pri, dif, mw, dif + mw, x11, x12, x21, x22)
                    End If
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Finds the last debit-only row (debt nonzero, credit zero) of the account table over all
    ''' dates, not only the report range, and stores its amount in x11 and its dedate in x12. It
    ''' first blanks x11, x12, x21 and x22, so a table without such a row leaves empty text in the
    ''' report.
    ''' </summary>
    Public Sub fdeb(ByVal acount1 As String)
        Dim ds1 As New DataSet
        Dim dr1 As DataRow = Nothing
        Dim strSQL As String
        strSQL = "select * from " + acount1.Trim + " WHERE debt <> 0 AND credit = 0 "
        Dim mda = New SqlDataAdapter(strSQL, CSUD)
        ds1 = New DataSet()
        mda.Fill(ds1)
        Dim x As Integer = ds1.Tables(0).Rows.Count - 1
        x11 = ""
        x12 = ""
        x21 = ""
        x22 = ""
        If x >= 0 Then
            dr1 = ds1.Tables(0).Rows(x)

            x11 = dr1("debt").ToString
            x12 = dr1("dedate")
        End If

    End Sub
    ''' <summary>
    ''' Mirror of fdeb for credit-only rows, filling x21 and x22; it does not blank them when no row
    ''' is found and relies on fdeb having just done so.
    ''' </summary>
    Public Sub fcre(ByVal acount2 As String)
        Dim ds1 As New DataSet
        Dim dr1 As DataRow = Nothing
        Dim strSQL As String
        strSQL = "select * from " + acount2.Trim + " WHERE debt = 0 AND credit <> 0 "
        Dim mda = New SqlDataAdapter(strSQL, CSUD)
        ds1 = New DataSet()
        mda.Fill(ds1)
        Dim x As Integer = ds1.Tables(0).Rows.Count - 1
        If x >= 0 Then
            dr1 = ds1.Tables(0).Rows(x)

            x21 = ""
            x22 = ""
            x21 = dr1("credit").ToString
            x22 = dr1("dedate")
        End If

    End Sub
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSQD)
        oCmd.Connection.Open()
        Dim dbCmd As SqlCommand _
                = New SqlCommand("", oCmd.Connection)
        Try
            dbCmd.CommandText = "insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            Dim paramValues() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For k As Integer = 0 To paramValues.Length - 1
                dbCmd.Parameters.AddWithValue("@t" & (k + 1), If(paramValues(k), ""))
            Next
            dbCmd.ExecuteNonQuery()
        Catch excep As Exception
            MsgBox(excep.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Eight-value form used for overbal rows; here the open is inside Try, so a connection failure
    ''' also ends in the message box and Finally closes the connection.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSQD)
        Dim strCommand As String _
            = "insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8)"
        Dim cmdToExecute As SqlCommand _
            = New SqlCommand(strCommand, oCmd.Connection)
        Dim paramValues() As String = {t1, t2, t3, t4, t5, t6, t7, t8}
        For k As Integer = 0 To paramValues.Length - 1
            cmdToExecute.Parameters.AddWithValue("@t" & (k + 1), If(paramValues(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch excep As Exception
            MsgBox(excep.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets acoex to 1 when no treetable row has exactly this acom. It never sets acoex back to 0,
    ''' so the caller must clear it after reading it, as Label3_Click does.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim strSQL As String
        Dim ds As New DataSet
        strSQL = "select * from treetable where acom = @acom"
        Dim cdb As New SqlConnection(Module1.CSUD)
        Dim mda = New SqlDataAdapter(strSQL, CSUD)
        mda.SelectCommand.Parameters.AddWithValue("@acom", acouname)
        ds = New DataSet()
        mda.Fill(ds)
        If ds.Tables(0).Rows.Count - 1 < 0 Then
            acoex = 1
        End If
    End Sub
    ''' <summary>
    ''' Runs the report in a fixed order: validate the account, fix the date range, collect child
    ''' accounts level by level into ListBox2 to ListBox7, run fra1 from the deepest level up to
    ''' ListBox2, then read overbal and show it. strtdate and enddate have to be set before any fra1
    ''' call reads them.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim iaco, jaco, kaco, jj, j, ncont, j1, k1, i As Integer
        Dim str As String
        Dim args As System.Windows.Forms.MouseEventArgs
        Label5_MouseMove(sender, args)
        ' A checked box sets its flag to 1; the flags choose the grid layout below and the
        ' bond_kind value in Label19_Click.
        If CheckBox1.Checked Then ldeb = 1
        If CheckBox2.Checked Then lcre = 1
        GroupBox1.Visible = False
        DataGrid1.Visible = True
        ' An empty account closes the form instead of running the report.
        If TextBox1.Text = "" Then
            Label4_Click(sender, e)
            Exit Sub
        End If
        acount_exist(TextBox1.Text)
        ' Unknown account: the input panel is shown again and the flag is cleared for the next
        ' attempt.
        If acoex = 1 Then
            acoex = 0
            GroupBox1.Visible = True
            DataGrid1.Visible = False
            TextBox1.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' When uoverp is 0, Label19 is disabled, so Label19_Click cannot be reached.
        If uoverp = 0 Then
            Label19.Enabled = False
        End If
        Label7.Text = TextBox1.Text.Trim
        ' The dates become yyyy/MM/dd strings that the labels show and that fra1 compares with
        ' dedate as query parameters.
        strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
        Label9.Text = strtdate
        Label11.Text = enddate
        Dim ds As New DataSet
        Dim dr As DataRow
        Dim strSQL As String
        strSQL = "select * from treetable where aprim = @aprim"
        oCmd.Connection.Open()
        Dim mda = New SqlDataAdapter(strSQL, CSUD)
        mda.SelectCommand.Parameters.AddWithValue("@aprim", TextBox1.Text.Trim)
        ds = New DataSet()
        mda.Fill(ds)
        oCmd.Connection.Close()
        ncont = ds.Tables(0).Rows.Count - 1
        ' ListBox2 gets one triplet per direct child of the typed account, in the order acom,
        ' cchek, aprim, so item 3j is a child's acom, 3j+1 its cchek and 3j+2 its aprim.
        For j = 0 To ncont
            dr = ds.Tables(0).Rows(j)
            ListBox2.Items.Add(dr("acom").ToString.Trim)
            ListBox2.Items.Add(dr("cchek").ToString.Trim)
            ListBox2.Items.Add(dr("aprim").ToString.Trim)
        Next j
        If ListBox2.Items.Count > 0 Then
            ' Count / 3 is floating division assigned to Integer; with 9 items it gives 3 − 1 = 2,
            ' so j runs from 0 to 2, once per triplet.
            jaco = ListBox2.Items.Count / 3 - 1
            For j = 0 To jaco
                strSQL = "select * from treetable where aprim = @aprim"
                Dim mda1 = New SqlDataAdapter(strSQL, CSUD)
                ' The child's acom becomes the aprim used to look up its own children, one level
                ' deeper.
                mda1.SelectCommand.Parameters.AddWithValue("@aprim", ListBox2.Items(3 * j).ToString.Trim)
                ds = New DataSet()
                mda1.Fill(ds)
                kaco = ds.Tables(0).Rows.Count - 1
                For j1 = 0 To kaco
                    dr = ds.Tables(0).Rows(j1)
                    ' For children with cchek 2, delet_record on CSUD empties the table whose name
                    ' comes from passing acom through Modify_table three times; every child,
                    ' whatever its cchek, is still stored as a triplet for the next level.
                    If dr("cchek") = 2 Then
                        str = dr("acom").ToString.Trim
                        str = Modify_table(str)
                        str = Modify_table(str)
                        str = Modify_table(str)
                        delet_record(str)
                    End If
                    ListBox3.Items.Add(dr("acom").ToString.Trim)
                    ListBox3.Items.Add(dr("cchek").ToString.Trim)
                    ListBox3.Items.Add(dr("aprim").ToString.Trim)
                Next j1
            Next j
        End If

        ' Levels three to six repeat the same step, each one reading the previous ListBox and
        ' filling the next.
        If ListBox3.Items.Count > 0 Then
            jaco = ListBox3.Items.Count / 3 - 1
            For j = 0 To jaco
                strSQL = "select * from treetable where aprim = @aprim"
                Dim mda1 = New SqlDataAdapter(strSQL, CSUD)
                mda1.SelectCommand.Parameters.AddWithValue("@aprim", ListBox3.Items(3 * j).ToString.Trim)
                ds = New DataSet()
                mda1.Fill(ds)
                kaco = ds.Tables(0).Rows.Count - 1
                For j1 = 0 To kaco
                    dr = ds.Tables(0).Rows(j1)
                    If dr("cchek") = 2 Then
                        str = dr("acom").ToString.Trim
                        str = Modify_table(str)
                        str = Modify_table(str)
                        str = Modify_table(str)
                        delet_record(str)
                    End If
                    ListBox4.Items.Add(dr("acom").ToString.Trim)
                    ListBox4.Items.Add(dr("cchek").ToString.Trim)
                    ListBox4.Items.Add(dr("aprim").ToString.Trim)
                Next j1
            Next j
        End If
        If ListBox4.Items.Count > 0 Then
            jaco = ListBox4.Items.Count / 3 - 1
            For j = 0 To jaco
                strSQL = "select * from treetable where aprim = @aprim"
                Dim mda1 = New SqlDataAdapter(strSQL, CSUD)
                mda1.SelectCommand.Parameters.AddWithValue("@aprim", ListBox4.Items(3 * j).ToString.Trim)
                ds = New DataSet()
                mda1.Fill(ds)
                kaco = ds.Tables(0).Rows.Count - 1
                For j1 = 0 To kaco
                    dr = ds.Tables(0).Rows(j1)
                    If dr("cchek") = 2 Then
                        str = dr("acom").ToString.Trim
                        str = Modify_table(str)
                        str = Modify_table(str)
                        str = Modify_table(str)
                        delet_record(str)
                    End If
                    ListBox5.Items.Add(dr("acom").ToString.Trim)
                    ListBox5.Items.Add(dr("cchek").ToString.Trim)
                    ListBox5.Items.Add(dr("aprim").ToString.Trim)
                Next j1
            Next j
        End If
        If ListBox5.Items.Count > 0 Then
            jaco = ListBox5.Items.Count / 3 - 1
            For j = 0 To jaco
                strSQL = "select * from treetable where aprim = @aprim"
                Dim mda1 = New SqlDataAdapter(strSQL, CSUD)
                mda1.SelectCommand.Parameters.AddWithValue("@aprim", ListBox5.Items(3 * j).ToString.Trim)
                ds = New DataSet()
                mda1.Fill(ds)
                kaco = ds.Tables(0).Rows.Count - 1
                For j1 = 0 To kaco
                    dr = ds.Tables(0).Rows(j1)
                    If dr("cchek") = 2 Then
                        str = dr("acom").ToString.Trim
                        str = Modify_table(str)
                        str = Modify_table(str)
                        str = Modify_table(str)
                        delet_record(str)
                    End If
                    ListBox6.Items.Add(dr("acom").ToString.Trim)
                    ListBox6.Items.Add(dr("cchek").ToString.Trim)
                    ListBox6.Items.Add(dr("aprim").ToString.Trim)
                Next j1
            Next j
        End If
        If ListBox6.Items.Count > 0 Then
            jaco = ListBox6.Items.Count / 3 - 1
            For j = 0 To jaco
                strSQL = "select * from treetable where aprim = @aprim"
                Dim mda1 = New SqlDataAdapter(strSQL, CSUD)
                mda1.SelectCommand.Parameters.AddWithValue("@aprim", ListBox6.Items(3 * j).ToString.Trim)
                ds = New DataSet()
                mda1.Fill(ds)
                kaco = ds.Tables(0).Rows.Count - 1
                For j1 = 0 To kaco
                    dr = ds.Tables(0).Rows(j1)
                    If dr("cchek") = 2 Then
                        str = dr("acom").ToString.Trim
                        str = Modify_table(str)
                        str = Modify_table(str)
                        str = Modify_table(str)
                        delet_record(str)
                    End If
                    ListBox7.Items.Add(dr("acom").ToString.Trim)
                    ListBox7.Items.Add(dr("cchek").ToString.Trim)
                    ListBox7.Items.Add(dr("aprim").ToString.Trim)
                Next j1
            Next j
        End If
        ' Level seven is not stored: its rows go straight to fra1 when cchek is not 2, with the
        ' ListBox7 entry's aprim passed as names.
        If ListBox7.Items.Count > 0 Then
            jaco = ListBox7.Items.Count / 3 - 1
            For j = 0 To jaco
                strSQL = "select * from treetable where aprim = @aprim"
                Dim mda1 = New SqlDataAdapter(strSQL, CSUD)
                mda1.SelectCommand.Parameters.AddWithValue("@aprim", ListBox7.Items(3 * j).ToString.Trim)
                ds = New DataSet()
                mda1.Fill(ds)
                kaco = ds.Tables(0).Rows.Count - 1
                For j1 = 0 To kaco
                    dr = ds.Tables(0).Rows(j1)
                    If dr("cchek") <> 2 Then
                        fra1(ListBox7.Items(3 * j + 2).ToString.Trim, dr("acom").ToString.Trim, dr("cchek").ToString.Trim)
                    End If
                Next j1
            Next j
        End If
        ' Levels six down to two are then checked in that order, one fra1 call per triplet; fra1
        ' itself skips entries whose cchek is 2.
        If ListBox6.Items.Count > 0 Then
            jaco = ListBox6.Items.Count / 3 - 1
            For j = 0 To jaco
                fra1(ListBox6.Items(3 * j + 2).ToString.Trim, ListBox6.Items(3 * j).ToString.Trim, ListBox6.Items(3 * j + 1).ToString.Trim)
            Next j
        End If
        If ListBox5.Items.Count > 0 Then
            jaco = ListBox5.Items.Count / 3 - 1
            For j = 0 To jaco
                fra1(ListBox5.Items(3 * j + 2).ToString.Trim, ListBox5.Items(3 * j).ToString.Trim, ListBox5.Items(3 * j + 1).ToString.Trim)
            Next j
        End If
        If ListBox4.Items.Count > 0 Then
            jaco = ListBox4.Items.Count / 3 - 1
            For j = 0 To jaco
                fra1(ListBox4.Items(3 * j + 2).ToString.Trim, ListBox4.Items(3 * j).ToString.Trim, ListBox4.Items(3 * j + 1).ToString.Trim)
            Next j
        End If
        If ListBox3.Items.Count > 0 Then
            jaco = ListBox3.Items.Count / 3 - 1
            For j = 0 To jaco
                fra1(ListBox3.Items(3 * j + 2).ToString.Trim, ListBox3.Items(3 * j).ToString.Trim, ListBox3.Items(3 * j + 1).ToString.Trim)
            Next j
        End If
        If ListBox2.Items.Count > 0 Then
            jaco = ListBox2.Items.Count / 3 - 1
            For j = 0 To jaco
                fra1(ListBox2.Items(3 * j + 2).ToString.Trim, ListBox2.Items(3 * j).ToString.Trim, ListBox2.Items(3 * j + 1).ToString.Trim)
            Next j
        End If
        ' One tbalance row records the date range and the account, with the other columns blank or
        ' a single space.
        insert_record1("tbalance", " ", " ", "", "", strtdate, enddate, TextBox1.Text, " ", " ")
        ' The overbal rows written by fra1 are read back from CSQD; no table mapping is added, so
        ' the filled table is named Table, which the DisplayResults methods copy into MappingName.
        strSQL = "select * from overbal"
        data_adapter = New SqlDataAdapter(strSQL, CSQD)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        ' Layout by flags: neither gives DisplayResults1 (four columns), debit only gives
        ' DisplayResults2, credit only gives DisplayResults3, and both give DisplayResults (eight
        ' columns).
        If ldeb = 0 And lcre = 0 Then
            DisplayResults1()
        ElseIf ldeb = 1 And lcre = 0 Then
            DisplayResults2()
        ElseIf ldeb = 0 And lcre = 1 Then
            DisplayResults3()
        ElseIf ldeb = 1 And lcre = 1 Then
            DisplayResults()
        End If
        DataGrid1.DataSource = data_set.Tables(0)
        Me.Cursor = Cursors.Default
        ' After a run the form becomes sizable and maximized so that the wide grid fits.
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Closing empties overbal and tbalance on CSQD, so the rows written by this form's runs do not
    ''' stay behind.
    ''' </summary>
    Private Sub Form25_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        delet_record1("overbal")
        delet_record1("tbalance")
    End Sub

    ''' <summary>
    ''' The buttons reuse the label handlers, so a click, Enter or Escape all take the same path.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label3_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keyboard focus on the buttons mimics mouse hover: entering a button resets both labels and
    ''' then highlights the matching one, and leaving resets them. The MouseEventArgs passed is
    ''' Nothing, which the handlers do not read.
    ''' </summary>
    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Dim args As MouseEventArgs
        Label5_MouseMove(sender, args)
        Label3_MouseMove(sender, args)
    End Sub

    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Dim args As MouseEventArgs
        Label5_MouseMove(sender, args)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Dim args As MouseEventArgs
        Label5_MouseMove(sender, args)
        Label4_MouseMove(sender, args)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Dim args As MouseEventArgs
        Label5_MouseMove(sender, args)
    End Sub

    ''' <summary>
    ''' Lists every cchek = 2 account whose acom contains a space, in aname order and regardless of
    ''' what is typed, then focuses the list so ListBox1_Enter selects the first item.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

        Dim i As Integer
        Dim sAcomName As String = TextBox1.Text.Trim
        ListBox1.Items.Clear()
        ListBox1.Visible = True
        ListBox1.BringToFront()
        strSQL = "select * from treetable where acom like'% %' AND cchek = 2 order by aname asc"
        Try
            'create the database command
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            'fill the dataset
            data_set = New DataSet
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)
            'create the datatable object
            data_table = data_set.Tables("treetable")
            For i = 0 To data_set.Tables("treetable").Rows.Count - 1

                data_row = data_set.Tables("treetable").Rows(i)
                ListBox1.Items.Add(data_row("acom"))
            Next

            ListBox1.Focus()

        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' bond_kind gets one of four values that follow the same four flag combinations as the grid
    ''' layouts, and a Form18 window is then shown with an Arabic title.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        Dim m As New Form18

        If ldeb = 0 And lcre = 0 Then
            bond_kind = "over1"
        ElseIf ldeb = 1 And lcre = 0 Then
            bond_kind = "over2"
        ElseIf ldeb = 0 And lcre = 1 Then
            bond_kind = "over3"
        ElseIf ldeb = 1 And lcre = 1 Then
            bond_kind = "over"
        End If
        m.Text = "معاينة الحسابات التي تجاوزت الحسابات المخصصةً"
        m.Show()
    End Sub

    ''' <summary>
    ''' Hovering Label19 makes it bold and underlined; moving over Label20 leaves it bold without
    ''' the underline.
    ''' </summary>
    Private Sub Label19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label19.MouseMove
        Label20_MouseMove(sender, e)
        Label19.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label19.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Clicking Label1, Label5 or Label15 empties and hides the search list.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click, Label5.Click, Label15.Click
        ListBox1.Items.Clear()
        ListBox1.Visible = False
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub
End Class
