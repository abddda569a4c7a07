Imports System.Data.SqlClient
Imports System.Reflection

' The stock and sales reports on a company with a cash sales invoice made through the program's screens
' (accounts 28xx, the invoice options' accounts saved, item R28 "Ink28", 3 sold with the kind chosen from the
' invoice's payment list), each run from its menu item with the options it opens with.
<Collection("program")>
Public Class ReportJobsTests
    Private ReadOnly program As ProgramFixture
    Private Shared prepared As Boolean

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > sales invoice: the payment-kind box lists cash, and the line saved is a cash sale.
    <Fact>
    Public Sub ACashSalesInvoiceTakesItsKindFromThePaymentList()
        Prepare()
        Dim line = Rows("select * from bill2 where material like '%R28'").First()
        Assert.Equal("مبيع نقدي", CStr(line("bkind")))
        Assert.Equal("i2", CStr(line("bill16")))
    End Sub

    ' Stores > item movement: the item chosen, run with the kind the screen opens with, lists the sale.
    <Fact>
    Public Sub TheItemMovementListsTheSaleWithTheKindItOpensWith()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602"))
                        Ctl(Of TextBox)(r, "TextBox1").Text = "Ink28"
                        Dim items = Ctl(Of ListView)(r, "ListView2")
                        items.Items(0).Selected = True
                        Raise(items, "OnDoubleClick", EventArgs.Empty)
                        Tool(r, "ToolStripButton1").PerformClick()
                        Assert.Contains("مبيع نقدي", Cells(Ctl(Of DataGridView)(r, "DataGridView1")))
                        Assert.Empty(boxes.Texts)
                    End Sub)
    End Sub

    ' Directories > items directory: the item's movement tab, with "View all" (the kind list's first item in the
    ' default English mode), lists the sale under all stores and nothing under a store it did not move in.
    <Fact>
    Public Sub TheItemCardMovementFiltersByStoreWithViewAll()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        If Not d.ComboBox5.Items.Contains("Empty28") Then
                            d.TextBox5.Text = "Empty28"
                            d.ToolStripButton7.PerformClick()
                            d.Close()
                            d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        End If
                        d.TextBox59.Text = "Ink28"
                        Raise(d.TextBox59, "OnLeave", EventArgs.Empty)
                        d.ListBox12.SelectedItem = d.ListBox12.Items.Cast(Of Object)().First(Function(x) CStr(x).EndsWith("-R28"))
                        Raise(d.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        d.TabControl1.SelectedTab = d.TabPage7
                        d.ComboBox2.SelectedIndex = 0
                        d.ComboBox5.SelectedIndex = 0
                        Assert.Contains("مبيع نقدي", Cells(d.DataGridView1))
                        d.ComboBox5.SelectedItem = "Empty28"
                        Assert.DoesNotContain("مبيع نقدي", Cells(d.DataGridView1))
                    End Sub)
    End Sub

    ' Stores > item movement (Form35) with the previous balance asked for: the opening row shows its date under
    ' "التاريخ", its balance under "الرصيد" and the item's unit under "وحدة الرصيد" (the grid's order put the date
    ' under the kind and the balance under the store).
    <Fact>
    Public Sub TheOpeningRowIsShownUnderItsHeaders()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        If Rows("select * from treetable where anumber = '5131'").Count = 0 Then
                            Dim tree = Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201"))
                            Ctl(Of TextBox)(tree, "TextBox1").Text = "5131"
                            Ctl(Of TextBox)(tree, "TextBox2").Text = "C51 مبيعات"
                            Ctl(Of ComboBox)(tree, "ComboBox1").Text = "متاجرة"
                            Ctl(Of RadioButton)(tree, "RadioButton6").Checked = True
                            Tool(tree, "ToolStripButton2").PerformClick()
                            tree.Close()
                        End If
                        If Rows("select * from treetable1 where mnumber = 'C51M'").Count = 0 Then
                            Dim card = Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
                            Ctl(Of TextBox)(card, "TextBox5").Text = "Main"
                            Tool(card, "ToolStripButton7").PerformClick()
                            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
                            For Each a In {"TextBox19|C51M", "TextBox18|C51 حبر", "TextBox39|5131", "TextBox14|1", "TextBox15|1", "TextBox46|10", "TextBox28|1"}
                                Ctl(Of TextBox)(card, a.Split("|"c)(0)).Text = a.Split("|"c)(1)
                            Next
                            Ctl(Of RadioButton)(card, "RadioButton1").Checked = True
                            Ctl(Of ComboBox)(card, "ComboBox1").Text = "قطعة"
                            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
                            Tool(card, "ToolStripButton7").PerformClick()
                            card.Close()
                        End If
                        Dim r = Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602"))
                        Ctl(Of TextBox)(r, "TextBox1").Text = "C51 حبر"
                        Dim items = Ctl(Of ListView)(r, "ListView2")
                        Assert.True(items.Items.Count > 0, String.Join(" | ", boxes.Texts))
                        items.Items(0).Selected = True
                        Raise(items, "OnDoubleClick", EventArgs.Empty)
                        Application.DoEvents()
                        Ctl(Of CheckBox)(r, "CheckBox4").Checked = True
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim g = Ctl(Of DataGridView)(r, "DataGridView1")
                        Assert.True(g.Rows.Count > 0, String.Join(" | ", boxes.Texts))
                        Dim row = g.Rows(0)
                        Assert.Equal("التاريخ", g.Columns(0).HeaderText)
                        Assert.Equal(Format(Ctl(Of DateTimePicker)(r, "DateTimePicker1").Value.AddDays(-1), "yyyy/MM/dd"), CStr(row.Cells("Column2").Value))
                        Assert.Equal("0", CStr(row.Cells("Column14").Value))
                        Assert.Equal(Ctl(Of Label)(r, "Label3").Text, CStr(row.Cells("Column20").Value))
                    End Sub)
    End Sub

    ' Stores > items profit and loss: run with the options it opens with, it lists the item's sale.
    <Fact>
    Public Sub TheItemsProfitListsTheSaleWithTheOptionsItOpensWith()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form205", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0613"))
                        Tool(r, "ToolStripButton1").PerformClick()
                        Assert.Contains("R28", Cells(Ctl(Of DataGridView)(r, "DataGridView1")))
                    End Sub)
    End Sub

    ' Stores > detailed daily sales: run with the options it opens with (the first user's branch setting), it lists
    ' the invoice line.
    <Fact>
    Public Sub TheDetailedSalesJournalListsTheLineWithTheOptionsItOpensWith()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form189", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0611"))
                        Tool(r, "ToolStripButton1").PerformClick()
                        Assert.Contains("R28", Cells(Ctl(Of DataGridView)(r, "DataGridView1")))
                        Assert.Empty(boxes.Texts)
                    End Sub)
    End Sub

    ' Stores > detailed daily sales: the card sales option, printed, gives the printed rows the card sales kind (the
    ' option was tested as the credit one, so its kind was never set). The card sale is of its own item, K28.
    <Fact>
    Public Sub TheDetailedSalesJournalPrintsTheCardSalesKind()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim card = Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
                        Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
                        For Each a In {"TextBox19|K28", "TextBox18|Card28", "TextBox39|2801", "TextBox14|1", "TextBox15|1", "TextBox46|10", "TextBox28|1"}
                            Ctl(Of TextBox)(card, a.Split("|"c)(0)).Text = a.Split("|"c)(1)
                        Next
                        Ctl(Of RadioButton)(card, "RadioButton1").Checked = True
                        Ctl(Of ComboBox)(card, "ComboBox1").Text = "قطعة"
                        Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
                        Tool(card, "ToolStripButton7").PerformClick()
                        card.Close()
                        Dim invoice = Opened("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402"))
                        Ctl(Of ComboBox)(invoice, "ComboBox1").SelectedItem = "بطاقة"
                        Edit(invoice, "Column1", "K28")
                        Edit(invoice, "Column3", "1")
                        ProgramFixture.SaveSaleWithoutStock(invoice)
                        invoice.Close()
                        Dim r = Opened("Form189", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0611"))
                        Ctl(Of RadioButton)(r, "RadioButton4").Checked = True
                        Tool(r, "ToolStripButton1").PerformClick()
                        Assert.Contains("K28", Cells(Ctl(Of DataGridView)(r, "DataGridView1")))
                        Using New PrintDialogs
                            Opened("Form76", Sub() Tool(r, "ToolStripButton2").PerformClick())
                        End Using
                    End Sub)
        Assert.Equal({"المبيعات البطاقة"}, Rows("select * from caltevik").Select(Function(x) CStr(x("tba33"))).Distinct())
    End Sub

    ' Stores > detailed daily sales: the card sales option with returns lists a card sale once and no returns (the
    ' returns took the invoices' query again, so the sale came back as a return and the net was 0).
    <Fact>
    Public Sub TheDetailedSalesJournalShowsNoCardReturnsTwice()
        Dim f = program.MainForm()
        Try
            WithScreens(Sub(boxes)
                            Dim r = Opened("Form189", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0611"))
                            AccountsTests.AddRow("bill2", "bnumber=94001", "bdate=" & Format(Today, "yyyy/MM/dd"), "bill16=i18", "bkind=مبيع بطاقة",
                                                 "place=" & Ctl(Of ComboBox)(r, "ComboBox1").Text, "amo=2", "ppu=10", "msum=20", "price=20")
                            Ctl(Of RadioButton)(r, "RadioButton4").Checked = True
                            Ctl(Of CheckBox)(r, "CheckBox1").Checked = True
                            Tool(r, "ToolStripButton1").PerformClick()
                            Dim grid = Ctl(Of DataGridView)(r, "DataGridView1")
                            Assert.Single(grid.Rows.Cast(Of DataGridViewRow)().Where(Function(x) CStr(x.Cells("Column3").Value & "") = "94001"))
                            Assert.Equal("0", Ctl(Of Label)(r, "Label5").Text)
                        End Sub)
        Finally
            Rows("delete from bill2 where bnumber = '94001'")
        End Try
    End Sub

    ' Stores > most profitable items: the quantity shown for the item is the quantity sold, a part of a unit too.
    <Fact>
    Public Sub TheMostProfitableItemsShowTheQuantitySold()
        Dim f = Prepare()
        Dim table = Modify_table(Modify_table(Modify_table(CStr(Rows("select * from treetable1 where mcom like '%R28'").First()("mcom")))))
        Dim setSold = Sub(quantity As Decimal)
                          Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update " & table & " set a_out = @a where bkind = 'مبيع نقدي'", cn)
                              cmd.Parameters.AddWithValue("@a", quantity)
                              cn.Open()
                              cmd.ExecuteNonQuery()
                          End Using
                      End Sub
        Try
            For Each sold In {3D, 2.5D}
                setSold(sold)
                WithScreens(Sub(boxes)
                                Dim r = Opened("Form46", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0607"))
                                Raise(Ctl(Of Label)(r, "Label3"), "OnClick", EventArgs.Empty)
                                Dim shown = CType(Ctl(Of DataGrid)(r, "DataGrid1").DataSource, DataTable)
                                Dim row = shown.Rows.Cast(Of DataRow)().Single(Function(x) CStr(x("material")).EndsWith("R28"))
                                Assert.Equal(sold, CDec(row("amount")))
                            End Sub)
            Next
        Finally
            setSold(3D)
        End Try
    End Sub

    ' Account reports > value added tax > input and output VAT review: Print opens the preview.
    <Theory>
    <InlineData("ButtonItem114", "Form215")>
    <InlineData("ButtonItem116", "Form227")>
    Public Sub AVatReviewPrintOpensThePreview(item As String, screen As String)
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened(screen, Sub() ProgramFixture.ClickMenu(f, item))
                        Tool(r, "ToolStripButton1").PerformClick()
                        Using New PrintDialogs
                            Assert.NotNull(Opened("Form76", Sub() Tool(r, "ToolStripButton2").PerformClick()))
                        End Using
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Object reference"))
                    End Sub)
    End Sub

    ' Account reports > account balances: a double click on the account's row opens its ledger, which runs.
    <Fact>
    Public Sub TheLedgerOpenedFromABalanceRowRuns()
        Dim f = Prepare()
        WithScreens(Sub(boxes)
                        Dim r = Opened("Form180", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0705"))
                        Ctl(Of TextBox)(r, "TextBox1").Text = "مبيعات28  -2801"
                        Ctl(Of RadioButton)(r, "RadioButton3").Checked = True
                        Ctl(Of CheckBox)(r, "CheckBox1").Checked = True
                        Tool(r, "ToolStripButton1").PerformClick()
                        Dim grid = Ctl(Of DataGridView)(r, "DataGridView1")
                        grid.CurrentCell = grid.Rows(0).Cells("Column9")
                        Dim mouse As New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)
                        Raise(grid, "OnMouseUp", mouse)
                        Dim ledger = Opened("Form16", Sub() Raise(grid, "OnMouseDoubleClick", mouse))
                        Assert.Equal("Ledger account مبيعات28  -2801", ledger.Text)
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("CommandText"))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Once: the report headers (the report wizard), the accounts (chart of accounts), the invoice options' accounts
    ''' (saved), the item card and a cash sales invoice of 3 of the item, as a user makes them.
    ''' </summary>
    Private Function Prepare() As Form1
        Dim f = program.MainForm()
        If prepared Then Return f
        prepared = True
        WithScreens(Sub(boxes)
                        Dim picture = f.Controls.Find("PictureBox3", True).Single()
                        Opened("Form69", Sub() Raise(picture, "OnDoubleClick", EventArgs.Empty)).Close()
                        For Each a In {"2801|مبيعات28|متاجرة", "2803|الحسم الممنوح28|أرباح وخسائر", "2806|نقل المبيعات28|أرباح وخسائر",
                                       "2831|الصندوق28|ميزانية", "2832|العملاء28|ميزانية", "2807|بضاعة أول مدة28|متاجرة"}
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
                        For Each a In {"TextBox11|مبيعات28  -2801", "TextBox12|الحسم الممنوح28  -2803", "TextBox15|نقل المبيعات28  -2806",
                                       "TextBox16|الصندوق28  -2831", "TextBox17|العملاء28  -2832", "TextBox36|بضاعة أول مدة28  -2807"}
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
                        For Each a In {"TextBox19|R28", "TextBox18|Ink28", "TextBox39|2801", "TextBox14|1", "TextBox15|1", "TextBox46|10", "TextBox28|1"}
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
                        Edit(invoice, "Column1", "R28")
                        Edit(invoice, "Column3", "3")
                        ProgramFixture.SaveSaleWithoutStock(invoice)
                    End Sub)
        Return f
    End Function

    ''' <summary>Types the text into the cell of the invoice grid's first row, as a user does.</summary>
    Private Shared Sub Edit(f As Form, column As String, text As String)
        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
        g.CurrentCell = g.Rows(0).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return If(ds.Tables.Count = 0, New List(Of DataRow), ds.Tables(0).Rows.Cast(Of DataRow)().ToList())
    End Function

    ''' <summary>The texts of every cell of the grid.</summary>
    Private Shared Function Cells(g As DataGridView) As List(Of String)
        Return g.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).Select(Function(c) CStr(c.Value & "").Trim()).ToList()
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
End Class
