' Builds a detailed statement for one account chosen from treetable. ToolStripButton1_Click
' empties the acoshow and tbalance tables and checks that the account exists, then calls new_show.
' new_show reads the account's own ledger table between the two picked dates and writes one
' acoshow line per entry. For invoice entries it calls new_bills, which adds the invoice's item
' lines and then lines from the discount and freight accounts named on that invoice, and prev can
' write an opening-balance line first. acoshow is then read back into DataGrid1 by DisplayResults,
' and the totals go to the labels and to tbalance; rb, dis_acc, tran_acc, data_row, camount1, cdat
' and camount carry state between these calls, so their order matters.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class Form33
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ToolStripButton1_Click fills data_set from acoshow through data_adapter, and DisplayResults
    ''' binds Tables(0) of this data_set to the grid.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim data_set As New DataSet
    ''' <summary>
    ''' Shared query text, overwritten by TextBox1_TextChanged and ToolStripButton1_Click; prev,
    ''' new_show and new_bills use their own local strSQL.
    ''' </summary>
    Private strSQL As String
    Private bill As String
    Private bond As String
    Private selcon1 As String
    Private selcon2 As String
    ''' <summary>
    ''' Date and balance taken from the account's bchek row, or ffdate and "" when none is used.
    ''' new_show writes them into tbalance, and ToolStripButton1_Click shows them in Label14 and
    ''' Label12.
    ''' </summary>
    Private cdat As String
    Private camount As String
    Private oCmd As SqlCommand
    ''' <summary>
    ''' Shared current row. new_show, new_bills and TextBox1_TextChanged all reassign it, so after a
    ''' call to new_bills it no longer holds the caller's row.
    ''' </summary>
    Private data_row As DataRow
    ''' <summary>
    ''' 1 when CheckBox1 was on and a bchek row was found. The start date then comes from that row,
    ''' and the cdat and camount read there are kept for the run.
    ''' </summary>
    Private kl As Integer
    ''' <summary>
    ''' Set by acount_exist: 1 when no treetable row has the given acom, 0 when one does.
    ''' </summary>
    Private acoex As Integer
    ''' <summary>
    ''' Running line number passed as the tenth value of each acoshow line. ToolStripButton1_Click
    ''' resets it to 0 before each statement, and the opening-balance line is always written with 0.
    ''' </summary>
    Private rb As Integer = 0
    ''' <summary>
    ''' Opening balance (debits minus credits before the start date) computed by prev. new_show
    ''' resets it to 0 first and adds it into the period totals.
    ''' </summary>
    Private camount1 As Decimal
    ' The discount and freight accounts of the invoice new_bills read last (its bill rows' m_discount and m_tran).
    Private dis_acc As String
    Private tran_acc As String
    ''' <summary>
    ''' Start and end dates as yyyy/MM/dd text, set by ToolStripButton1_Click before prev and
    ''' new_show read them. This year-first, zero-padded text also sorts in date order.
    ''' </summary>
    Private strtdate As String
    Private enddate As String
    Private mnuColoring As New MenuColoring
    Public Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr

#Region " كود النموذج "

    ''' <summary>
    ''' Binds DataGrid1 to the table ToolStripButton1_Click loaded from acoshow and rebuilds its
    ''' table style. Clearing the styles first keeps a repeated run from adding a second style with
    ''' the same mapping name. Column styles are matched by name, and the order they are added here
    ''' is the display order. It is also the index DataGrid1_MouseUp uses: 4 is declaration and 10
    ''' is bnumber.
    ''' </summary>
    Private Sub DisplayResults()

        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set.Tables(0)

        Dim tsOrders As New DataGridTableStyle

        ' Map The DataGridTableStyle to a table defined in a DataSet
        tsOrders.MappingName = data_set.Tables(0).TableName

        ' Set The BackColor Of The DataGrid
        tsOrders.BackColor = Color.White
        tsOrders.AlternatingBackColor = Color.Lavender

        ' Set The ForeColor Of The DataGrid
        tsOrders.ForeColor = Color.Black

        ' Set The GridLine Color Of The DataGrid
        tsOrders.GridLineColor = Color.Silver

        ' Set The GridLine Style Of The DataGrid
        tsOrders.GridLineStyle = DataGridLineStyle.Solid

        ' Set The HeaderBackColor Of The DataGrid
        tsOrders.HeaderBackColor = Color.WhiteSmoke

        tsOrders.HeaderForeColor = Color.Black

        tsOrders.AllowSorting = False
        ' Sorting is off, so a header click cannot reorder the lines and separate item, discount
        ' and freight lines from the entry they follow.
        tsOrders.RowHeaderWidth = 15

        Dim EmployeeID As New DataGridTextBoxColumn
        EmployeeID.MappingName = "acoshow1"
        EmployeeID.HeaderText = "السطر"
        EmployeeID.NullText = ""
        EmployeeID.Width = 40
        tsOrders.GridColumnStyles.Add(EmployeeID)

        Dim EmployeeName As New DataGridTextBoxColumn
        EmployeeName.MappingName = "dedate"
        EmployeeName.HeaderText = "التاريخ"
        EmployeeName.NullText = ""
        EmployeeName.Width = 85
        tsOrders.GridColumnStyles.Add(EmployeeName)

        Dim EmployeeName1 As New DataGridTextBoxColumn
        EmployeeName1.MappingName = "debt"
        EmployeeName1.HeaderText = "مدين"
        EmployeeName1.NullText = ""
        EmployeeName1.Width = 95
        With EmployeeName1
            ' f_count picks the decimals shown: 2 gives "n2", so 1234.5 appears with two decimals
            ' and group separators. A value outside 0 to 3 sets no format at all.
            If f_count = 0 Then
                .Format = "n0"
            ElseIf f_count = 1 Then
                .Format = "n1"
            ElseIf f_count = 2 Then
                .Format = "n2"
            ElseIf f_count = 3 Then
                .Format = "n3"
            End If
        End With
        tsOrders.GridColumnStyles.Add(EmployeeName1)

        Dim EmployeeName2 As New DataGridTextBoxColumn
        EmployeeName2.MappingName = "credit"
        EmployeeName2.HeaderText = "دائن "
        EmployeeName2.NullText = ""
        EmployeeName2.Width = 95
        With EmployeeName2
            If f_count = 0 Then
                .Format = "n0"
            ElseIf f_count = 1 Then
                .Format = "n1"
            ElseIf f_count = 2 Then
                .Format = "n2"
            ElseIf f_count = 3 Then
                .Format = "n3"
            End If
        End With
        tsOrders.GridColumnStyles.Add(EmployeeName2)

        Dim dec As New DataGridTextBoxColumn
        dec.MappingName = "declaration"
        dec.HeaderText = "البيــــان"
        dec.NullText = ""
        dec.Width = 250
        tsOrders.GridColumnStyles.Add(dec)

        Dim amo As New DataGridTextBoxColumn
        amo.MappingName = "amo"
        amo.HeaderText = "كمية"
        amo.NullText = ""
        amo.Width = 50
        tsOrders.GridColumnStyles.Add(amo)

        Dim ppu As New DataGridTextBoxColumn
        ppu.MappingName = "ppu"
        ppu.HeaderText = "افرادي"
        ppu.NullText = ""
        ppu.Width = 65
        tsOrders.GridColumnStyles.Add(ppu)

        Dim EmployeeName3 As New DataGridTextBoxColumn
        EmployeeName3.MappingName = "acoshow2"
        EmployeeName3.HeaderText = "المجموع"
        EmployeeName3.NullText = ""
        EmployeeName3.Width = 80
        tsOrders.GridColumnStyles.Add(EmployeeName3)


        Dim disco As New DataGridTextBoxColumn
        disco.MappingName = "disco"
        disco.HeaderText = "الحسم"
        disco.NullText = ""
        disco.Width = 55
        tsOrders.GridColumnStyles.Add(disco)

        Dim msum As New DataGridTextBoxColumn
        msum.MappingName = "msum"
        msum.HeaderText = "الاجمالي"
        msum.NullText = ""
        msum.Width = 80
        tsOrders.GridColumnStyles.Add(msum)

        Dim bb As New DataGridTextBoxColumn
        bb.MappingName = "bnumber"
        bb.HeaderText = "نوع الحركة"
        bb.NullText = ""
        bb.Width = 125
        tsOrders.GridColumnStyles.Add(bb)

        DataGrid1.TableStyles.Add(tsOrders)

    End Sub

    ''' <summary>
    ''' Switches input to the second installed language when more than one is installed, and seeds
    ''' the start and end pickers from ffdate and new_date. The preview button is disabled when
    ''' uashowp is 0.
    ''' </summary>
    Private Sub Form33_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages.Item(1)
        End If
        DateTimePicker1.Value = ffdate
        DateTimePicker2.Value = new_date
        If uashowp = 0 Then
            ToolStripButton2.Enabled = False
        End If
        ToolStripLabel1.Text = comp_name
        TextBox1.Focus()

    End Sub
    ''' <summary>
    ''' Deletes every row of table_name over CSQD; ToolStripButton1_Click uses it to empty acoshow
    ''' and tbalance before each statement. Errors are shown in a message box and not rethrown, so
    ''' the caller carries on.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim strsqld As String
        strsqld = "delete from " & table_name
        Dim cmd As New SqlCommand(strsqld, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1467")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one row of twelve values to table_name. The statement names no columns, so the values
    ''' must follow the table's column order exactly. Callers also pass Decimal and Integer values,
    ''' which become strings on the way in, and a Nothing value is sent as an empty string.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
    ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
    ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try

            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
            For p As Integer = 0 To values.Length - 1
                ' Parameter names @t1 to @t12 match the placeholders by number, so the first value
                ' fills the first column.
                cmd.Parameters.AddWithValue("@t" & (p + 1), If(values(p), ""))
            Next

            cmd.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1466")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as insert_record but with nine values; new_show uses it for the single tbalance summary
    ''' row.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
    ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
    ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try

            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For p As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@t" & (p + 1), If(values(p), ""))
            Next

            cmd.ExecuteNonQuery()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1468")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Shared Function QuoteTableName(ByVal name As String) As String
        ' Wraps a name in brackets and doubles any closing bracket, so a]b becomes [a]]b] and
        ' stays one identifier. Nothing becomes [].
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Writes the opening-balance line for account table aco. It sums debt and credit over all rows
    ''' dated before strtdate and stores the difference in camount1 for new_show. A positive
    ''' difference goes in the first (debit) value, and a negative one, made positive, in the
    ''' second. For example, debits 500 and credits 800 give camount1 = -300 and a credit of 300.
    ''' </summary>
    Public Sub prev(ByVal aco As String)
        Try
            Dim data_set As New DataSet
            Dim num_row As Integer
            Dim i As Integer
            Dim cre1 As Decimal
            Dim deb1 As Decimal
            Dim strSQL As String

            strSQL = "select * from " & QuoteTableName(aco) & " where dedate < @strtdate"

            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            num_row = data_set.Tables(0).Rows.Count - 1

            ' With no earlier rows, a zero opening-balance line is still inserted so the statement
            ' always starts with one. camount1 keeps the 0 that new_show set.
            If num_row < 0 Then
                insert_record("acoshow", "0", "0", strtdate, "رصيد سابق", "", "", "", "", "", 0, 0, 0)
                Exit Sub

            Else

                For i = 0 To num_row
                    data_row = data_set.Tables(0).Rows(i)
                    ' A null debt or credit in any earlier row cannot be added to a Decimal, and
                    ' this ends prev through the Catch before any line is written.
                    deb1 += data_row("debt")
                    cre1 += data_row("credit")
                Next

                camount1 = deb1 - cre1

                If camount1 > 0 Then
                    insert_record("acoshow", camount1, "0", strtdate, "رصيد سابق", "", "", "", "", "", 0, 0, 0)
                ElseIf camount1 < 0 Then
                    insert_record("acoshow", "0", Math.Abs(camount1), strtdate, "رصيد سابق", "", "", "", "", "", 0, 0, 0)
                ElseIf camount1 = 0 Then
                    insert_record("acoshow", "0", "0", strtdate, "رصيد سابق", "", "", "", "", "", 0, 0, 0)
                End If

            End If
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1469")

        End Try
    End Sub

    ''' <summary>
    ''' Fills acoshow for the account named names between strtdate and enddate, and reports the
    ''' totals through the labels and one tbalance row. The name passes through Modify_table three
    ''' times and then QuoteTableName to become the ledger table name. Rows come by dedate and then
    ''' orderz, and each writes a ledger line. Invoice kinds then add their item, discount and
    ''' freight lines straight after it, so the rb numbers keep them grouped under their entry.
    ''' </summary>
    Public Sub new_show(ByVal names As String)
        Try
            Dim data_set As New DataSet
            Dim strSQL As String
            Dim cre As String
            Dim deb As String
            Dim total_balnace As Decimal = 0
            Dim debs1 As Decimal = 0
            Dim cres1 As Decimal = 0
            names = Modify_table(names)
            names = Modify_table(names)
            names = Modify_table(names)
            ' When CheckBox2 is off, no opening-balance line is written and camount1 stays 0.
            camount1 = 0
            If CheckBox2.Checked = True Then
                ' prev runs first so its line is written with rb 0 ahead of the period's lines,
                ' and so camount1 is known before the totals start.
                prev(names)
            End If

            ' Both dates are inclusive, and orderz settles the order of entries that share a date.
            strSQL = "select * from " & QuoteTableName(names) & " WHERE dedate >= @strtdate and dedate <= @enddate " & "order by dedate ,orderz"

            Dim Conn As New SqlConnection(CSUD)
            Conn.Open()

            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim num_row As Integer
            num_row = data_set.Tables(0).Rows.Count - 1

            Dim i As Integer

            ' With no rows in the period the method leaves here. The labels keep what they showed
            ' before, and no tbalance row is written.
            If num_row < 0 Then

                Exit Sub
            End If
            ' The opening balance counts toward the totals: an opening credit of 300 adds 300 to
            ' cres1.
            If camount1 > 0 Then
                debs1 += camount1
            ElseIf camount1 < 0 Then
                cres1 += Math.Abs(camount1)
            End If

            For i = 0 To num_row

                data_row = data_set.Tables(0).Rows(i)
                ' Zero amounts are set to 0 so that debt.ToString and credit.ToString read "0" in
                ' the cash-kind tests below. Non-zero amounts are rewritten with the count format.
                If Val(data_row("debt")) <> 0 Then
                    data_row("debt") = Format(Val(data_row("debt")), count)
                Else
                    data_row("debt") = 0
                End If
                If Val(data_row("credit")) <> 0 Then
                    data_row("credit") = Format(Val(data_row("credit")), count)
                Else
                    data_row("credit") = 0
                End If
                debs1 += data_row("debt")
                cres1 += data_row("credit")
                deb = data_row("debt")
                cre = data_row("credit")
                ' Zero amounts go out as a blank, so the grid shows an empty cell instead of 0 on
                ' that side.
                If deb = 0 Then
                    deb = " "
                End If
                If cre = 0 Then
                    cre = " "
                End If

                ' bk and bn are taken now because new_bills reassigns the shared data_row field.
                ' The discount and freight calls below therefore use them, not data_row.
                Dim bk As String = data_row("bkind").ToString
                Dim bn As String = data_row("bnumber").ToString
                ' Cleared for each entry; only the invoice call of new_bills fills them again,
                ' from the invoice rows' m_discount and m_tran.
                dis_acc = "" : tran_acc = ""
                rb += 1

                ' Ledger line: debit, credit, date and statement text, then the kind and bnumber
                ' joined by a space as the eighth value, and rb as the tenth.
                insert_record("acoshow", deb, cre, data_row("dedate").ToString, data_row("declaration").ToString, " ", " ", " ", data_row("bkind").ToString & " " & data_row("bnumber").ToString, " ", rb, "", "")

                ' Credit invoices always expand. Cash invoices expand only when this account's
                ' side of the entry is zero, e.g. a cash purchase only when debt is "0". Purchases
                ' read table bill, sales bill2, purchase returns bill4, sales returns bill3, and
                ' the two manufacturing kinds billx2. Only the manufacturing kinds get no discount
                ' or freight follow-up calls.
                If data_row("bkind").ToString = "شراء آجل" Then
                    Call new_bills("bill", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "شراء", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "شراء", bk)

                ElseIf data_row("bkind").ToString = "شراء نقدي" And data_row("debt").ToString = "0" Then
                    Call new_bills("bill", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "شراء", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "شراء", bk)

                ElseIf data_row("bkind").ToString = "مبيع آجل" Then
                    Call new_bills("bill2", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "مبيع", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "مبيع", bk)

                ElseIf data_row("bkind").ToString = "مبيع نقدي" And data_row("credit").ToString = "0" Then
                    Call new_bills("bill2", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "مبيع", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "مبيع", bk)

                ElseIf data_row("bkind").ToString = "مرتجع شراء آجل" Then
                    Call new_bills("bill4", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "مرتجع شراء", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "مرتجع شراء", bk)

                ElseIf data_row("bkind").ToString = "مرتجع شراء نقدي" And data_row("credit").ToString = "0" Then
                    Call new_bills("bill4", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "مرتجع شراء", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "مرتجع شراء", bk)

                ElseIf data_row("bkind").ToString = "مرتجع مبيع آجل" Then
                    Call new_bills("bill3", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "مرتجع مبيع", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "مرتجع مبيع", bk)

                ElseIf data_row("bkind").ToString = "مرتجع مبيع نقدي" And data_row("debt").ToString = "0" Then
                    Call new_bills("bill3", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)
                    If dis_acc <> "" Then Call new_bills(dis_acc, bn, "مرتجع مبيع", bk)
                    If tran_acc <> "" Then Call new_bills(tran_acc, bn, "مرتجع مبيع", bk)

                ElseIf data_row("bkind").ToString = "إد.تصنيع آجل" Then
                    Call new_bills("billx2", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)

                ElseIf data_row("bkind").ToString = "إخ.تصنيع آجل" Then
                    Call new_bills("billx2", data_row("bnumber").ToString, data_row("bkind").ToString, data_row("bkind").ToString)

                End If
            Next
            ' Balance is total debits minus total credits, opening balance included.
            total_balnace = debs1 - cres1
            '' ''حساب الاجماليات والرصيد
            If debs1 = 0 Then
                Label21.Text = " "
                Label25.Text = cres1
            Else
                Label21.Text = debs1
                Label25.Text = cres1
            End If
            If cres1 = 0 Then
                Label21.Text = debs1
                Label25.Text = " "
            Else
                Label21.Text = debs1
                Label25.Text = cres1
            End If

            If debs1 = 0 And cres1 = 0 Then
                Label21.Text = "0"
                Label25.Text = "0"
            End If

            ' A debit balance shows in Label27, and a credit balance, made positive, in Label23.
            ' Debits 1000 and credits 1300 give 300 in Label23.
            If total_balnace > 0 Then
                Label23.Text = ""
                Label27.Text = total_balnace
            ElseIf total_balnace < 0 Then
                Label23.Text = CStr(total_balnace * -1)
                Label27.Text = ""
            ElseIf total_balnace = 0 Then
                Label23.Text = "0"
                Label27.Text = "0"
            End If

            ' One summary row: debit total, credit total, unsigned balance, a blank, the period,
            ' the account name, and cdat and camount as they stood before new_show ran.
            insert_record1("tbalance", debs1.ToString, cres1.ToString, Math.Abs(total_balnace).ToString, " ", strtdate, enddate, TextBox1.Text.Trim, cdat, camount)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1464")

        End Try
    End Sub

    ''' <summary>
    ''' Adds statement lines for one invoice. Called with an invoice table (bill, bill2, bill3,
    ''' bill4, billx2), it writes one line per item and sets dis_acc and tran_acc from the rows.
    ''' Called again by new_show with dis_acc or tran_acc as bills, it reads that account's ledger
    ''' under the invoice's number and kind and writes the discount or freight amount lines. For
    ''' invoice tables new_show passes the same kind as new_kind and new_kind1.
    ''' </summary>
    Public Sub new_bills(ByVal bills As String, ByRef new_number As String, ByVal new_kind As String, ByVal new_kind1 As String)
        Try
            Dim data_set As New DataSet
            Dim strSQL As String
            Dim num1 As String

            ' The branch depends on dis_acc and tran_acc as they stand on entry. new_show
            ' therefore clears them before the invoice call and calls for the accounts only after
            ' it.
            If bills = dis_acc Or bills = tran_acc Then
                ' SQL AND binds tighter than OR, so this matches (bnumber=@num1 and bkind=@kind)
                ' or (bnumber=@num2 and bkind=@kind1). The discount and freight lines are read from
                ' the ledger of the account the invoice posted them to (bills), under the invoice's
                ' own number and kind (@kind1).
                strSQL = "select * from " & Modify_table(Modify_table(Modify_table(bills))) & " WHERE bnumber = @num1 and bkind = @kind or bnumber = @num2 and bkind = @kind1"
                num1 = new_number
            Else
                strSQL = "select * from " & bills & " WHERE bnumber = @num1 and bkind = @kind or bnumber = @num2 and bkind = @kind1"
                ' In invoice tables the number is matched both as Modify_num returns it (@num1)
                ' and as passed (@num2).
                num1 = Modify_num(new_number)
            End If


            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@num1", If(num1, ""))
            data_adapter.SelectCommand.Parameters.AddWithValue("@kind", If(new_kind, ""))
            data_adapter.SelectCommand.Parameters.AddWithValue("@num2", If(new_number, ""))
            data_adapter.SelectCommand.Parameters.AddWithValue("@kind1", If(new_kind1, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim num_row As Integer
            num_row = data_set.Tables(0).Rows.Count - 1

            If num_row < 0 Then

                Exit Sub
            End If
            Dim i As Integer

            ' A discount line carries the side the discount account received: credit for purchases
            ' and sales returns, debit for sales and purchase returns. The amount is the seventh
            ' value, and the account name is the statement text.
            If bills = dis_acc And new_kind = "شراء" Then

                For i = 0 To num_row

                    data_row = data_set.Tables(0).Rows(i)

                    rb += 1

                    insert_record("acoshow", " ", " ", " ", bills, " ", " ", data_row("credit").ToString, data_row("bkind").ToString & " " & data_row("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = dis_acc And new_kind = "مبيع" Then

                For i = 0 To num_row

                    data_row = data_set.Tables(0).Rows(i)

                    rb += 1

                    insert_record("acoshow", " ", " ", " ", bills, " ", " ", data_row("debt").ToString, data_row("bkind").ToString & " " & data_row("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = dis_acc And new_kind = "مرتجع شراء" Then

                For i = 0 To num_row

                    data_row = data_set.Tables(0).Rows(i)

                    rb += 1
                    insert_record("acoshow", " ", " ", " ", bills, "", "", data_row("debt").ToString, data_row("bkind").ToString & " " & data_row("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = dis_acc And new_kind = "مرتجع مبيع" Then

                For i = 0 To num_row

                    data_row = data_set.Tables(0).Rows(i)

                    rb += 1
                    insert_record("acoshow", " ", " ", " ", bills, "", "", data_row("credit").ToString, data_row("bkind").ToString & " " & data_row("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = tran_acc Then

                For i = 0 To num_row

                    data_row = data_set.Tables(0).Rows(i)

                    rb += 1
                    insert_record("acoshow", " ", " ", " ", bills, "", "", data_row("debt").ToString, data_row("bkind").ToString & " " & data_row("bnumber").ToString, " ", rb, " ", 0)
                Next
            Else

                For i = 0 To num_row

                    data_row = data_set.Tables(0).Rows(i)
                    ' Each item row overwrites these, so after the loop they hold the last row's
                    ' accounts, which new_show then uses for its discount and freight calls.
                    dis_acc = data_row("m_discount").ToString : tran_acc = data_row("m_tran").ToString
                    Dim yammanh As Decimal
                    ' A diskind of 0 means the discount is an amount. Any other value means it is
                    ' a percent of bill2: discount 5 on a bill2 of 2000 gives 100. bill2 is read
                    ' with Val, as the sales invoices save their Column21 text there (often "").
                    If Val(data_row("diskind")) = 0 Then
                        yammanh = Val(data_row("discount"))
                    Else
                        yammanh = Val(data_row("discount")) * Val(data_row("bill2")) / 100
                    End If

                    rb += 1
                    ' As with ledger lines, zero quantities, sums and prices become 0 and others
                    ' take the count format.
                    If Val(data_row("amo")) <> 0 Then
                        data_row("amo") = Format(Val(data_row("amo")), count)
                    Else : data_row("amo") = 0
                    End If
                    If Val(data_row("msum")) <> 0 Then
                        data_row("msum") = Format(Val(data_row("msum")), count)
                    Else : data_row("msum") = 0
                    End If
                    If Val(data_row("ppu")) <> 0 Then
                        data_row("ppu") = Format(Val(data_row("ppu")), count)
                    Else : data_row("ppu") = 0
                    End If
                    ' The discount passes through the count format and is assigned back into the
                    ' Decimal yammanh, or set to 0 when it is zero.
                    If Val(yammanh) <> 0 Then
                        yammanh = Format(Val(yammanh), count)
                    Else : yammanh = 0
                    End If

                    ' Item line: material as statement text, then quantity, unit price and line
                    ' sum as values five to seven. The ninth value is the discount, the tenth rb
                    ' and the eleventh bill2.
                    insert_record("acoshow", " ", " ", " ", data_row("material"), data_row("amo"), data_row("ppu"), data_row("msum"), "", yammanh, rb, data_row("bill2"), 0)

                Next

            End If

        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1465")

        End Try
    End Sub
    ''' <summary>
    ''' Sets acoex to 1 when no treetable row has acom equal to the given name, and to 0 when one
    ''' does; ToolStripButton1_Click stops on 1. Errors are not caught here and go to the caller's
    ''' Try.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)

        Dim data_set As New DataSet
        Dim num_row As Integer
        Dim strSQL As String

        acoex = 0
        strSQL = "select * from treetable where acom = @acom"

        Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        data_set = New DataSet
        data_adapter.Fill(data_set)
        num_row = data_set.Tables(0).Rows.Count - 1

        If num_row < 0 Then
            acoex = 1

            Exit Sub

        End If
    End Sub


    ''' <summary>
    ''' On mouse release over the grid, sets MenuItem1's caption to "إظهار " plus the text in column
    ''' 10 of the current row, which MenuItem1_Click later parses. An opening-balance row, with
    ''' "رصيد سابق" in column 4, leaves the caption as it was.
    ''' </summary>
    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Try
            Dim name1 As String
            Dim cc As Integer
            Dim rr As Integer
            cc = DataGrid1.CurrentCell.ColumnNumber
            rr = DataGrid1.CurrentCell.RowNumber
            If DataGrid1.Item(rr, 4).ToString = "رصيد سابق" Then
                GoTo 1
            End If

            Try
                ' If this cell cannot be read, the method leaves and the previous caption stays.
                name1 = DataGrid1.Item(rr, 10).ToString
                MenuItem1.Text = "إظهار " & name1
            Catch ex As Exception
                Exit Sub

            End Try

1:
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A2265")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Parses the caption set by DataGrid1_MouseUp: the 6-character prefix "إظهار ", then the kind,
    ''' a space and the number. Each kind of n characters is tested with Substring(6, n), and the
    ''' number is taken from position 6 + n + 1 onward into the shared number field before the
    ''' matching form opens. For example, "إظهار دفع 25" gives number "25" and opens Form6. A
    ''' caption that is only the prefix does nothing.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If MenuItem1.Text = "إظهار " Then Exit Sub
        If MenuItem1.Text.Substring(6, 3) = "دفع" Then
            number = MenuItem1.Text.Substring(10, MenuItem1.Text.Length - 10)
            Dim fr6 As New Form6
            fr6.Show()
        ElseIf MenuItem1.Text.Substring(6, 3) = "قبض" Then
            number = MenuItem1.Text.Substring(10, MenuItem1.Text.Length - 10)
            Dim fr8 As New Form8
            fr8.Show()
        ElseIf MenuItem1.Text.Substring(6, 3) = "قيد" Then
            number = MenuItem1.Text.Substring(10, MenuItem1.Text.Length - 10)
            Dim fr132 As New Form120
            fr132.Show()

        ElseIf MenuItem1.Text.Substring(6, 5) = "يومية" Then
            number = MenuItem1.Text.Substring(12, MenuItem1.Text.Length - 12)
            Dim fr9 As New Form9
            fr9.Show()
        ElseIf MenuItem1.Text.Substring(6, 7) = "ميزانية" Then
            number = MenuItem1.Text.Substring(14, MenuItem1.Text.Length - 14)
            Dim fr14 As New Form14
            fr14.Show()
        ElseIf MenuItem1.Text.Substring(6, 7) = "افتتاحي" Then
            number = MenuItem1.Text.Substring(14, MenuItem1.Text.Length - 14)
            Dim fr20 As New Form20
            fr20.Show()
        ElseIf MenuItem1.Text.Substring(6, 7) = "أول مدة" Then
            number = MenuItem1.Text.Substring(13, MenuItem1.Text.Length - 13)
            Dim fr80 As New Form80
            fr80.Show()

#Region " مشتريات "
        ElseIf MenuItem1.Text.Substring(6, 8) = "شراء آجل" Then
            number = MenuItem1.Text.Substring(15, MenuItem1.Text.Length - 15)
            Dim f1151 As New Form115
            ' Purchase invoices open only when ubuys is not "0"; otherwise a notice is shown and
            ' the new form is disposed unshown.
            If ubuys = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                f1151.Dispose()
                Exit Sub
            Else
                f1151.Show()
            End If
        ElseIf MenuItem1.Text.Substring(6, 9) = "شراء نقدي" Then
            number = MenuItem1.Text.Substring(16, MenuItem1.Text.Length - 16)
            Dim f1152 As New Form115
            If ubuys = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                f1152.Dispose()
                Exit Sub
            Else
                f1152.Show()
            End If


#End Region

#Region " مبيعات "
        ElseIf MenuItem1.Text.Substring(6, 8) = "مبيع آجل" Then
            number = MenuItem1.Text.Substring(15, MenuItem1.Text.Length - 15)
            Dim f1031 As New Form103
            f1031.Show()
        ElseIf MenuItem1.Text.Substring(6, 9) = "مبيع نقدي" Then
            number = MenuItem1.Text.Substring(16, MenuItem1.Text.Length - 16)
            Dim f1032 As New Form103
            f1032.Show()
        ElseIf MenuItem1.Text.Substring(6, 8) = "خصم مبيع" Then
            number = MenuItem1.Text.Substring(14, MenuItem1.Text.Length - 14)
            Dim f1032 As New Form103
            f1032.Show()

        ElseIf MenuItem1.Text.Substring(6, 8) = "خصم شراء" Then
            number = MenuItem1.Text.Substring(14, MenuItem1.Text.Length - 14)
            Dim f1152 As New Form115
            If ubuys = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                f1152.Dispose()
                Exit Sub
            Else
                f1152.Show()
            End If
        ElseIf MenuItem1.Text.Substring(6, 14) = "مرتجع شراء آجل" Then
            number = MenuItem1.Text.Substring(21, MenuItem1.Text.Length - 21)
            Dim f2411 As New Form241
            f2411.Show()

        ElseIf MenuItem1.Text.Substring(6, 14) = "مرتجع مبيع آجل" Then
            number = MenuItem1.Text.Substring(21, MenuItem1.Text.Length - 21)
            Dim f1761 As New Form176
            f1761.Show()

        ElseIf MenuItem1.Text.Substring(6, 15) = "مرتجع شراء نقدي" Then
            number = MenuItem1.Text.Substring(22, MenuItem1.Text.Length - 22)
            Dim f2112 As New Form241
            f2112.Show()

        ElseIf MenuItem1.Text.Substring(6, 15) = "مرتجع مبيع نقدي" Then
            number = MenuItem1.Text.Substring(22, MenuItem1.Text.Length - 22)
            Dim f1762 As New Form176
            f1762.Show()

        End If
#End Region

    End Sub

    ''' <summary>
    ''' Lists every treetable account whose cchek is not 2, ordered by aname, in ListBox1 for
    ''' picking. The text in TextBox1 is read but not used as a filter.
    ''' </summary>
    Private Sub Label7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.Click
        Try
            Dim row As DataRow
            Dim i As Integer
            Dim stSQL As String
            Dim data_table As DataTable
            Dim data_view As DataView
            Dim data_set As New DataSet
            ListBox1.Items.Clear()

            Dim Key As String = TextBox1.Text

            ListBox1.Visible = True
            ListBox1.BringToFront()

            stSQL = "select * from treetable where cchek <> 2 order by aname asc"
            Dim data_adapter As New SqlDataAdapter(stSQL, CSUD)
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)

            data_table = data_set.Tables("treetable")
            ' Create a data view which reflect the data table
            data_view = New DataView(data_table)
            With data_set.Tables("treetable")
                For i = 0 To data_set.Tables("treetable").Rows.Count - 1

                    ' Get the row item
                    row = data_set.Tables("treetable").Rows(i)

                    ' Put the column value into the list box
                    ListBox1.Items.Add(row("acom"))

                Next
            End With
            ListBox1.Focus()
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A2474")
        End Try

    End Sub

    ''' <summary>
    ''' On leaving the box, looks up accounts whose acom or anumber matches the text. With CheckBox3
    ''' on the text must be a prefix ("12" becomes "12%"); otherwise it may appear anywhere
    ''' ("%12%"). No match puts focus back with the text selected, one match replaces the text with
    ''' that acom, and several fill ListBox1 and move focus to it.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Dim row As DataRow
        Dim i As Integer
        Dim stSQL As String
        Dim key_pattern As String
        Dim data_table As DataTable
        Dim data_view As DataView
        Dim data_set As New DataSet
        ListBox1.Items.Clear()

        Dim Key As String = TextBox1.Text

        ListBox1.Visible = True
        ListBox1.BringToFront()
        If CheckBox3.Checked = True Then
            key_pattern = Key & "%"
        Else
            key_pattern = "%" & Key & "%"
        End If
        ' AND binds tighter than OR, so each side keeps its own cchek <> 2 test and accounts with
        ' cchek 2 never match.
        stSQL = "select * from treetable where acom like @key AND cchek <> 2 or anumber like @key AND cchek <> 2 order by aname asc"
        Try
            Dim data_adapter As New SqlDataAdapter(stSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@key", key_pattern)
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)

            data_table = data_set.Tables("treetable")
            ' Create a data view which reflect the data table
            data_view = New DataView(data_table)
            Dim num_row As Integer
            num_row = data_set.Tables("treetable").Rows.Count - 1

            If num_row < 0 Then
                TextBox1.Focus()
                TextBox1.SelectAll()

            ElseIf num_row = 0 Then

                row = data_set.Tables("treetable").Rows(num_row)
                TextBox1.Text = row("acom")
                ListBox1.Visible = False
            ElseIf num_row > 0 Then

                For i = 0 To num_row

                    ' Get the row item
                    row = data_set.Tables("treetable").Rows(i)

                    ' Put the column value into the list box
                    ListBox1.Items.Add(row("acom"))

                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same search as TextBox1_Leave on each change, but on the trimmed text. Focus stays
    ''' in TextBox1 with the caret at the end so typing can go on, and a single match is only
    ''' listed, not copied into the box.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Dim data_set As New DataSet
            Dim data_table As DataTable
            Dim data_view As DataView
            Dim key_pattern As String
            Dim Key As String = TextBox1.Text.Trim
            ListBox1.Items.Clear()
            If CheckBox3.Checked = True Then
                key_pattern = Key & "%"
            Else
                key_pattern = "%" & Key & "%"
            End If
            strSQL = "select * from treetable where acom like @key AND cchek <> 2 or anumber like @key AND cchek <> 2 order by aname asc"
            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@key", key_pattern)
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)

            data_table = data_set.Tables("treetable")
            ' Create a data view which reflect the data table
            data_view = New DataView(data_table)
            Dim num_row As Integer
            num_row = data_set.Tables("treetable").Rows.Count - 1

            If num_row < 0 Then
                ListBox1.Visible = False
                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0

            ElseIf num_row = 0 Then

                data_row = data_set.Tables("treetable").Rows(num_row)

                ' Put the column value into the list box
                ListBox1.Items.Add(data_row("acom"))
                ListBox1.Visible = True
                ListBox1.BringToFront()
            ElseIf num_row > 0 Then

                Dim i As Integer

                For i = 0 To num_row

                    ' Get the row item
                    data_row = data_set.Tables("treetable").Rows(i)

                    ' Put the column value into the list box
                    ListBox1.Items.Add(data_row("acom"))

                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                TextBox1.SelectionLength = 0
            End If
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A2239")
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the statement, and Escape closes the form.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = System.Convert.ToChar(Keys.Enter) Then
            ToolStripButton1_Click(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ToolStripButton3_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Copies the picked account into TextBox1 and runs the statement for it at once.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
        ToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Selects the first entry when the list gets focus. If it is the only entry, it is copied into
    ''' TextBox1 and the list hides.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then

            ListBox1.SetSelected(0, True)

            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                TextBox1.Text = ListBox1.SelectedItem
                ListBox1.Visible = False
            End If


        End If

    End Sub

    ''' <summary>
    ''' Enter acts like a double-click; Escape hides the list and returns to TextBox1 with its text
    ''' selected.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = System.Convert.ToChar(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Reads the bchek rows of the account in TextBox1 and keeps the date and balance of the last
    ''' one in cdat and camount. With CheckBox1 on, kl becomes 1 and the start picker moves to that
    ''' date; with it off, kl is 0 and the start goes back to ffdate. With no bchek row, cdat
    ''' becomes ffdate, camount becomes empty, and kl keeps its old value.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


        Dim data_set As New DataSet
        Dim data_row As DataRow
        Dim num_row As Integer
        Dim strSQL As String

        strSQL = "select * from bchek WHERE acount = @acount"

        Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        num_row = data_set.Tables(0).Rows.Count - 1

        If num_row < 0 Then
            cdat = ffdate
            camount = ""
            Exit Sub

        End If
        data_row = data_set.Tables(0).Rows(num_row)
        cdat = data_row("bdate")
        If Val(data_row("balance")) <> 0 Then
            data_row("balance") = Format(Val(data_row("balance")), count)
        End If
        camount = data_row("balance")
        If CheckBox1.Checked = True Then
            kl = 1
        Else
            kl = 0
        End If
        If kl = 1 Then

            DateTimePicker1.Value = cdat
        Else
            DateTimePicker1.Value = ffdate
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ListBox1.Items.Clear()
        ListBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Runs one statement: empties acoshow and tbalance, checks the account, sets the period, lets
    ''' new_show fill acoshow, shows it, then fills the bchek labels and the grand totals. The
    ''' scratch tables are emptied before the blank-name and existence checks, so a blank or unknown
    ''' name leaves them empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Dim strsql2 As String
            Dim data_set2 As New DataSet
            Dim data_row As DataRow
            Dim num_row As Integer

            delet_record("acoshow")
            delet_record("tbalance")

            Text = "كشف حساب تفصيلي لحساب " & TextBox1.Text.Trim

            If TextBox1.Text.Trim = "" Then
                Exit Sub
            End If
            Call acount_exist(TextBox1.Text.Trim)
            If acoex = 1 Then
                TextBox1.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' This must come before new_show, which writes cdat and camount into tbalance.
            If kl = 0 Then
                cdat = ffdate
                camount = ""
            End If
            ' Line numbering restarts for each statement.
            rb = 0

            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSQD)

            If TextBox1.Text.Trim = "" Then
                Exit Sub
            End If

            Call new_show(TextBox1.Text.Trim)

            ' acoshow, now filled by new_show, is read back over CSQD into the shared data_set
            ' that DisplayResults binds.
            strSQL = "select * from acoshow"
            Try
                data_adapter = New SqlDataAdapter(strSQL, CSQD)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                Call DisplayResults()
            Catch err As Exception
                MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1378")

            End Try
            oCmd.Connection.Close()
            Me.Cursor = Cursors.Default
            ' Without CheckBox1, the bchek date and balance are shown only when the account has
            ' exactly one bchek row. With none or several, camount is empty and cdat is ffdate.
            If kl = 0 Then
                strsql2 = "select * from bchek WHERE acount = @acount"

                Dim data_adapter2 As New SqlDataAdapter(strsql2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                num_row = data_set2.Tables(0).Rows.Count - 1

                If num_row = 0 Then
                    data_row = data_set2.Tables(0).Rows(num_row)
                    cdat = data_row("bdate")
                    If Val(data_row("balance")) <> 0 Then
                        data_row("balance") = Format(Val(data_row("balance")), count)
                        camount = Format(Val(data_row("balance")), count)
                    Else : data_row("balance") = 0
                    End If

                Else
                    camount = ""
                    cdat = ffdate
                End If
            End If

            Label14.Text = cdat
            Label12.Text = camount

            ' Grand totals add the balance to the smaller side so both match; Val reads the blank
            ' labels as 0. Debits 1000 and credits 1300 put 300 in Label23, so Label6 = 1000 + 300
            ' = 1300 and Label5 = 1300 + 0 = 1300.
            Label6.Text = Val(Label21.Text.Trim) + Val(Label23.Text.Trim)
            Label5.Text = Val(Label25.Text.Trim) + Val(Label27.Text.Trim)

        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Exclamation, "DorroRio - A1377")

        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets bond_kind to "acoshow" before opening Form18 with a preview title. The button is
    ''' disabled on load when uashowp is 0.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim frm18 As New Form18
        bond_kind = "acoshow"
        frm18.Text = "معاينة كشف حساب"
        frm18.Show()
    End Sub
End Class
