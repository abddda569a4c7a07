Imports System.Data.SqlClient

' Vouchers with lines saved and edited from their screens as a user does.
<Collection("program")>
Public Class VoucherEditTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Instalments > instalment receipt (Form90): a line of 150 on a customer account that has an instalment card
    ' (made in Form89) takes the card's number and, saved with the confirmation's Yes, is kept with it, with no
    ' message on the way.
    <Fact>
    Public Sub AnInstalmentReceiptWithALineSavesItsCard()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2437'").Single()("acom"))
        WithScreens(Sub(boxes)
                        If Rows("select * from drarador004 where taa02 = '" & a & "'").Count = 0 Then
                            Dim card = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                            card.TextBox4.Text = a : card.TextBox14.Text = "1200"
                            card.ToolStripButton2.PerformClick()
                            card.Close()
                        End If
                        Dim number = CStr(Val(Rows("select * from drarador004 where taa02 = '" & a & "'").Single()("taa01")))
                        Dim shown = boxes.Texts.Count
                        Dim v = CType(Opened("Form90", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4002")), Form90)
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "150")
                        Edit(v.DataGrid1, 0, 1, a)
                        v.DataGrid1.CurrentCell = New DataGridCell(0, 2)
                        Application.DoEvents()
                        Click(v.Label21)
                        Click(v.Label51)
                        Assert.True(boxes.Texts.Count = shown AndAlso
                                    Rows("select * from drarador005 where acount = '" & a & "' and credit = '150' and bon2 = '" & number & "'").Count = 1,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Instalments > instalment receipt (Form90): with a credit of 500 on account 7281, a line of 100 on it and entering the
    ' number box show the balance 500 unsigned; letters typed in the number box and left give no error; lines of 100
    ' on 7281 and 50 on 7282 (no movements) show 150, not 7281's balance carried to 7282.
    <Fact>
    Public Sub AnInstalmentReceiptShowsEachAccountsBalance()
        Dim f = Company()
        Dim a = G2Account(f, "7281"), b = G2Account(f, "7282")
        Dim t = Modify_table(Modify_table(Modify_table(a)))
        If Rows("select * from [" & t & "]").Count = 0 Then
            Exec("insert into [" & t & "] (debt, credit, acount, declaration, dedate, bkind) values ('0', '500', N'" & a & "', 'g1', '2026/01/01', 'g1')")
        End If
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form90", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4002")), Form90)
                        Dim onEvent = Sub(name As String) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v.TextBox1, {EventArgs.Empty})
                        Dim lines = Sub(accounts As String(), amounts As String())
                                        v.DataGrid1.Focus()
                                        For row = 0 To accounts.Length - 1
                                            Edit(v.DataGrid1, row, 0, amounts(row))
                                            Edit(v.DataGrid1, row, 1, accounts(row))
                                            v.DataGrid1.CurrentCell = New DataGridCell(row, 2)
                                            Application.DoEvents()
                                        Next
                                    End Sub
                        lines({a}, {"100"})
                        onEvent("OnEnter")
                        Dim entered = v.Label12.Text
                        v.TextBox1.Text = "abc"
                        onEvent("OnLeave")
                        lines({a, b}, {"100", "50"})
                        Assert.True(entered = Format(500, count) AndAlso v.Label12.Text = Format(150, count),
                                    entered & " / " & v.Label12.Text & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Instalments > instalment receipt (Form90): a saved receipt of a higher rank (9) opened by its number while a
    ' new line is typed shows no lines and can't be stored again; the typed line stayed on it with Edit enabled.
    <Fact>
    Public Sub AnInstalmentReceiptAboveTheUsersRankShowsNoLines()
        Dim f = Company()
        Dim a = G2Account(f, "7283")
        WithScreens(Sub(boxes)
                        If Rows("select * from drarador004 where taa02 = N'" & a & "'").Count = 0 Then
                            Dim card = CType(Opened("Form89", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4001")), Form89)
                            card.TextBox4.Text = a : card.TextBox14.Text = "1200"
                            card.ToolStripButton2.PerformClick()
                            card.Close()
                        End If
                        Dim v = CType(Opened("Form90", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4002")), Form90)
                        Dim number = v.TextBox1.Text
                        For Each amount In {"40", "25"}
                            v.DataGrid1.Focus()
                            Edit(v.DataGrid1, 0, 0, amount)
                            Edit(v.DataGrid1, 0, 1, a)
                            v.DataGrid1.CurrentCell = New DataGridCell(0, 2)
                            Application.DoEvents()
                            If amount = "40" Then Click(v.Label21) : Click(v.Label51)
                        Next
                        Exec("update drarador005 set brank = '9' where acount = N'" & a & "'")
                        v.TextBox1.Text = number
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        Assert.True(CType(v.DataGrid1.DataSource, DataTable).Rows.Count = 0 AndAlso Not v.Label25.Enabled AndAlso
                                    Rows("select * from drarador005 where acount = N'" & a & "' and credit = '40'").Count > 0,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > journal voucher (Form101): a saved voucher (100 received on one account, 100 paid on another)
    ' opened by its number, its amounts changed to 250 and saved with Edit and its Yes keeps its lines on those
    ' accounts with the new amounts.
    <Fact>
    Public Sub AJournalVoucherOpenedAndChangedSavesItsLines()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2437'").Single()("acom"))
        Dim b = CStr(Rows("select * from treetable where anumber = '2438'").Single()("acom"))
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form101", Sub() ProgramFixture.ClickMenu(f, "ButtonItem92")), Form101)
                        Dim number = v.TextBox1.Text
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        For Each line In {New With {.Row = 0, .Col = 0, .Account = a}, New With {.Row = 1, .Col = 1, .Account = b}}
                            Edit(v.DataGrid1, line.Row, line.Col, "100")
                            Edit(v.DataGrid1, line.Row, 2, bas42)
                            Edit(v.DataGrid1, line.Row, 3, "1")
                            Edit(v.DataGrid1, line.Row, 4, line.Account)
                            Edit(v.DataGrid1, line.Row, 5, "B24F")
                        Next
                        Click(v.Label20)
                        v.Button8.PerformClick()
                        Application.DoEvents()
                        v.TextBox1.Text = number
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        v.DataGrid1.Focus()
                        Edit(v.DataGrid1, 0, 0, "250")
                        Edit(v.DataGrid1, 1, 1, "250")
                        v.DataGrid1.CurrentCell = New DataGridCell(1, 5)
                        Application.DoEvents()
                        Click(v.Label25)
                        v.Button5.PerformClick()
                        Application.DoEvents()
                        Assert.True(Rows("select * from bond4 where acount = '" & a & "' and debt = '250' and declaration = 'B24F'").Count = 1 AndAlso
                                    Rows("select * from bond4 where acount = '" & b & "' and credit = '250' and declaration = 'B24F'").Count = 1,
                                    String.Join(" | ", boxes.Texts) & " / " & String.Join(";", Rows("select * from bond4").Select(Function(r) String.Join(",", r.ItemArray))))
                    End Sub)
    End Sub

    ' Vouchers > journal voucher (Form101): Next from a saved voucher to the following one, whose rank (brank 2) is
    ' above the user's (1), leaves none of the first voucher's lines in the grid and Edit disabled; they stayed
    ' there under the new number, and Edit saved them over it.
    <Fact>
    Public Sub AJournalVoucherAboveTheUsersRankShowsNoLinesOfThePreviousOne()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2437'").Single()("acom"))
        Dim b = CStr(Rows("select * from treetable where anumber = '2438'").Single()("acom"))
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form101", Sub() ProgramFixture.ClickMenu(f, "ButtonItem92")), Form101)
                        Dim number = v.TextBox1.Text
                        For Each note In {"R1", "R2"}
                            Lines(v, a, b, 0, note)
                            Click(v.Label20)
                            v.Button8.PerformClick()
                            Application.DoEvents()
                        Next
                        Exec("update bond4 set brank = '2' where declaration = 'R2'")
                        v.TextBox1.Text = number
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        Click(v.Label14)
                        Assert.True(CType(v.DataGrid1.DataSource, DataTable).Rows.Count = 0 AndAlso Not v.Label25.Enabled,
                                    v.TextBox1.Text & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > journal voucher (Form101): a line on an account with no credit limit before a line of 100 received
    ' on an account limited to 50 stops the save at the limit's notice; the first line's zero limit ended the
    ' check, and the voucher was saved over the second account's limit.
    <Fact>
    Public Sub AJournalVoucherOverALaterLinesLimitIsNotSaved()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2437'").Single()("acom"))
        Dim b = CStr(Rows("select * from treetable where anumber = '2438'").Single()("acom"))
        Exec("update treetable set depo = '50' where anumber = '2438'")
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form101", Sub() ProgramFixture.ClickMenu(f, "ButtonItem92")), Form101)
                            Lines(v, a, b, 1, "L7")
                            Click(v.Label20)
                            v.Button8.PerformClick()
                            Application.DoEvents()
                            Assert.True(v.GroupBox10.Visible AndAlso Rows("select * from bond4 where declaration = 'L7'").Count = 0,
                                        String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            Exec("update treetable set depo = '0' where anumber = '2438'")
        End Try
    End Sub

    ' Modules > service transactions (Form218) saves its journal (the client 100 against the fees account), then
    ' Vouchers > journal entry (Form120) opens it with "last" without a message, and its save leaves the journal's
    ' lines in bond1 (the load stopped at the NULL note bon26 with A5635, and the save wrote its empty grid over them;
    ' now the load reads bon2 1 and the save refuses the service transaction's journal, as Form120.6.vb:220 says).
    <Fact>
    Public Sub AServiceJournalOpenedInTheJournalVoucherKeepsItsLines()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2437'").Single()("acom"))
        Dim b = CStr(Rows("select * from treetable where anumber = '2438'").Single()("acom"))
        WithScreens(Sub(boxes)
                        Dim t = CType(Opened("Form218", Sub() ProgramFixture.ClickMenu(f, "ButtonItem111")), Form218)
                        t.ToolStripButton1.PerformClick()
                        t.TextBox13.Text = a : t.ComboBox8.Text = "B24F" : t.TextBox8.Text = "100"
                        t.ComboBox1.Text = b : t.ComboBox2.Text = b : t.ComboBox10.Text = b : t.ComboBox3.Text = b
                        t.ToolStripButton2.PerformClick()
                        Dim number = Rows("select * from bond1 order by bnumber").Last()("bnumber")
                        Dim v = CType(Opened("Form120", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0301")), Form120)
                        Dim shown = boxes.Texts.Count
                        v.ToolStripButton9.PerformClick()
                        Dim loaded = boxes.Texts.Count = shown AndAlso v.ToolStripTextBox1.Text = CStr(number)
                        v.ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        Assert.True(loaded AndAlso Rows("select * from bond1 where bnumber = " & CStr(number)).Count = 2, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > cash journal voucher (Form9): a line of 100 on an account with no limit before a line of 100 on an
    ' account limited to 50 stops the save at the limit's notice (GroupBox10); the first line's zero limit ended the
    ' check, and the voucher was saved over the second account's limit.
    <Fact>
    Public Sub ACashJournalVoucherOverALaterLinesLimitIsNotSaved()
        Dim f = Company()
        Dim a = G2Account(f, "7201"), c = G2Account(f, "7203")
        Exec("update treetable set depo = '50', credeb = '2' where acom = N'" & c & "'")
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form9", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0305")), Form9)
                            G2Lines(v, {a, c}, {"100", "100"}, "g2L1")
                            Click(v.Label20)
                            Click(v.Label51)
                            Assert.True(v.GroupBox10.Visible AndAlso Rows("select * from bond4 where declaration = 'g2L1'").Count = 0,
                                        String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            Exec("update treetable set depo = '0' where acom = N'" & c & "'")
        End Try
    End Sub

    ' Vouchers > cash journal voucher (Form9): a saved voucher of 300 on one account and 100 on a second one, the
    ' second limited to 250 (absolute), opened by its number and stored again with Edit and its Yes, is stored with
    ' no limit notice; the first account's movements were added to the second one's balance (400 + 100 over 250).
    <Fact>
    Public Sub ACashJournalVoucherStoredAgainChecksEachAccountsOwnBalance()
        Dim f = Company()
        Dim a = G2Account(f, "7201"), b = G2Account(f, "7202")
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form9", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0305")), Form9)
                            G2Lines(v, {a, b}, {"300", "100"}, "g2E1")
                            Click(v.Label20)
                            Click(v.Label51)
                            Dim saved = Rows("select * from bond4 where declaration = 'g2E1'")
                            Assert.True(saved.Count = 2, String.Join(" | ", boxes.Texts))
                            Exec("update treetable set depo = '250', credeb = '2' where acom = N'" & b & "'")
                            Dim shown = boxes.Texts.Count
                            v.TextBox1.Text = CStr(Val(saved(0)("bnumber")))
                            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                Invoke(v.TextBox1, {EventArgs.Empty})
                            Application.DoEvents()
                            Click(v.Label25)
                            Click(v.Label55)
                            Assert.True(Not v.GroupBox10.Visible AndAlso boxes.Texts.Count = shown AndAlso
                                        Rows("select * from bond4 where declaration = 'g2E1'").Count = 2,
                                        String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            Exec("update treetable set depo = '0' where acom = N'" & b & "'")
        End Try
    End Sub

    ' Vouchers > cash journal voucher (Form9): the number box emptied and left shows no error (CInt of the empty
    ' text threw, with no handler around it).
    <Fact>
    Public Sub ACashJournalVoucherNumberBoxLeftEmptyGivesNoError()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form9", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0305")), Form9)
                        v.TextBox1.Text = ""
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        Assert.Equal(Cursors.Default, v.Cursor)
                    End Sub)
    End Sub

    ' Vouchers > cash journal voucher (Form9): First (Label15), Next (Label14) and then Last (Label16) show the last
    ' voucher with no error (Next left the second combo box bound, and Last bound it again).
    <Fact>
    Public Sub ACashJournalVoucherNextThenLastShowsTheLastVoucher()
        Dim f = Company()
        Dim a = G2Account(f, "7201"), b = G2Account(f, "7202")
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form9", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0305")), Form9)
                        For Each note In {"g2N1", "g2N2", "g2N3"}
                            G2Lines(v, {a, b}, {"10", "10"}, note)
                            Click(v.Label20)
                            Click(v.Label51)
                        Next
                        Dim shown = boxes.Texts.Count
                        v.TextBox1.Text = CStr(Val(Rows("select * from bond4 where declaration = 'g2N1'")(0)("bnumber")))
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        Click(v.Label15)
                        Click(v.Label14)
                        Assert.True(v.Label16.Enabled, v.TextBox1.Text)
                        Click(v.Label16)
                        Assert.True(v.TextBox1.Text = CStr(Val(Rows("select * from bond4 order by bnumber").Last()("bnumber"))) AndAlso
                                    boxes.Texts.Count = shown, v.TextBox1.Text & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > cash journal voucher (Form9): with a cash account (picked in its box) whose budget is 50 (absolute) and
    ' has no movements, lines of 10 after another voucher put 500 on the last line's account are saved with no limit
    ' notice; the budget was checked against that account's balance (500) instead of the cash account's (0).
    <Fact>
    Public Sub ACashJournalVoucherChecksTheBudgetOnTheCashAccountsBalance()
        Dim f = Company()
        Dim a = G2Account(f, "7201"), e = G2Account(f, "7205"), cash = G2Account(f, "7204")
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form9", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0305")), Form9)
                            G2Lines(v, {e}, {"500"}, "g2B0")
                            Click(v.Label20)
                            Click(v.Label51)
                            Exec("update treetable set depo = '50', credeb = '2' where acom = N'" & cash & "'")
                            v.TextBox3.Text = cash
                            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                Invoke(v.TextBox3, {EventArgs.Empty})
                            Application.DoEvents()
                            Dim shown = boxes.Texts.Count
                            G2Lines(v, {a, e}, {"10", "10"}, "g2B1")
                            Click(v.Label20)
                            Click(v.Label51)
                            Assert.True(Not v.GroupBox10.Visible AndAlso boxes.Texts.Count = shown AndAlso
                                        Rows("select * from bond4 where declaration = 'g2B1'").Count = 2,
                                        v.Label68.Text & " / " & String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            Exec("update treetable set depo = '0' where acom = N'" & cash & "'")
        End Try
    End Sub

    ' Vouchers > cash journal voucher (Form9): a line of 100 with a cash account (picked in its box) that has no
    ' movements and a budget of 50 (absolute) stops the save at the limit's notice; the budget of such an account was
    ' not read, and the voucher was saved over it.
    <Fact>
    Public Sub ACashJournalVoucherOverANewCashAccountsBudgetIsNotSaved()
        Dim f = Company()
        Dim a = G2Account(f, "7201"), cash = G2Account(f, "7206")
        Exec("update treetable set depo = '50', credeb = '2' where acom = N'" & cash & "'")
        Try
            WithScreens(Sub(boxes)
                            Dim v = CType(Opened("Form9", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0305")), Form9)
                            v.TextBox3.Text = cash
                            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                Invoke(v.TextBox3, {EventArgs.Empty})
                            Application.DoEvents()
                            G2Lines(v, {a}, {"100"}, "g2C1")
                            Click(v.Label20)
                            Click(v.Label51)
                            Assert.True(v.GroupBox10.Visible AndAlso Rows("select * from bond4 where declaration = 'g2C1'").Count = 0,
                                        String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            Exec("update treetable set depo = '0' where acom = N'" & cash & "'")
        End Try
    End Sub

    ''' <summary>The account g2J n made in the accounts tree (Form113) when missing; its full name.</summary>
    Private Function G2Account(f As Form1, n As String) As String
        If Rows("select * from treetable where anumber = '" & n & "'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = n : t.TextBox2.Text = "g2J " & n : t.ComboBox1.Text = "ميزانية"
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable where anumber = '" & n & "'").Single()("acom"))
    End Function

    ''' <summary>Types one received line (column 0) per account in Form9's grid, with the amount and the note.</summary>
    Private Shared Sub G2Lines(v As Form9, accounts As String(), amounts As String(), note As String)
        v.DataGrid1.Focus()
        Application.DoEvents()
        For row = 0 To accounts.Length - 1
            Edit(v.DataGrid1, row, 0, amounts(row))
            Edit(v.DataGrid1, row, 2, accounts(row))
            Edit(v.DataGrid1, row, 3, note)
        Next
        v.DataGrid1.CurrentCell = New DataGridCell(accounts.Length - 1, 0)
        Application.DoEvents()
    End Sub

    ' The company as FormEventsBTests makes it (financial year, a store), the accounts 2437 and 2438 added in the
    ' accounts tree (Form113), and a box chosen in the voucher options (Form109) for the vouchers that have none.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                            options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                            options.ToolStripButton2.PerformClick()
                        End Sub)
            Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        End If
        For Each n In {"2437", "2438", "2439"}
            If Rows("select * from treetable where anumber = '" & n & "'").Count = 0 Then
                WithScreens(Sub(boxes)
                                Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                t.ToolStripButton1.PerformClick()
                                t.TextBox1.Text = n : t.TextBox2.Text = "B24F " & n : t.ComboBox1.Text = "ميزانية"
                                If n = "2439" Then t.RadioButton8.Checked = True
                                t.ToolStripButton2.PerformClick()
                            End Sub)
            End If
        Next
        If get_box = "" OrElse bal_box = "" OrElse dai_box = "" Then
            WithScreens(Sub(boxes)
                            Dim o = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                            If get_box = "" Then o.ComboBox5.SelectedItem = "B24F 2439  -2439"
                            If bal_box = "" Then o.ComboBox3.SelectedItem = "B24F 2439  -2439"
                            If dai_box = "" Then o.ComboBox2.SelectedItem = "B24F 2439  -2439"
                            o.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    ''' <summary>Types two lines of 100 with the note: on a in column first (0 received, 1 paid), on b in the other.</summary>
    Private Shared Sub Lines(v As Form101, a As String, b As String, first As Integer, note As String)
        v.DataGrid1.Focus()
        Application.DoEvents()
        For Each line In {New With {.Row = 0, .Col = first, .Account = a}, New With {.Row = 1, .Col = 1 - first, .Account = b}}
            Edit(v.DataGrid1, line.Row, line.Col, "100")
            Edit(v.DataGrid1, line.Row, 2, bas42)
            Edit(v.DataGrid1, line.Row, 3, "1")
            Edit(v.DataGrid1, line.Row, 4, line.Account)
            Edit(v.DataGrid1, line.Row, 5, note)
        Next
        v.DataGrid1.CurrentCell = New DataGridCell(1, 5)
        Application.DoEvents()
    End Sub

    Private Shared Sub Exec(sql As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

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
