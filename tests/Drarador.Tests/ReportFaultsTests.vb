Imports System.Data.SqlClient
Imports System.Reflection

' Reports run on a company whose accounts (37xx), invoice options, item R37 "Ink37", cash sales invoice of 3
' and rent voucher of 40 were made through the program's screens.
<Collection("program")>
Public Class ReportFaultsTests
    Private ReadOnly program As ProgramFixture
    Private Shared prepared As Boolean

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Account reports > most profitable accounts, profit-and-loss accounts: the rent account's net is shown (it was
    ' written to mmprofit while the screen reads mpro).
    <Fact>
    Public Sub TheMostProfitableAccountsShowAProfitAndLossAccount()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form47", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0707"))
                        Ctl(Of RadioButton)(r, "RadioButton2").Checked = True
                        Raise(Ctl(Of Label)(r, "Label3"), "OnClick", EventArgs.Empty)
                        Dim shown = CType(Ctl(Of DataGrid)(r, "DataGrid1").DataSource, DataTable)
                        Dim row = shown.Rows.Cast(Of DataRow)().Single(Function(x) CStr(x("acount1")).EndsWith("-3741"))
                        Assert.Equal(40, Val(row("netpro")))
                    End Sub)
    End Sub

    ' Account reports > output VAT review: Print stages the grid's invoice row, whose invoice-source cell is blank.
    <Fact>
    Public Sub TheOutputVatPrintStagesTheInvoiceRows()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form227", Sub() ProgramFixture.ClickMenu(f, "ButtonItem116"))
                        Ctl(Of DateTimePicker)(r, "DateTimePicker1").Value = Today
                        Ctl(Of DateTimePicker)(r, "DateTimePicker2").Value = Today
                        Tool(r, "ToolStripButton1").PerformClick()
                        Using New PrintDialogs
                            Opened("Form76", Sub() Tool(r, "ToolStripButton2").PerformClick())
                        End Using
                        Assert.Contains(Rows("select * from caltevik"), Function(x) x.ItemArray.Contains(Format(Today, "yyyy/MM/dd")))
                    End Sub)
    End Sub

    ' Stores > delete empty items, the items list (RadioButton2) printed: the preview shows the list's report (the items
    ' branch tested the groups' button again, so the report name was left from an earlier print, or empty).
    <Fact>
    Public Sub TheEmptyItemsListPrintsItsOwnReport()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form243", Sub() ProgramFixture.ClickMenu(f, "ButtonItem26"))
                        Ctl(Of RadioButton)(r, "RadioButton2").Checked = True
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim preview As Form
                        Using New PrintDialogs
                            preview = Opened("Form76", Sub() Tool(r, "ToolStripButton2").PerformClick())
                        End Using
                        Dim viewer As Object = Ctl(Of Control)(preview, "ReportViewer1")
                        Assert.EndsWith("Report210.rdlc", CStr(viewer.LocalReport.ReportPath))
                    End Sub)
    End Sub

    ' Account reports > account statement of the cash account: the sales invoice's item line follows its entry (the
    ' percent discount multiplied the line's bill2, the blank colour, and threw).
    <Fact>
    Public Sub TheAccountStatementListsTheInvoiceLine()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form33", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0703"))
                        Dim box = Ctl(Of TextBox)(r, "TextBox1")
                        box.Text = "الصندوق37  -3731"
                        Raise(box, "OnLeave", EventArgs.Empty)
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim shown = CType(Ctl(Of DataGrid)(r, "DataGrid1").DataSource, DataTable)
                        Assert.Contains(shown.Rows.Cast(Of DataRow)(), Function(x) CStr(x("declaration")).EndsWith("R37") AndAlso Val(x("amo")) = 3)
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Conversion"))
                    End Sub)
    End Sub

    ' Account reports > account statement of the cash account, run again after the rent account was run from a later
    ' day (its voucher of 40 an opening balance): the cash account's totals are the first run's (the rent account's
    ' opening balance was added to them).
    <Fact>
    Public Sub AnAccountStatementDoesNotCarryTheLastAccountsOpeningBalance()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form33", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0703"))
                        Dim account = Ctl(Of TextBox)(r, "TextBox1")
                        Dim run = Function(name As String, day As Date)
                                      account.Text = name
                                      Raise(account, "OnLeave", EventArgs.Empty)
                                      Ctl(Of DateTimePicker)(r, "DateTimePicker1").Value = day
                                      Ctl(Of DateTimePicker)(r, "DateTimePicker2").Value = day
                                      Tool(r, "ToolStripButton1").PerformClick()
                                      Return String.Join("/", {"Label21", "Label25", "Label23", "Label27"}.Select(Function(n) Ctl(Of Label)(r, n).Text))
                                  End Function
                        Dim first = run("الصندوق37  -3731", Today)
                        run("إيجار37  -3741", Today.AddDays(1))
                        Assert.Equal(first, run("الصندوق37  -3731", Today))
                    End Sub)
    End Sub

    ' Stock reports > sales analysis of one item, run twice in the same window: the second run gives the same quantity
    ' (salse_rep9 added its quantity to the one the first run left).
    <Fact>
    Public Sub ASecondSalesAnalysisRunDoesNotCarryTheFirstQuantity()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form15", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0610"))
                        Ctl(Of RadioButton)(r, "RadioButton1").Checked = True
                        Ctl(Of RadioButton)(r, "RadioButton4").Checked = True
                        Ctl(Of TextBox)(r, "TextBox2").Text = "Ink37  -R37"
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim first = Ctl(Of Label)(r, "Label24").Text
                        Tool(r, "ToolStripButton1").PerformClick()
                        Assert.True(Val(first) > 0)
                        Assert.Equal(first, Ctl(Of Label)(r, "Label24").Text)
                    End Sub)
    End Sub

    ' Account reports > account statement of the cash account: a cash sale with a discount and freight lists both lines
    ' from the accounts the invoice posted them to (it read fixed ledgers no company has: A1465 'Invalid object name').
    <Fact>
    Public Sub TheAccountStatementListsTheInvoiceDiscountAndFreight()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim invoice = Opened("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402"))
                        Ctl(Of ComboBox)(invoice, "ComboBox1").SelectedItem = "نقدي"
                        Dim grid = Ctl(Of DataGridView)(invoice, "DataGridView1")
                        Edit(grid, 0, "Column1", "R37")
                        Edit(grid, 0, "Column3", "1")
                        For Each a In {"TextBox6|2", "TextBox8|1"}
                            Dim p = a.Split("|"c)
                            Dim box = Ctl(Of TextBox)(invoice, p(0))
                            box.Text = p(1)
                            Raise(box, "OnLeave", EventArgs.Empty)
                        Next
                        ProgramFixture.SaveSaleWithoutStock(invoice)
                        invoice.Close()
                        Dim r = Opened("Form33", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0703"))
                        Dim account = Ctl(Of TextBox)(r, "TextBox1")
                        account.Text = "الصندوق37  -3731"
                        Raise(account, "OnLeave", EventArgs.Empty)
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim shown = CType(Ctl(Of DataGrid)(r, "DataGrid1").DataSource, DataTable).Rows.Cast(Of DataRow)()
                        Assert.Contains(shown, Function(x) CStr(x("declaration")) = "الحسم الممنوح37  -3703" AndAlso Val(x("msum")) = 2)
                        Assert.Contains(shown, Function(x) CStr(x("declaration")) = "نقل المبيعات37  -3706" AndAlso Val(x("msum")) = 1)
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Invalid object name"))
                    End Sub)
    End Sub

    ' Account reports > dues statement of the sales account, Print: the preview opens with the grid's lines (the print
    ' read columns the grid does not have: A5450 'Column name Column16 cannot be found').
    <Fact>
    Public Sub TheDuesStatementPrintStagesTheGridLines()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form187", Sub() ProgramFixture.ClickMenu(f, "ButtonItem63"))
                        Ctl(Of TextBox)(r, "TextBox1").Text = "مبيعات37  -3701"
                        Ctl(Of RadioButton)(r, "RadioButton3").Checked = True
                        Tool(r, "ToolStripButton1").PerformClick()
                        Using New PrintDialogs
                            Opened("Form76", Sub() Tool(r, "ToolStripButton2").PerformClick())
                        End Using
                        Assert.Contains(Rows("select * from caltevik"), Function(x) x.ItemArray.Contains("مبيع نقدي"))
                    End Sub)
    End Sub

    ' An invoice's lines with cost and profit (Form242), printed (Label7) with no header row for its title, which no
    ' screen makes: the line is staged under the licence name (hamza40) that the preview reads, with its number and item
    ' in the columns the print with a header row gives them (the empty header was two values short before the name and
    ' four before the line, so the preview showed nothing).
    <Fact>
    Public Sub TheInvoiceProfitPrintStagesItsLineWithoutAHeaderRow()
        program.MainForm()
        Try
            WithScreens(Sub(boxes)
                            f242_mhm1 = "990242"
                            Dim s = Opened("Form242", Sub() Call New Form242().Show())
                            Dim grid = Ctl(Of DataGridView)(s, "DataGridView1")
                            grid.Rows.Add(2)
                            grid.Rows(0).Cells("Column1").Value = "L242"
                            Using New PrintDialogs
                                Opened("Form76", Sub() Raise(Ctl(Of Label)(s, "Label7"), "OnClick", EventArgs.Empty))
                            End Using
                            Dim staged = Rows("select * from caltevik").Where(Function(x) CStr(x("hamza40")) = tarkhname).ToList()
                            Assert.Equal({"1", "L242"}, {CStr(staged.Single()("tba30")), CStr(staged.Single()("tba50"))})
                        End Sub)
        Finally
            Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("delete from caltevik where tba46 = 'L242' or tba50 = 'L242'", cn)
                cn.Open() : cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub

    ' The customer claim report (Form226) without a header row for its title stages each grid line with the user's name
    ' in hamza40, where its print deletes and its preview reads it (the empty header had one value too many before it).
    <Fact>
    Public Sub TheCustomerClaimPrintStagesItsLineWithoutAHeaderRow()
        program.MainForm()
        Try
            WithScreens(Sub(boxes)
                            Dim s = Opened("Form226", Sub() Call New Form226().Show())
                            Dim grid = Ctl(Of DataGridView)(s, "DataGridView2")
                            grid.Rows.Add(2)
                            grid.Rows(0).Cells("Column5").Value = "L226"
                            Using New PrintDialogs
                                Opened("Form76", Sub() Tool(s, "ToolStripButton2").PerformClick())
                            End Using
                            Dim staged = Rows("select * from caltevik").Where(Function(x) CStr(x("hamza40")) = tarkhname).ToList()
                            Assert.Equal("L226", CStr(staged.Single()("tba3")))
                        End Sub)
        Finally
            Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("delete from caltevik where tba3 = 'L226' or tba4 = 'L226'", cn)
                cn.Open() : cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub

    ''' <summary>
    ''' Once: the report headers (the report wizard), the accounts, the invoice options' accounts (saved), the item card,
    ''' a cash sales invoice of 3 and a journal voucher of 40 from the cash account to rent, as a user makes them.
    ''' </summary>
    Private Function Prepare() As Form1
        Dim f = program.MainForm()
        If prepared Then Return f
        prepared = True
        WithScreens(Sub(boxes)
                        Dim picture = f.Controls.Find("PictureBox3", True).Single()
                        Opened("Form69", Sub() Raise(picture, "OnDoubleClick", EventArgs.Empty)).Close()
                        For Each a In {"3701|مبيعات37|متاجرة", "3703|الحسم الممنوح37|أرباح وخسائر", "3706|نقل المبيعات37|أرباح وخسائر",
                                       "3731|الصندوق37|ميزانية", "3732|العملاء37|ميزانية", "3707|بضاعة أول مدة37|متاجرة", "3741|إيجار37|أرباح وخسائر"}
                            Dim p = a.Split("|"c)
                            Dim tree = Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201"))
                            Ctl(Of TextBox)(tree, "TextBox1").Text = p(0)
                            Ctl(Of TextBox)(tree, "TextBox2").Text = p(1)
                            Ctl(Of ComboBox)(tree, "ComboBox1").Text = p(2)
                            Ctl(Of RadioButton)(tree, "RadioButton6").Checked = True
                            Tool(tree, "ToolStripButton2").PerformClick()
                            tree.Close()
                        Next
                        Dim settings = Opened("Form72", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1302"))
                        For Each a In {"TextBox11|مبيعات37  -3701", "TextBox12|الحسم الممنوح37  -3703", "TextBox15|نقل المبيعات37  -3706",
                                       "TextBox16|الصندوق37  -3731", "TextBox17|العملاء37  -3732", "TextBox36|بضاعة أول مدة37  -3707"}
                            Dim p = a.Split("|"c)
                            Dim box = Ctl(Of TextBox)(settings, p(0))
                            box.Text = p(1)
                            Raise(box, "OnLeave", EventArgs.Empty)
                        Next
                        Raise(Ctl(Of Label)(settings, "Label7"), "OnClick", EventArgs.Empty)
                        settings.Close()
                        Dim card = Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
                        Ctl(Of TextBox)(card, "TextBox5").Text = "Main"
                        Tool(card, "ToolStripButton7").PerformClick()
                        Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
                        For Each a In {"TextBox19|R37", "TextBox18|Ink37", "TextBox39|3701", "TextBox14|1", "TextBox15|1", "TextBox46|10", "TextBox28|1"}
                            Dim p = a.Split("|"c)
                            Ctl(Of TextBox)(card, p(0)).Text = p(1)
                        Next
                        Ctl(Of RadioButton)(card, "RadioButton1").Checked = True
                        Ctl(Of ComboBox)(card, "ComboBox1").Text = "قطعة"
                        Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
                        Tool(card, "ToolStripButton7").PerformClick()
                        card.Close()
                        Dim invoice = Opened("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402"))
                        Ctl(Of ComboBox)(invoice, "ComboBox1").SelectedItem = "نقدي"
                        Dim grid = Ctl(Of DataGridView)(invoice, "DataGridView1")
                        Edit(grid, 0, "Column1", "R37")
                        Edit(grid, 0, "Column3", "3")
                        ProgramFixture.SaveSaleWithoutStock(invoice)
                        invoice.Close()
                        Dim voucher = Opened("Form120", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0301"))
                        Dim lines = Ctl(Of DataGridView)(voucher, "DataGridView1")
                        Edit(lines, 0, "Column8", "3741")
                        Edit(lines, 0, "Column1", "40")
                        Edit(lines, 1, "Column8", "3731")
                        Edit(lines, 1, "Column2", "40")
                        Ctl(Of TextBox)(voucher, "TextBox1").Text = "rent37"
                        Tool(voucher, "ToolStripButton2").PerformClick()
                    End Sub)
        Return f
    End Function

    ''' <summary>Types the text into the grid's cell, as a user does.</summary>
    Private Shared Sub Edit(g As DataGridView, row As Integer, column As String, text As String)
        g.CurrentCell = g.Rows(row).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ''' <summary>Runs the steps with the message boxes answered OK, then closes every screen they left open.</summary>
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

    ''' <summary>The form of that class the action opens.</summary>
    Private Shared Function Opened(name As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = name)
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    Private Shared Function Tool(f As Form, name As String) As ToolStripItem
        Return AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).Single(Function(i) i.Name = name)
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild As Control In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function

    ' Invoices > sales invoice with the discount typed (bas738 "2", as Form72 saves it) and its discount box (TextBox40)
    ' left empty, saved, brought back and printed: the print goes through to the preview (it read the empty box as a
    ' Decimal and stopped on 'Conversion from string "" to type 'Decimal'').
    <Fact>
    Public Sub ASalesInvoiceWithAnEmptyDiscountPrints()
        Dim f = Prepare()
        Dim was = bas738
        bas738 = "2"
        Try
            WithScreens(Sub(boxes)
                            Dim invoice = Opened("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402"))
                            Ctl(Of ComboBox)(invoice, "ComboBox1").SelectedItem = "نقدي"
                            Dim grid = Ctl(Of DataGridView)(invoice, "DataGridView1")
                            Edit(grid, 0, "Column1", "R37")
                            Edit(grid, 0, "Column3", "5")
                            Ctl(Of TextBox)(invoice, "TextBox40").Text = ""
                            ProgramFixture.SaveSaleWithoutStock(invoice)
                            Dim number = Rows("select bnumber from bill2 where material = 'Ink37  -R37' order by serial desc")(0)(0)
                            Tool(invoice, "ToolStripTextBox1").Text = CStr(Val(number))
                            boxes.Texts.Clear()
                            Using New PrintDialogs
                                Opened("Form76", Sub() Tool(invoice, "ToolStripButton14").PerformClick())
                            End Using
                            Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Conversion"))
                        End Sub)
        Finally
            bas738 = was
        End Try
    End Sub
End Class
