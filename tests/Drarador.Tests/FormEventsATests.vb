Imports System.Data.SqlClient
Imports System.Reflection
Imports Xunit.Abstractions

' Forms 6 to 101: one event of each screen driven through the screen as a user does (opened from Form1's
' menu or as its caller opens it, a label or button clicked, a cell typed in) and what its handler is meant to do checked.
<Collection("program")>
Public Class FormEventsATests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly output As ITestOutputHelper
    Private ReadOnly boxes As New MessageBoxes With {.Reply = DialogResult.OK}
    Private ReadOnly before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()

    Public Sub New(program As ProgramFixture, output As ITestOutputHelper)
        Me.program = program
        Me.output = output
    End Sub

    ' Closes every screen the test opened (previews included) and takes the user's saved settings again (as the
    ' invoice options do on closing), so that no setting a test gave stays for the next.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each x In Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(o) Not TypeOf o Is Form1).ToList()
            x.Close()
            If Not x.IsDisposed Then x.Dispose()
        Next
        Using options As New Form72
            options.Lod_vale1(user_name)
        End Using
        boxes.Dispose()
        For Each t In boxes.Texts
            output.WriteLine("message: " & t)
        Next
    End Sub

    Private Function Open(Of T As Form)(item As String) As T
        ProgramFixture.ClickMenu(program.MainForm(), item)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Shared Function Show(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' A click on a label (labels serve as buttons in these screens).
    Private Shared Sub ClickOn(f As Form, name As String)
        Dim c = f.Controls.Find(name, True).Single()
        Assert.True(c.Enabled, name & " is disabled")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(sql As String, value As String) As List(Of DataRow)
        Dim da As New SqlDataAdapter(sql, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@p0", value)
        Dim ds As New DataSet
        da.Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' An account a screen's new-account panel added leaves treetable's int trea10 '', which the SQL stand-in keeps as
    ' text (SQL Server stores 0); the accounts guide then can't number its next account, so the test takes it out.
    Private Shared Sub ForgetAccount(acom As String)
        Using c As New SqlConnection(CSUD)
            c.Open()
            Dim cmd As New SqlCommand("delete from treetable where acom = @p0", c)
            cmd.Parameters.AddWithValue("@p0", acom)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' An account added through the accounts guide (Form113: number, name, closing kind, cash (RadioButton8), ToolStripButton2).
    Private Function AddAccount(name As String, num As String, Optional kind As Integer = 1, Optional cash As Boolean = False) As String
        Dim f = Open(Of Form113)("ButtonItem0201")
        f.RadioButton8.Checked = cash
        f.TextBox1.Text = num
        f.TextBox2.Text = name
        f.TextBox3.Text = ""
        f.ComboBox1.SelectedIndex = kind - 1
        f.ToolStripButton2.PerformClick()
        f.Close()
        Return name & "  -" & num
    End Function

    ' A branch added through the branches screen (Form131: ToolStripButton1 new, a name, ToolStripButton2 save); a new
    ' company has none, and the stock screens start on the first (a name already there is not added again).
    Private Sub AddBranch(name As String)
        Dim f = Open(Of Form131)("ButtonItem20")
        f.ToolStripButton1.PerformClick()
        f.TextBox1.Text = name
        f.ToolStripButton2.PerformClick()
        f.Close()
    End Sub

    ' An item card (or, with code Nothing, a store) saved through the items guide Form62 (ToolStripButton6 new, 7 save).
    Private Sub AddItemOrStore(code As String, name As String, Optional goods As String = "")
        Dim f = Open(Of Form62)("ButtonItem0202")
        f.TabControl1.SelectedTab = If(code Is Nothing, f.TabPage1, f.TabPage3)
        Application.DoEvents()
        f.ToolStripButton6.PerformClick()
        If code Is Nothing Then
            f.TextBox5.Text = name
        Else
            f.TextBox19.Text = code
            f.TextBox18.Text = name
            f.CheckBox7.Checked = True
            Assert.True(f.ComboBox7.Enabled)
            f.ComboBox7.SelectedItem = goods
        End If
        f.ToolStripButton7.PerformClick()
        Application.DoEvents()
        f.Close()
    End Sub

    ' A line typed into a voucher's DataGrid: the values of its first columns.
    Private Shared Sub TypeLine(grid As DataGrid, ParamArray values() As Object)
        Dim lines = CType(grid.DataSource, DataTable)
        Dim line = lines.NewRow()
        For i = 0 To values.Length - 1
            line(grid.TableStyles(0).GridColumnStyles(i).MappingName) = values(i)
        Next
        lines.Rows.Add(line)
        grid.CurrentCell = New DataGridCell(lines.Rows.Count - 1, values.Length - 1)
        Application.DoEvents()
    End Sub

    ' Text typed into a DataGridView cell and the cell left (CellEndEdit).
    Private Shared Sub TypeCell(grid As DataGridView, row As Integer, column As Integer, text As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Assert.True(grid.BeginEdit(True))
        grid.EditingControl.Text = text
        grid.EndEdit()
        Application.DoEvents()
    End Sub

    ' The new-account panels of the receipt-on-account (Form9, Label60), daily (Form101, Label60) and purchase-return
    ' (Form12, Label89) screens add the account under no parent.
    <Fact>
    Public Sub NewAccountPanels_AddTheAccount()
        Dim f9 = Open(Of Form9)("ButtonItem0305")
        ClickOn(f9, "Label46")
        f9.TextBox6.Text = "9101" : f9.TextBox4.Text = "صندوق التجربة" : f9.TextBox5.Text = ""
        ClickOn(f9, "Label38")
        ClickOn(f9, "Label60")
        Dim row = Rows("select * from treetable where acom = @p0", "صندوق التجربة  -9101").Single()
        Assert.Equal("1", row("flength").ToString())
        Assert.Empty(Rows("select * from [" & Modify_table(Modify_table(Modify_table("صندوق التجربة  -9101"))) & "]", ""))
        ForgetAccount("صندوق التجربة  -9101")

        Dim f101 = Open(Of Form101)("ButtonItem92")
        ClickOn(f101, "Label46")
        f101.TextBox6.Text = "9401" : f101.TextBox4.Text = "حساب اليومية" : f101.TextBox5.Text = ""
        ClickOn(f101, "Label38")
        ClickOn(f101, "Label60")
        Assert.Single(Rows("select * from treetable where acom = @p0", "حساب اليومية  -9401"))
        ForgetAccount("حساب اليومية  -9401")

        ' Form12 (the old purchase-return bill) is opened by no caller.
        Dim f12 = Show(Of Form12)()
        f12.TextBox2.Text = "مورد المرتجع"
        ClickOn(f12, "Label84")
        Assert.Equal("مورد المرتجع", f12.TextBox14.Text)
        f12.TextBox15.Text = "9951" : f12.TextBox13.Text = ""
        ClickOn(f12, "Label89")
        Assert.Equal("مورد المرتجع  -9951", f12.TextBox2.Text)
        Assert.False(f12.GroupBox13.Visible)
        Assert.Single(Rows("select * from treetable where acom = @p0", "مورد المرتجع  -9951"))
        ForgetAccount("مورد المرتجع  -9951")
    End Sub

    ' Form12 on a new bill, with what its load asks for: a store, and the return, discount and transport accounts
    ' (m_rebuy, m_fdis_r, m_tran_rb; the test puts them back).
    Private Function OpenForm12() As Form12
        program.MainForm()
        If Rows("select * from stores1 where sname = @p0", "مستودع المرتجعات").Count = 0 Then AddItemOrStore(Nothing, "مستودع المرتجعات")
        If Rows("select * from treetable where anumber = @p0", "9302").Count = 0 Then AddAccount("مرتجع المشتريات", "9302", 3)
        m_rebuy = "مرتجع المشتريات  -9302" : m_fdis_r = m_rebuy : m_tran_rb = m_rebuy
        Return Show(Of Form12)()
    End Function

    ' Form12 (opened by no caller) with the divisor discount (RadioButton4): a line with no discount takes none off,
    ' and the bill's totals are worked out (a zero divisor made them fail).
    <Fact>
    Public Sub Form12_DivisorDiscount_ALineWithoutDiscountKeepsTheTotals()
        Dim saved = {m_rebuy, m_fdis_r, m_tran_rb}
        Try
            Dim f12 = OpenForm12()
            f12.RadioButton1.Checked = True
            f12.DataGrid1.Item(0, 0) = "قلم" : f12.DataGrid1.Item(0, 1) = 2 : f12.DataGrid1.Item(0, 3) = 50
            f12.RadioButton4.Checked = True
            Application.DoEvents()
            Assert.Equal(100.0, Val(f12.Label22.Text))
            Assert.Equal(100.0, Val(f12.Label24.Text))
        Finally
            m_rebuy = saved(0) : m_fdis_r = saved(1) : m_tran_rb = saved(2)
        End Try
    End Sub

    ' Form12: the supplier (an account made with RadioButton7) chosen in TextBox2 shows his balance in Label29 with its
    ' fractions (the entries were summed as whole numbers). His entries are the ones Form12's save writes
    ' (insert_record1): 100.25 owed, 40.5 paid.
    <Fact>
    Public Sub Form12_TheSuppliersBalanceKeepsItsFractions()
        Dim saved = {m_rebuy, m_fdis_r, m_tran_rb}
        Try
            Dim f12 = OpenForm12()
            Dim a = Open(Of Form113)("ButtonItem0201")
            a.RadioButton7.Checked = True
            a.TextBox1.Text = "9303" : a.TextBox2.Text = "مورد الكسور" : a.TextBox3.Text = "" : a.ComboBox1.SelectedIndex = 0
            a.ToolStripButton2.PerformClick()
            a.Close()
            Dim supplier = "مورد الكسور  -9303"
            Dim table = Modify_table(Modify_table(Modify_table(supplier)))
            f12.insert_record1(table, "100.25", "0", supplier, "", "2026/01/01", "1", "مرتجع شراء آجل", "", "0", "1", "0", "", "0", "",
                               "0", "0", bas42, "1", "", "i7", "", "", "", "", "", "", "", "", "", "", "", "", "")
            f12.insert_record1(table, "0", "40.5", supplier, "", "2026/01/01", "2", "مرتجع شراء آجل", "", "0", "2", "0", "", "0", "",
                               "0", "0", bas42, "1", "", "i7", "", "", "", "", "", "", "", "", "", "", "", "", "")
            f12.TextBox2.Text = supplier
            GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f12.TextBox2, {EventArgs.Empty})
            Application.DoEvents()
            Assert.Equal(59.75, Val(f12.Label29.Text))
        Finally
            m_rebuy = saved(0) : m_fdis_r = saved(1) : m_tran_rb = saved(2)
        End Try
    End Sub

    ' Form62 saves an item card; Form80 (opening stock), while the invoice options (Form72) show its item-code column
    ' and take the first input language (a new company's user has neither), fills a line typed with the item's code; an
    ' item added from the picker (Button1) keeps the quantity typed on its line before (read at index 2).
    <Fact>
    Public Sub Form62_SavesTheItem_Form80_CellEndEdit_FillsTheLine()
        AddBranch("الرئيسي")
        AddItemOrStore(Nothing, "مستودع أول المدة")
        Dim goods = AddAccount("بضاعة أول المدة", "9201", 3)
        AddItemOrStore("A100", "قلم", goods)
        Dim row = Rows("select * from treetable1 where mnumber = @p0", "A100").Single()
        Assert.Equal("قلم  -A100", row("mcom").ToString())
        Assert.Equal(goods, row("last_mer").ToString())

        Dim options = Open(Of Form72)("ButtonItem1302")
        options.CheckBox270.Checked = True
        options.TextBox240.Text = "120"
        options.RadioButton24.Checked = True
        mony = AddAccount("رأس مال أول المدة", "9202")
        m_fm = goods
        Dim f = Open(Of Form80)("ButtonItem0408")
        Dim line = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells("Column7").Value) = "").Index
        TypeCell(f.DataGridView1, line, f.DataGridView1.Columns("Column7").Index, "A100")
        Assert.Equal("قلم", f.DataGridView1.Rows(line).Cells("Column1").Value)
        Assert.Equal(1, Val(f.DataGridView1.Rows(line).Cells("Column2").Value))
        Dim picked = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells("Column7").Value) = "").Index
        TypeCell(f.DataGridView1, picked, f.DataGridView1.Columns("Column2").Index, "5")
        Dim item = f.ListView1.Items.Add("1")
        item.SubItems.AddRange({"قلم", "", "A100"})
        item.Selected = True
        f.Button1.PerformClick()
        Assert.Equal("قلم", f.DataGridView1.Rows(picked).Cells("Column1").Value)
        Assert.Equal(5, Val(f.DataGridView1.Rows(picked).Cells("Column2").Value))
    End Sub

    ' Form74 (manufacturing) lists the items containing / starting with the text; Form66 (transfer) the item's stores.
    ' Items go by their Arabic names (bas138 0 in the invoice options; a new company's user has none).
    <Fact>
    Public Sub Form74_RadioButtons_FilterTheItems_Form66_CheckBox1_ListsTheStores()
        bas138 = "0"
        Dim goods = AddAccount("بضاعة التصنيع", "9901", 3)
        AddItemOrStore("C301", "حبر أزرق", goods)
        AddItemOrStore("C302", "علبة حبر", goods)
        AddItemOrStore(Nothing, "مستودع التصنيع")
        Dim f74 = Open(Of Form74)("ButtonItem0410")
        TypeCell(f74.DataGridView1, 0, 1, "حبر")
        Assert.True(f74.GroupBox3.Visible)
        f74.RadioButton6.Checked = True
        Assert.Equal(2, f74.ListView1.Items.Count)
        f74.RadioButton7.Checked = True
        Assert.Equal("C301", f74.ListView1.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
        f74.Close()

        Dim f66 = Open(Of Form66)("ButtonItem0407")
        TypeCell(f66.DataGridView1, 0, 0, "C301")
        Assert.Equal("C301", f66.Label7.Text)
        f66.CheckBox1.Checked = True
        Assert.Contains(f66.ListView1.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems.Count > 1 AndAlso i.SubItems(1).Text = "مستودع التصنيع")
    End Sub

    ' Form8 saves a receipt voucher (Label21 add, Label51 yes) and shows it again by its number; Form96's ledger lists it.
    <Fact>
    Public Sub Form8_Label51_SavesTheReceipt_Form96_ShowsItInTheLedger()
        get_box = AddAccount("صندوق القبض", "9501")
        Dim customer = AddAccount("زبون القبض", "9502")
        Dim f = Open(Of Form8)("ButtonItem0303")
        TypeLine(f.DataGrid1, 250, customer, "دفعة")
        f.DataGrid1.CurrentCell = New DataGridCell(0, 2)
        ClickOn(f, "Label21")
        Assert.True(f.GroupBox6.Visible)
        ClickOn(f, "Label51")
        Dim row = Rows("select * from bond2 where acount = @p0", customer).Single()
        Assert.Equal(250, Val(row("credit")))
        f.TextBox1.Text = Val(row("bnumber")).ToString()
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TextBox1, {EventArgs.Empty})
        Assert.Equal(customer, f.DataGrid1.Item(0, 1).ToString())

        aml = 1
        ffdate = Format(Now, "yyyy/01/01")
        Try
            Dim f96 = Open(Of Form96)("ButtonItem0702")
            f96.TextBox1.Text = customer
            f96.ToolStripButton1.PerformClick()
            Assert.Equal("دفتر استاذ للحساب " & customer, f96.Text)
            Assert.Contains(f96.DataGridView2.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) Val(Convert.ToString(c.Value)) = 250))
            ' The ledger's balance record holds the period's credit total and difference (they stayed 0).
            Dim da As New SqlDataAdapter("select * from tbalance where acount = @p0", CSQD)
            da.SelectCommand.Parameters.AddWithValue("@p0", customer)
            Dim ds As New DataSet
            da.Fill(ds)
            Dim bal = ds.Tables(0).Rows.Cast(Of DataRow)().Last()
            Assert.Equal({0.0, 250.0, 250.0}, {Val(bal("bal1")), Val(bal("bal2")), Val(bal("bal3"))})
        Finally
            aml = 0
        End Try
    End Sub

    ' Form95's Label10 lists every maintenance customer company, a contract card's company (its card and staff rows)
    ' among them (the list ordered by the table's name and failed: A2589).
    <Fact>
    Public Sub Form95_Label10_ListsTheContractCompanies()
        Dim s = Open(Of Form210)("ButtonItem4")
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.DataGridView1, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
        Application.DoEvents()
        Dim c = Application.OpenForms.OfType(Of Form209)().Last()
        c.ToolStripButton1.PerformClick()
        c.TextBox1.Text = "FeContact" : c.TextBox2.Text = "FeMaintCo" : c.ComboBox3.Text = "KSA" : c.ComboBox4.Text = "Jeddah"
        c.DataGridView1.Rows(0).Cells("Column2").Value = "FeEngineer"
        c.ToolStripButton2.PerformClick()
        Dim f = Open(Of Form95)("ButtonItem24")
        ClickOn(f, "Label10")
        Assert.Contains("FeMaintCo", f.ListBox2.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
    End Sub

    <Fact>
    Public Sub Form6_Label21_SavesThePaymentVoucher()
        pay_box = AddAccount("صندوق الدفع", "9601")
        Dim supplier = AddAccount("مورد الدفع", "9602")
        Dim f = Open(Of Form6)("ButtonItem0304")
        TypeLine(f.DataGrid1, 120, supplier, "دفعة")
        ClickOn(f, "Label21")
        Assert.True(f.GroupBox6.Visible)
        ProgramFixture.Click(f, "Button8")
        Dim row = Rows("select * from bond3 where acount = @p0", supplier).Single()
        Assert.Equal(120, Val(row("debt")))
        Assert.Equal(pay_box, row("gacount").ToString())
    End Sub

    ' No (Label30) on the budget voucher's delete question closes it and clears its text.
    <Fact>
    Public Sub Form14_Label30_ClosesTheDeleteQuestion()
        bal_box = AddAccount("صندوق الميزانية", "9931")
        Dim f = Open(Of Form14)("ButtonItem0306")
        f.GroupBox1.Visible = True
        f.Label28.Text = "?"
        ClickOn(f, "Label30")
        Assert.False(f.GroupBox1.Visible)
        Assert.Equal("", f.Label28.Text)
    End Sub

    <Fact>
    Public Sub Form20_Label38_SavesTheOpeningEntry()
        Dim assets = AddAccount("أصول الافتتاح", "9701")
        Dim capital = AddAccount("رأس مال الافتتاح", "9702")
        Dim f = Open(Of Form20)("ButtonItem0302")
        TypeLine(f.DataGrid1, 300, 0, assets)
        TypeLine(f.DataGrid1, 0, 300, capital)
        ClickOn(f, "Label11")
        Assert.True(f.GroupBox6.Visible)
        ClickOn(f, "Label38")
        Assert.Equal(2, Rows("select * from bond1 where bkind = @p0", "افتتاحي").Count)
    End Sub

    <Fact>
    Public Sub Form17_Label29_OpensTheFinalReportPreview()
        Dim f = Open(Of Form17)("ButtonItem1201")
        ClickOn(f, "Label29")
        Assert.Equal("معاينة تقرير ميزانية الختامي", Application.OpenForms.OfType(Of Form18)().Last().Text)
    End Sub

    <Fact>
    Public Sub Form77_Label12_TotalsTheItemLines()
        Dim f = Open(Of Form77)("ButtonItem0411")
        f.DataGridView1.Rows.Add(3)
        f.DataGridView1.Item(0, 0).Value = "A1" : f.DataGridView1.Item(7, 0).Value = "12.5"
        f.DataGridView1.Item(0, 1).Value = "A2" : f.DataGridView1.Item(7, 1).Value = "7.5"
        ClickOn(f, "Label12")
        Assert.Equal(20, Val(f.Label12.Text))
    End Sub

    ' The point of sale's right-click delete item asks, as its delete label (Label36) does, before deleting.
    <Fact>
    Public Sub Form67_DeleteMenuItemAsksAsTheDeleteLabel()
        bas652 = "67"
        Dim f = Open(Of Form67)("ButtonItem0401")
        boxes.Texts.Clear()
        f.ToolStripMenuItem3.PerformClick()
        Assert.Contains("Delete this invoice?", boxes.Texts)
    End Sub

    ' The point of sale's keypad (Button5 "5", Button12 "0", Button1 "1", Button10 clear) and the paid amount's change.
    <Fact>
    Public Sub Form67_KeypadAndTextBox5_ShowTheChange()
        bas652 = "67"
        Dim f = Open(Of Form67)("ButtonItem0401")
        ProgramFixture.Click(f, "Button5")
        ProgramFixture.Click(f, "Button12")
        ProgramFixture.Click(f, "Button1")
        Assert.Equal("501", f.Label25.Text)
        ProgramFixture.Click(f, "Button10")
        Assert.Equal("", f.Label25.Text)
        f.TextBox5.Text = "50"
        Assert.Equal(50 - Val(f.Label13.Text), Val(f.Label20.Text))
    End Sub

    ' The restaurant point of sale (bas652 "37") opens on the default branch with a store and a cash account; its clock ticks.
    <Fact>
    Public Sub Form37_Timer1_ShowsTheTime()
        AddBranch("الرئيسي")
        AddItemOrStore(Nothing, "مستودع المطعم")
        AddAccount("صندوق المطعم", "9961", 1, True)
        bas652 = "37"
        reselbox = "الرئيسي"
        Try
            Dim f = Open(Of Form37)("ButtonItem0401")
            f.Label11.Text = ""
            Dim t = DateTime.Now.AddSeconds(3)
            Do While f.Label11.Text = "" And DateTime.Now < t
                Application.DoEvents()
            Loop
            Assert.StartsWith(Format(Now, "hh:mm"), f.Label11.Text)
        Finally
            bas652 = "67"
        End Try
    End Sub

    ' Form56's menu item shows only in the industrial edition: the screen is opened as that item opens it.
    <Fact>
    Public Sub Form56_Label95_AddsTheManufacturingOrder()
        Dim f = Show(Of Form56)()
        f.TextBox18.Text = "نموذج التجربة"
        f.TextBox7.Text = "2"
        f.RadioButton2.Checked = True
        ClickOn(f, "Label63")
        Assert.True(f.GroupBox10.Visible)
        ClickOn(f, "Label95")
        Assert.Equal("2", Rows("select * from billx where rname = @p0", "نموذج التجربة").Single()("rmade").ToString())
        Assert.False(f.GroupBox10.Visible)
    End Sub

    ' An amount typed in the template's expenses grid (DataGrid2) counts in the grand total as soon as the cursor moves on.
    <Fact>
    Public Sub Form56_DataGrid2_AmountCountsInTheTotalAtOnce()
        Dim f = Show(Of Form56)()
        Dim lines = DirectCast(f.DataGrid2.DataSource, DataTable)
        lines.Rows.Add(lines.NewRow())
        f.DataGrid2.Item(0, 0) = 25
        f.DataGrid2.CurrentCell = New DataGridCell(0, 1)
        Application.DoEvents()
        Assert.Equal("25", f.Label114.Text)
    End Sub

    ' Three orders are added and the middle one deleted; moving on (Label65) from the first shows the third.
    <Fact>
    Public Sub Form56_Label65_PassesOverADeletedOrder()
        Dim last = Rows("select * from billx where rname <> @p0", "").Select(Function(r) CInt(Val(r("rnumber")))).DefaultIfEmpty(0).Max()
        Dim f = Show(Of Form56)()
        f.TextBox18.Text = "نموذج الأوامر"
        f.Label132.Text = CStr(last + 1)
        For n = 1 To 3
            If n > 1 Then ClickOn(f, "Label140")
            f.TextBox6.Text = "order " & n
            f.RadioButton2.Checked = True
            ClickOn(f, "Label63")
            ClickOn(f, "Label95")
        Next
        f.Label132.Text = CStr(last + 2)
        ClickOn(f, "Label62")
        ClickOn(f, "Label95")
        f.Label132.Text = CStr(last + 1)
        ClickOn(f, "Label65")
        Assert.Equal(CStr(last + 3), f.Label132.Text)
        Assert.Equal("order 3", f.TextBox6.Text)
    End Sub

    ' Opened from its menu with no document number, the instalment receipt's Load starts a new receipt in the box.
    <Fact>
    Public Sub Form90_Load_StartsANewInstalmentReceipt()
        get_box = AddAccount("صندوق الأقساط", "9921")
        number = ""
        Dim f = Open(Of Form90)("ButtonItem4002")
        Assert.Equal("1", f.TextBox1.Text)
        Assert.Equal(get_box, f.TextBox3.Text)
    End Sub
End Class
