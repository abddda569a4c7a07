Imports System.Data.SqlClient

' Accounts and vouchers faults (receipt lines, instalment receipt's new row, opening entry's date,
' the service transaction's client debit, instalment card on a full account name). The chart of accounts'
' account kinds, the payment voucher's number, the receipt saved with no lines. The opening entry with
' currencies (Form98) saved over an entry of Form20, and its store-edits box cancelled.
<Collection("program")>
Public Class VoucherFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Vouchers > receipt voucher (Form8): a line's statement typed after its account stays and is saved with
    ' the line, with no message on entering the statement cell.
    <Fact>
    Public Sub AReceiptLineKeepsItsStatement()
        Dim f = Company()
        Dim a = Account("3501")
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form8", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0303")), Form8)
                        Dim shown = boxes.Texts.Count
                        Click(v.Label26)
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "70")
                        Edit(v.DataGrid1, 0, 1, a)
                        Edit(v.DataGrid1, 0, 2, "B35 receipt")
                        v.DataGrid1.CurrentCell = New DataGridCell(0, 0)
                        Application.DoEvents()
                        Click(v.Label21)
                        Click(v.Label51)
                        Assert.True(boxes.Texts.Count = shown AndAlso
                                    Rows("select * from bond2 where acount = '" & a & "' and credit = '70' and declaration = 'B35 receipt'").Count = 1,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Instalments > instalment receipt (Form90): with the cursor moved on to the blank new row after the line,
    ' the receipt saves its line and does not ask for a card number for the blank row.
    <Fact>
    Public Sub AnInstalmentReceiptSavesWithTheBlankNewRow()
        Dim f = Company()
        Dim a = Account("3502")
        WithScreens(Sub(boxes)
                        If Rows("select * from drarador004 where taa02 = '" & a & "'").Count = 0 Then
                            Dim card = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                            card.TextBox4.Text = a : card.TextBox14.Text = "900"
                            card.ToolStripButton2.PerformClick()
                            card.Close()
                        End If
                        Dim shown = boxes.Texts.Count
                        Dim v = CType(Opened("Form90", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4002")), Form90)
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "90")
                        Edit(v.DataGrid1, 0, 1, a)
                        v.DataGrid1.CurrentCell = New DataGridCell(0, 2)
                        Application.DoEvents()
                        v.DataGrid1.CurrentCell = New DataGridCell(1, 0)
                        Application.DoEvents()
                        Click(v.Label21)
                        Click(v.Label51)
                        Assert.True(boxes.Texts.Count = shown AndAlso
                                    Rows("select * from drarador005 where acount = '" & a & "' and credit = '90'").Count = 1,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > opening entry (Form98, currencies on): a saved opening entry opens with no date message, its
    ' lines shown again.
    <Fact>
    Public Sub TheOpeningEntryOpensWithItsLines()
        Dim f = Company()
        Dim was = aml
        aml = 1
        Try
            WithScreens(Sub(boxes)
                            If Rows("select * from bond1 where bon4 = 'k2'").Count = 0 Then
                                Dim n = CType(Opened("Form98", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0302")), Form98)
                                n.DataGrid1.Focus()
                                Application.DoEvents()
                                Edit(n.DataGrid1, 0, 0, "500")
                                Edit(n.DataGrid1, 1, 1, "500")
                                n.DataGrid1.CurrentCell = New DataGridCell(1, 5)
                                Application.DoEvents()
                                Click(n.Label10)
                                n.Button8.PerformClick()
                                n.Close()
                            End If
                            Dim shown = boxes.Texts.Count
                            Dim v = CType(Opened("Form98", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0302")), Form98)
                            Assert.True(boxes.Texts.Count = shown AndAlso v.BindingContext(v.DataGrid1.DataSource).Count = Rows("select * from bond1 where bon4 = 'k2'").Count,
                                        String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            aml = was
        End Try
    End Sub

    ' Vouchers > opening entry (Form98, currencies on) over an entry Form20 saved (no bon5 / bon6): amounts typed on
    ' two lines, the others left empty as loaded, and the edits stored keep the entry's lines, with no message.
    <Fact>
    Public Sub AnOpeningEntryOfForm20StoredInForm98KeepsItsLines()
        Dim f = Company()
        FormTwentyEntry(f)
        Dim was = aml
        aml = 1
        Try
            WithScreens(Sub(boxes)
                            Dim shown = boxes.Texts.Count, lines = Rows("select * from bond1 where bon4 = 'k2'").Count
                            Dim v = CType(Opened("Form98", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0302")), Form98)
                            v.DataGrid1.Focus()
                            Application.DoEvents()
                            Edit(v.DataGrid1, 0, 0, "300")
                            Edit(v.DataGrid1, 1, 1, "300")
                            v.DataGrid1.CurrentCell = New DataGridCell(1, 2)
                            Application.DoEvents()
                            Click(v.Label11)
                            v.Button5.PerformClick()
                            Assert.True(boxes.Texts.Count = shown AndAlso Rows("select * from bond1 where bon4 = 'k2' and bon5 <> ''").Count = lines,
                                        String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            aml = was
        End Try
    End Sub

    ' The opening entry voucher (Form20): a line with an amount on both sides is not saved, so it is left out of the
    ' balance check too; 300 / 0 with 100 / 400 is refused as unbalanced and the stored entry stays (it passed, the
    ' stored lines were removed and the 300 debit was saved alone).
    <Fact>
    Public Sub AnOpeningEntryBalancedOnlyByALineOnBothSidesIsRefused()
        Dim f = Company()
        FormTwentyEntry(f)
        Dim was = aml
        aml = 0
        Try
            WithScreens(Sub(boxes)
                            Dim stored = Rows("select * from bond1 where bon4 = 'k2'").Select(Function(x) x("acount") & "/" & x("debt") & "/" & x("credit")).ToList()
                            Dim o = CType(Opened("Form20", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0302")), Form20)
                            Raise(o.DataGrid1, "OnEnter")
                            Edit(o.DataGrid1, 1, 0, "100")
                            Edit(o.DataGrid1, 1, 1, "400")
                            o.DataGrid1.CurrentCell = New DataGridCell(1, 3)
                            Application.DoEvents()
                            Click(o.Label11)
                            Click(o.Label38)
                            Assert.True(o.GroupBox8.Visible, "not refused")
                            Assert.Equal(stored, Rows("select * from bond1 where bon4 = 'k2'").Select(Function(x) x("acount") & "/" & x("debt") & "/" & x("credit")).ToList())
                        End Sub)
        Finally
            aml = was
        End Try
    End Sub

    ' Vouchers > opening entry (Form98) on a company with no capital account (mony) chosen: "إلغاء" in the store-edits
    ' box loads the entry again with no message.
    <Fact>
    Public Sub CancelInTheOpeningEntrysStoreBoxGivesNoMessage()
        Dim f = Company()
        FormTwentyEntry(f)
        Dim was = aml, capital = mony
        aml = 1
        mony = ""
        Try
            WithScreens(Sub(boxes)
                            Dim shown = boxes.Texts.Count
                            Dim v = CType(Opened("Form98", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0302")), Form98)
                            Click(v.Label11)
                            v.Button7.PerformClick()
                            Assert.True(boxes.Texts.Count = shown, String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            aml = was
            mony = capital
        End Try
    End Sub

    ' Modules > service transactions (Form218): the client's debit is what the fees, insurance, inspection and
    ' lines come to less the payment, so the journal entry balances (100 + 50 + 25 + 40 - 30 = 185).
    <Fact>
    Public Sub AServiceTransactionDebitsTheClientWhatIsLeft()
        Dim f = Company()
        Dim a = Account("3503")
        Transaction(f, a)
        Assert.Equal(1, Rows("select * from bond1 where acount = '" & a & "' and debt = '185' and declaration like 'B35%'").Count)
    End Sub

    ' Modules > service transactions review (Form117): a transaction with a payment of 30 and professional fees of 200
    ' taxed at 15 on a tax account posts a daily journal copy whose debits (daily2) and credits (daily3) balance (the
    ' client's credit for the payment and the tax credit went in as debits).
    <Fact>
    Public Sub AServiceTransactionsDailyCopyBalances()
        Dim f = Company()
        Dim a = Account("3503")
        Dim b = Account("3505")
        WithScreens(Sub(boxes)
                        Dim t = CType(Opened("Form117", Sub() ProgramFixture.ClickMenu(f, "ButtonItem108")), Form117)
                        t.ToolStripButton1.PerformClick()
                        t.TextBox13.Text = a : t.ComboBox8.Text = "B117"
                        t.ComboBox1.Text = b : t.ComboBox2.Text = b : t.ComboBox10.Text = b : t.ComboBox3.Text = b
                        t.TextBox10.Text = "200" : t.TextBox17.Text = "15" : t.ComboBox11.Text = Account("3504")
                        t.ComboBox4.Text = b : t.TextBox15.Text = "30" : t.TextBox7.Text = "B117 tax"
                        t.ToolStripButton2.PerformClick()
                    End Sub)
        Dim n = CStr(Rows("select * from bond1 where declaration like '%/ B117 tax' order by bnumber").Last()("bnumber"))
        Dim daily = Rows("select * from daily where bkind = N'قيد " & n & "'")
        Assert.NotEmpty(daily)
        Assert.Equal(daily.Sum(Function(r) Val(r("daily2") & "")), daily.Sum(Function(r) Val(r("daily3") & "")))
    End Sub

    ' Vouchers > journal entry (Form120): lines of 60 typed on the grid's first and third rows, the second left blank,
    ' are both saved by the second save button (the search for the last line stopped at the blank row, so the third
    ' row's line was dropped and the voucher stored unbalanced).
    <Fact>
    Public Sub AJournalVoucherKeepsTheLineAfterABlankRow()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form120", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0301")), Form120)
                        Edit(v.DataGridView1, 0, "Column8", "3501")
                        Edit(v.DataGridView1, 0, "Column1", "60")
                        Edit(v.DataGridView1, 2, "Column8", "3502")
                        Edit(v.DataGridView1, 2, "Column2", "60")
                        v.TextBox1.Text = "B120 gap"
                        v.ToolStripButton10.PerformClick()
                        Application.DoEvents()
                    End Sub)
        Assert.Equal(2, Rows("select * from bond1 where bnote = N'B120 gap'").Count)
    End Sub

    ' Instalments > instalment card (Form89): an account name typed in full takes the account's balance, so
    ' the card saves as it does when the name is picked from the list.
    <Fact>
    Public Sub AnInstalmentCardTakesAFullAccountName()
        Dim f = Company()
        Dim a = Account("3504")
        Transaction(f, a)
        WithScreens(Sub(boxes)
                        Dim card = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                        card.ToolStripButton1.PerformClick()
                        card.TextBox4.Text = a
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(card.TextBox4, {EventArgs.Empty})
                        card.ToolStripButton2.PerformClick()
                        Assert.True(Rows("select * from drarador004 where taa02 = '" & a & "'").Count = 1, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Instalments > instalment card (Form89): a monthly plan starting on the 31st falls due on each shorter
    ' month's last day (2026/02/28, 2026/03/31, 2026/04/30), with no message (the 31st of February stopped the
    ' schedule with an error and left it empty).
    <Fact>
    Public Sub g8AMonthlyPlanFromThe31stFallsOnEachMonthsLastDay()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim card = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                        Dim shown = boxes.Texts.Count
                        card.ComboBox11.Text = "شهري"
                        card.DateTimePicker4.Value = New Date(2026, 1, 31)
                        card.TextBox14.Text = "150" : card.TextBox20.Text = ""
                        card.TextBox13.Text = "3"
                        Raise(card.TabPage4, "OnEnter")
                        Dim dates = card.ListView1.Items.Cast(Of ListViewItem)().Take(3).Select(Function(i) i.SubItems(1).Text).ToList()
                        Assert.True(boxes.Texts.Count = shown AndAlso dates.SequenceEqual({"2026/02/28", "2026/03/31", "2026/04/30"}),
                                    String.Join(" ", dates) & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Instalments > instalment card (Form89): a card shown in one window and deleted in another is not reported
    ' as changed when the first window saves it (nothing was written, yet "تم تعديل البطاقة بنجاح" showed).
    <Fact>
    Public Sub g8ACardDeletedInAnotherWindowIsNotReportedAsChanged()
        Dim f = Company()
        Dim a = Account("3505")
        WithScreens(Sub(boxes)
                        Dim card = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                        card.TextBox4.Text = a : card.TextBox14.Text = "900"
                        card.ToolStripButton2.PerformClick()
                        card.ToolStripButton9.PerformClick()
                        Dim other = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                        other.ToolStripButton9.PerformClick()
                        other.ToolStripButton3.PerformClick()
                        Dim shown = boxes.Texts.Count
                        card.ToolStripButton2.PerformClick()
                        Assert.True(boxes.Texts.Skip(shown).SequenceEqual({"هل تريد حفظ المعلومات بالتأكيد"}) AndAlso
                                    Rows("select * from drarador004 where taa02 = '" & a & "'").Count = 0,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Directories > chart of accounts (Form113): the account kind captioned "حساب عميل أو مورد" saves an account
    ' that the purchase invoice (Form115) lists among its suppliers (Label1) and not among its cash boxes.
    <Fact>
    Public Sub TheCustomerOrSupplierKindIsListedAsAParty()
        Dim f = Company()
        Dim a = Kind(f, "3508", "حساب عميل أو مورد")
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                        Click(p.Label1)
                        Assert.True(p.ListBox2.Items.Contains(a) AndAlso Not p.ComboBox4.Items.Contains(a), String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Directories > chart of accounts (Form113): the account kind captioned "حساب صندوق" saves an account that the
    ' purchase invoice (Form115) lists among its cash boxes (ComboBox4) and not among its suppliers.
    <Fact>
    Public Sub TheCashBoxKindIsListedAsABox()
        Dim f = Company()
        Dim a = Kind(f, "3509", "حساب صندوق")
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                        Click(p.Label1)
                        Assert.True(p.ComboBox4.Items.Contains(a) AndAlso Not p.ListBox2.Items.Contains(a), String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > payment voucher (Form6): a new voucher, its line typed after leaving the number box, is saved
    ' under the number that box showed when the screen opened.
    <Fact>
    Public Sub APaymentVoucherIsSavedUnderTheNumberItShows()
        Dim f = Company()
        Assert.Equal("", Payment(f, Account("3507"), "B44 payment"))
    End Sub

    ' Vouchers > payment voucher (Form6): a voucher over its account's allowance, added from the allowance box
    ' (GroupBox10), is saved under the number the number box showed.
    <Fact>
    Public Sub APaymentOverTheAllowanceIsSavedUnderTheNumberItShows()
        Dim f = Company()
        If Rows("select * from treetable where anumber = '3510'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = "3510" : t.TextBox2.Text = "B44 3510" : t.ComboBox1.Text = "ميزانية"
                            t.TextBox5.Text = "10" : t.RadioButton1.Checked = True
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Assert.Equal("", Payment(f, Account("3510"), "B44 over"))
    End Sub

    ' Vouchers > payment voucher (Form6): a line on an account with no allowance (3507) before a line over its
    ' account's allowance (3510) still stops the voucher at the allowance box (GroupBox10), with nothing saved.
    <Fact>
    Public Sub APaymentOverTheAllowanceAfterALineWithNoAllowanceShowsTheAllowanceBox()
        Dim f = Company()
        If Rows("select * from treetable where anumber = '3510'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = "3510" : t.TextBox2.Text = "B44 3510" : t.ComboBox1.Text = "ميزانية"
                            t.TextBox5.Text = "10" : t.RadioButton1.Checked = True
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form6", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0304")), Form6)
                        Raise(v.TextBox1, "OnLeave")
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "45")
                        Edit(v.DataGrid1, 0, 1, Account("3507"))
                        Edit(v.DataGrid1, 0, 2, "B76 free")
                        Edit(v.DataGrid1, 1, 0, "45")
                        Edit(v.DataGrid1, 1, 1, Account("3510"))
                        Edit(v.DataGrid1, 1, 2, "B76 over")
                        v.DataGrid1.CurrentCell = New DataGridCell(1, 0)
                        Application.DoEvents()
                        Click(v.Label21)
                        v.Button8.PerformClick()
                        Assert.True(v.GroupBox10.Visible AndAlso Rows("select * from bond3 where declaration = 'B76 over'").Count = 0,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > receipt voucher (Form8): a new receipt ("جديد" pressed after a click into the lines) saved with no
    ' lines shows no message.
    <Fact>
    Public Sub AnEmptyReceiptSavesWithNoMessage()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form8", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0303")), Form8)
                        Click(v.Label26)
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Click(v.Label26)
                        Dim shown = boxes.Texts.Count
                        Click(v.Label21)
                        Click(v.Label51)
                        Assert.True(boxes.Texts.Count = shown, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > receipt voucher (Form8): a saved receipt whose note is null in the database opens whole after
    ' another receipt: no message, and its own line is shown, not the other receipt's.
    <Fact>
    Public Sub AReceiptWithANullNoteOpensWhole()
        Dim f = Company()
        Dim a = Account("3501")
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form8", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0303")), Form8)
                        For Each line In {"g5 null note", "g5 other note"}
                            Click(v.Label26)
                            v.DataGrid1.Focus()
                            Application.DoEvents()
                            Edit(v.DataGrid1, 0, 0, If(line = "g5 null note", "71", "41"))
                            Edit(v.DataGrid1, 0, 1, a)
                            Edit(v.DataGrid1, 0, 2, line)
                            v.DataGrid1.CurrentCell = New DataGridCell(0, 0)
                            Application.DoEvents()
                            Click(v.Label21)
                            Click(v.Label51)
                        Next
                        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update bond2 set bnote = NULL where declaration = 'g5 null note'", cn)
                            cn.Open()
                            cmd.ExecuteNonQuery()
                        End Using
                        v.TextBox1.Text = CStr(Val(Rows("select * from bond2 where declaration = 'g5 other note'").Single()("bnumber")))
                        Raise(v.TextBox1, "OnLeave")
                        Dim shown = boxes.Texts.Count
                        v.TextBox1.Text = CStr(Val(Rows("select * from bond2 where declaration = 'g5 null note'").Single()("bnumber")))
                        Raise(v.TextBox1, "OnLeave")
                        Dim lines = String.Join(",", CType(v.DataGrid1.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("declaration").ToString()))
                        Assert.True(boxes.Texts.Count = shown AndAlso lines = "g5 null note", lines & ": " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > receipt voucher (Form8) with the balances hidden (voucher option 3): both balance figures are hidden.
    <Fact>
    Public Sub AReceiptHidesBothBalancesInOptionThree()
        Dim f = Company()
        Dim was = get_exbal
        get_exbal = 3
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form8", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0303")), Form8)
                            Assert.False(v.Label17.Visible Or v.Label18.Visible)
                        End Sub)
        Finally
            get_exbal = was
        End Try
    End Sub

    ' Instalments > instalment receipt (Form90) with the balances hidden (voucher option 3): both balance figures are
    ' hidden.
    <Fact>
    Public Sub AnInstalmentReceiptHidesBothBalancesInOptionThree()
        Dim f = Company()
        Dim was = get_exbal
        get_exbal = 3
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form90", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4002")), Form90)
                            Assert.False(v.Label17.Visible Or v.Label18.Visible)
                        End Sub)
        Finally
            get_exbal = was
        End Try
    End Sub

    ' Modules > instalments > card (Form87), interest on the rest after the down payment: price 1000, down payment
    ' 200, term 12 and the rate 10 typed one key at a time give 1000 + 800 * 10% = 1080, as typing it at once does.
    <Fact>
    Public Sub TheCardsInterestOnTheRestDoesNotGrowWithEachKey()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form87", Sub() ProgramFixture.ClickMenu(f, "ButtonItem23")), Form87)
                        c.TextBox91.Text = "1000"
                        c.TextBox99.Text = "200"
                        c.RadioButton42.Checked = True
                        c.TextBox3.Text = "12"
                        c.TextBox4.Text = "1"
                        c.TextBox4.Text = "10"
                        Assert.Equal("1080", c.Label140.Text)
                    End Sub)
    End Sub

    ' Modules > instalments > card (Form87): a card saved with interest on the rest opens with that option after a
    ' card saved with interest on the full price.
    <Fact>
    Public Sub ACardOpensWithItsInterestBase()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form87", Sub() ProgramFixture.ClickMenu(f, "ButtonItem23")), Form87)
                        For Each name In {"g5 card full", "g5 card rest"}
                            c.ToolStripButton1.PerformClick()
                            c.ComboBox4.Text = "g5C"
                            c.TextBox1.Text = name
                            c.TextBox91.Text = "500"
                            If name = "g5 card rest" Then c.RadioButton42.Checked = True Else c.RadioButton41.Checked = True
                            c.ToolStripButton2.PerformClick()
                        Next
                        c.ComboBox1.SelectedItem = "g5C"
                        Application.DoEvents()
                        For Each name In {"g5 card full", "g5 card rest"}
                            c.ListView1.SelectedItems.Clear()
                            c.ListView1.Items.Cast(Of ListViewItem)().Single(Function(x) x.SubItems(1).Text = name).Selected = True
                            Application.DoEvents()
                        Next
                        Assert.True(c.TextBox1.Text = "g5 card rest" AndAlso c.RadioButton42.Checked AndAlso Not c.RadioButton41.Checked,
                                    c.TextBox1.Text & ": " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Modules > instalments > card (Form87): a card saved with a first photo, opened and saved again with a picture
    ' file that was removed after it was picked, keeps its first photo.
    <Fact>
    Public Sub ACardKeepsItsPhotoWhenThePickedFileIsGone()
        Dim f = program.MainForm()
        Dim pic = IO.Path.Combine(IO.Path.GetTempPath(), "g5 card photo.png")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "dp1.png"), pic, True)
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form87", Sub() ProgramFixture.ClickMenu(f, "ButtonItem23")), Form87)
                        Dim picked = GetType(Form87).GetField("picok", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        c.ToolStripButton1.PerformClick()
                        c.ComboBox4.Text = "g5P"
                        c.TextBox1.Text = "g5 card photo"
                        picked.SetValue(c, pic)
                        c.ToolStripButton2.PerformClick()
                        c.ComboBox1.SelectedItem = "g5P"
                        c.ListView1.Items(0).Selected = True
                        Application.DoEvents()
                        picked.SetValue(c, pic)
                        IO.File.Delete(pic)
                        c.ToolStripButton2.PerformClick()
                        Assert.True(Rows("select * from pc1 where txt = '" & c.Label8.Text & "' and txtx = '1'").Count = 1, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Directories > cost centres (Form13), main centres B13 Sales and B13 Admin: with B13 Sales chosen, two sub-centres
    ' added one after the other through "new sub-centre" are both saved under B13 Sales.
    <Fact>
    Public Sub TheSecondSubCentreIsSavedUnderTheChosenCentre()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form13", Sub() ProgramFixture.ClickMenu(f, "ButtonItem22")), Form13)
                        For Each n In {"B13 Sales", "B13 Admin"}
                            c.ToolStripButton1.PerformClick()
                            c.TextBox5.Text = n
                            c.ToolStripButton2.PerformClick()
                        Next
                        c.TreeView1.SelectedNode = c.TreeView1.Nodes.Cast(Of TreeNode)().Single(Function(x) x.Text = "B13 Sales")
                        c.ToolStripMenuItem1.PerformClick()
                        For Each n In {"B13 Showroom", "B13 Warehouse"}
                            c.TextBox5.Text = n
                            c.ToolStripButton2.PerformClick()
                        Next
                        Assert.Equal(2, Rows("select * from mklfa where mklfa9 = 'B13 Sales'").Count)
                    End Sub)
    End Sub

    ' Directories > cost centres (Form13): main centre B32 Sales (7731, so that its sub-centre's number is none that
    ' another test's centre is offered) with the sub-centre B32 Showroom, renumbered 7732. The
    ' sub-centre's code follows its centre's new code, padded as a saved sub-centre's (the main centre's own row took
    ' the sub-centre's level and code).
    <Fact>
    Public Sub ARenumberedCentreRecodesItsSubCentres()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form13", Sub() ProgramFixture.ClickMenu(f, "ButtonItem22")), Form13)
                        c.ToolStripButton1.PerformClick()
                        c.TextBox3.Text = "7731"
                        c.TextBox5.Text = "B32 Sales"
                        c.ToolStripButton2.PerformClick()
                        c.TreeView1.SelectedNode = c.TreeView1.Nodes.Cast(Of TreeNode)().Single(Function(x) x.Text = "B32 Sales")
                        c.ToolStripMenuItem1.PerformClick()
                        c.TextBox5.Text = "B32 Showroom"
                        c.ToolStripButton2.PerformClick()
                        c.TreeView1.SelectedNode = Nothing
                        c.TreeView1.SelectedNode = c.TreeView1.Nodes.Cast(Of TreeNode)().Single(Function(x) x.Text = "B32 Sales")
                        c.TextBox3.Text = "7732"
                        c.ToolStripButton2.PerformClick()
                        Dim main = Rows("select * from mklfa where mklfa2 = 'B32 Sales'").Single()
                        Dim sub1 = Rows("select * from mklfa where mklfa2 = 'B32 Showroom'").Single()
                        Assert.Equal({"1", "0007732", "2", "0007732" & CStr(sub1("mklfa1")).PadLeft(7, "0"c)},
                                     {CStr(main("mklfa3")), CStr(main("mklfa4")), CStr(sub1("mklfa3")), CStr(sub1("mklfa4"))})
                    End Sub)
    End Sub

    ' Reports > cost-centre trial balance (Form140), zero balances shown: a payment voucher (Form6) line of 45.25
    ' charged to the cost centre B35 Centre gives the centre a debit of 45.25 (it was stored as 45).
    <Fact>
    Public Sub TheCostCentreTrialBalanceKeepsAFractionalDebit()
        Dim f = Company()
        Dim a = Account("3507")
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form6", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0304")), Form6)
                        Raise(v.TextBox1, "OnLeave")
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "45.25")
                        Edit(v.DataGrid1, 0, 1, a)
                        Edit(v.DataGrid1, 0, 2, "B35 centre payment")
                        v.DataGrid1.CurrentCell = New DataGridCell(0, 0)
                        Application.DoEvents()
                        v.ComboBox19.Text = "B35 Centre"
                        Click(v.Label21)
                        v.Button8.PerformClick()
                        If v.GroupBox10.Visible Then v.Button1.PerformClick()
                        Dim t = CType(Opened("Form140", Sub() ProgramFixture.ClickMenu(f, "ButtonItem31")), Form140)
                        t.CheckBox1.Checked = True
                        t.ToolStripButton1.PerformClick()
                        Dim row = Rows("select * from bshow1 where bshow2 = 'B35 Centre'")
                        Assert.True(row.Count = 1 AndAlso CStr(row(0)("bshow3")) = "45.25", String.Join(" | ", row.Select(Function(r) CStr(r("bshow3")))) & ": " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' A payment voucher (Form6) opened from its menu: the user leaves the number box for the grid, types a line of
    ' 45 on the account a with the statement, and adds it (through the allowance box when that shows). What went
    ' wrong, or "" when the line was saved under the number the box showed.
    Private Function Payment(f As Form1, a As String, statement As String) As String
        Dim said As String = ""
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form6", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0304")), Form6)
                        Dim shown = v.TextBox1.Text
                        Raise(v.TextBox1, "OnLeave")
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "45")
                        Edit(v.DataGrid1, 0, 1, a)
                        Edit(v.DataGrid1, 0, 2, statement)
                        v.DataGrid1.CurrentCell = New DataGridCell(0, 0)
                        Application.DoEvents()
                        Click(v.Label21)
                        v.Button8.PerformClick()
                        If v.GroupBox10.Visible Then v.Button1.PerformClick()
                        Dim saved = Rows("select * from bond3 where declaration = '" & statement & "'")
                        If saved.Count <> 1 OrElse CStr(saved(0)("bnumber")) <> Modify_num(shown) Then
                            said = "shown " & shown & ", saved " & String.Join(",", saved.Select(Function(r) CStr(r("bnumber")))) & ": " & String.Join(" | ", boxes.Texts)
                        End If
                    End Sub)
        Return said
    End Function

    ' The account n added in the accounts tree (Form113) with the account kind captioned so, and a store for the
    ' invoices (Form62) when there is none; the account's full name.
    Private Function Kind(f As Form1, n As String, caption As String) As String
        If Rows("select * from treetable where anumber = '" & n & "'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = n : t.TextBox2.Text = "B44 " & n : t.ComboBox1.Text = "ميزانية"
                            Dim kinds = {t.RadioButton6, t.RadioButton7, t.RadioButton8}
                            Assert.True(kinds.Any(Function(r) r.Text = caption), String.Join(" | ", kinds.Select(Function(r) r.Text)))
                            kinds.Single(Function(r) r.Text = caption).Checked = True
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim card = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            card.ToolStripButton6.PerformClick()
                            card.TextBox5.Text = "المستودع الرئيسي"
                            card.ToolStripButton7.PerformClick()
                        End Sub)
        End If
        Return Account(n)
    End Function

    ' A Form218 transaction for the client a: fees 100, insurance 50, inspection 25, a line of 40, payment 30.
    Private Sub Transaction(f As Form1, a As String)
        Dim b = Account("3505")
        WithScreens(Sub(boxes)
                        Dim t = CType(Opened("Form218", Sub() ProgramFixture.ClickMenu(f, "ButtonItem111")), Form218)
                        t.ToolStripButton1.PerformClick()
                        t.TextBox13.Text = a : t.ComboBox8.Text = "B35"
                        t.ComboBox1.Text = b : t.ComboBox2.Text = b : t.ComboBox10.Text = b : t.ComboBox3.Text = b
                        t.TextBox8.Text = "100" : t.TextBox9.Text = "50" : t.TextBox12.Text = "25"
                        t.DataGridView1.Item(0, 0).Value = "40" : t.DataGridView1.Item(1, 0).Value = b : t.DataGridView1.Item(2, 0).Value = "B35"
                        t.ComboBox4.Text = b : t.TextBox15.Text = "30"
                        t.ToolStripButton2.PerformClick()
                    End Sub)
    End Sub

    ' The opening entry as the opening entry voucher without currencies (Form20) stores it: amounts in debt / credit,
    ' none in bon5 / bon6. Lines of 300 on its first two accounts are typed when there is no entry; Label11, Label38.
    Private Sub FormTwentyEntry(f As Form1)
        Dim was = aml
        aml = 0
        Try
            WithScreens(Sub(boxes)
                            Dim o = CType(Opened("Form20", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0302")), Form20)
                            If Rows("select * from bond1 where bon4 = 'k2'").Count = 0 Then
                                Raise(o.DataGrid1, "OnEnter")
                                Edit(o.DataGrid1, 0, 0, "300")
                                Edit(o.DataGrid1, 1, 1, "300")
                                o.DataGrid1.CurrentCell = New DataGridCell(1, 3)
                                Application.DoEvents()
                            End If
                            Click(o.Label11)
                            Click(o.Label38)
                        End Sub)
        Finally
            aml = was
        End Try
    End Sub

    ' The accounts 3501..3507 (3506 a cash box) added in the accounts tree (Form113), and the receipt and payment
    ' boxes chosen in the voucher options (Form109) when none is.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        For Each n In {"3501", "3502", "3503", "3504", "3505", "3506", "3507"}
            If Rows("select * from treetable where anumber = '" & n & "'").Count = 0 Then
                WithScreens(Sub(boxes)
                                Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                t.ToolStripButton1.PerformClick()
                                t.TextBox1.Text = n : t.TextBox2.Text = "B35 " & n : t.ComboBox1.Text = "ميزانية"
                                If n = "3506" Then t.RadioButton8.Checked = True
                                t.ToolStripButton2.PerformClick()
                            End Sub)
            End If
        Next
        If get_box = "" Or pay_box = "" Then
            WithScreens(Sub(boxes)
                            Dim o = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                            o.ComboBox5.SelectedItem = "B35 3506  -3506"
                            o.ComboBox1.SelectedItem = "B35 3506  -3506"
                            o.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    Private Shared Function Account(n As String) As String
        Return CStr(Rows("select * from treetable where anumber = '" & n & "'").Single()("acom"))
    End Function

    ''' <summary>Types the text into the grid's cell through its edit box, as a user does.</summary>
    Private Shared Sub Edit(g As DataGrid, row As Integer, col As Integer, text As String)
        g.CurrentCell = New DataGridCell(row, col)
        Application.DoEvents()
        Dim box = CType(g.TableStyles(0).GridColumnStyles(col), DataGridTextBoxColumn).TextBox
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(box, {New KeyPressEventArgs(text(0))})
        box.Text = text
        Application.DoEvents()
    End Sub

    ''' <summary>Types the text into the grid's cell, as a user does.</summary>
    Private Shared Sub Edit(g As DataGridView, row As Integer, column As String, text As String)
        g.CurrentCell = g.Rows(row).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>Raises the control's event (OnLeave ...), as a user's move does.</summary>
    Private Shared Sub Raise(c As Control, name As String)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a label that serves as a button, as a user does.</summary>
    Private Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' Runs the steps with the message boxes answered OK, then closes every screen they left open.
    Private Shared Sub WithScreens(steps As Action(Of MessageBoxes))
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                steps(boxes)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function
End Class
