Imports System.Data.SqlClient
Imports System.Reflection

' Sales, stock and point of sale jobs through the program's own screens: the sales invoice (Form263) and its VAT kind (Form103), the
' point of sale (Form37), units (Form194), the items surplus (Form100) and the item card's rename (Form62). The
' company gets its own accounts (23xx), item (B23S) and units (b23...) made through the chart of accounts and the
' items directory; the invoice options the screens read are set as the options screen (Form72) sets them.
<Collection("program")>
Public Class SalesTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly before As List(Of Form)
    Private ReadOnly boxes As MessageBoxes
    Private ReadOnly was As String()

    Public Sub New(program As ProgramFixture)
        Me.program = program
        Dim f = program.MainForm()
        boxes = New MessageBoxes With {.Reply = DialogResult.OK}
        before = Application.OpenForms.Cast(Of Form)().ToList()
        If Rows("select * from stores1").Count = 0 Then
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
            Tool(card, "ToolStripButton6").PerformClick()
            Ctl(Of TextBox)(card, "TextBox5").Text = "المستودع الرئيسي"
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
        End If
        For Each a In {"2301|مبيعات ب23|متاجرة|6", "2302|زبون ب23|ميزانية|7", "2303|بضاعة تسليم ب23|متاجرة|6",
                       "2304|صندوق ب23|ميزانية|8", "2305|خصم ب23|متاجرة|6", "2306|ضريبة ب23|ميزانية|8"}
            Dim p = a.Split("|"c)
            If Rows("select * from treetable where anumber = @p0", p(0)).Count = 0 Then
                Dim tree = Open("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201"))
                Ctl(Of TextBox)(tree, "TextBox1").Text = p(0)
                Ctl(Of TextBox)(tree, "TextBox2").Text = p(1)
                Ctl(Of ComboBox)(tree, "ComboBox1").Text = p(2)
                Ctl(Of RadioButton)(tree, "RadioButton" & p(3)).Checked = True
                Tool(tree, "ToolStripButton2").PerformClick()
                tree.Close()
            End If
        Next
        If Rows("select * from currency").Count = 0 Then
            Dim money = Open("Form52", Sub() ProgramFixture.ClickMenu(f, "ButtonItem95"))
            Tool(money, "ToolStripButton1").PerformClick()
            Ctl(Of TextBox)(money, "TextBox1").Text = "دينار" : Ctl(Of TextBox)(money, "TextBox3").Text = "Dinar"
            Ctl(Of TextBox)(money, "TextBox2").Text = "1"
            Tool(money, "ToolStripButton2").PerformClick()
            money.Close()
        End If
        If Rows("select * from treetable1 where mnumber = 'B23S'").Count = 0 Then
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
            Application.DoEvents()
            Tool(card, "ToolStripButton6").PerformClick()
            Ctl(Of TextBox)(card, "TextBox19").Text = "B23S" : Ctl(Of TextBox)(card, "TextBox18").Text = "قلم ب23"
            Ctl(Of TextBox)(card, "TextBox6").Text = "10"
            Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
        End If
        ' The base currency (File options), the invoice options' accounts (sales, discount, transport, receivables, cash
        ' box, goods delivery), the point of sale's (discount, cash box, sales) and the sale of a quantity run out (bas417,
        ' which a new company's upgrade steps set to "0": the item has no stock), the invoice's kind and VAT account (bas653,
        ' bas750, bas785, bas38), as they were again after the test.
        was = {m_sel, m_sdis_s, m_tran_s, d_payment, selbox, bas249, bas183, bas162, bas163, bas652, bas42, bas417, bas653, bas750, bas785, bas38}
        If bas42 = "" Then bas42 = CStr(Rows("select * from currency").First()("cname"))
        m_sel = Acc("2301") : m_sdis_s = Acc("2305") : m_tran_s = Acc("2305") : d_payment = Acc("2304") : selbox = Acc("2304")
        bas249 = Acc("2303") : bas183 = Acc("2305") : bas162 = Acc("2304") : bas163 = Acc("2301") : bas417 = "1"
        boxes.Texts.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_sel = was(0) : m_sdis_s = was(1) : m_tran_s = was(2) : d_payment = was(3) : selbox = was(4)
        bas249 = was(5) : bas183 = was(6) : bas162 = was(7) : bas163 = was(8) : bas652 = was(9) : bas42 = was(10) : bas417 = was(11)
        bas653 = was(12) : bas750 = was(13) : bas785 = was(14) : bas38 = was(15)
        ProgramFixture.CloseOpened(before)
        boxes.Dispose()
    End Sub

    ' Invoices > Sales invoice: the screen opens and takes a line with no message (its QR had drawn a logo nothing set).
    <Fact>
    Public Sub AnInvoiceOpensAndTakesALineWithNoMessage()
        Dim inv = Invoice()
        Line(inv, "B23S", "2")
        Assert.Equal(20, Val(Ctl(Of Label)(inv, "Label22").Text))
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A customer's account typed in full and left is kept: the saved invoice is on the customer's account.
    <Fact>
    Public Sub ACustomerTypedInFullIsKept()
        Dim inv = Invoice()
        Dim customer = Ctl(Of TextBox)(inv, "TextBox20")
        customer.Text = Acc("2302")
        Raise(customer, "OnLeave")
        Assert.Equal(Acc("2302"), Ctl(Of TextBox)(inv, "TextBox2").Text)
        Line(inv, "B23S", "1")
        Save(inv)
        Assert.True(Rows("select * from bill2 where acount = @p0", Acc("2302")).Count > 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A delivery-order invoice posts its goods into the goods-delivery account (bas249).
    <Fact>
    Public Sub ADeliveryOrderPostsItsGoods()
        Dim inv = Invoice()
        Ctl(Of ComboBox)(inv, "ComboBox14").SelectedIndex = 1
        Ctl(Of TextBox)(inv, "TextBox12").Text = "0791230023"
        Line(inv, "B23S", "3")
        Save(inv)
        Dim ledger = Modify_table(Modify_table(Modify_table(Acc("2303"))))
        Assert.True(Rows("select * from " & ledger).Count > 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' Invoices > Point of sale, the restaurant's (bas652 37): its cash-box account passes the check that stopped Load.
    <Fact>
    Public Sub APointOfSaleBillOpensPastItsCashBoxCheck()
        bas652 = "37"
        Open("Form37", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401"))
        Assert.DoesNotContain("الرجاء التحقق من حساب صندوق فاتورة نقطة بيع", boxes.Texts)
    End Sub

    ' Items directory > Units definition: first and next browse the units.
    <Fact>
    Public Sub UnitsBrowse()
        Dim screen = UnitsScreen()
        Tool(screen, "ToolStripButton6").PerformClick()
        Assert.Equal(CStr(Rows("select * from unites where unumber = '1'").Single()("uname")), Ctl(Of TextBox)(screen, "TextBox1").Text)
        Tool(screen, "ToolStripButton8").PerformClick()
        Assert.Equal(CStr(Rows("select * from unites where unumber = '2'").Single()("uname")), Ctl(Of TextBox)(screen, "TextBox1").Text)
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' Units definition: delete on the fresh card shown right after adding a unit deletes nothing and says nothing.
    <Fact>
    Public Sub DeleteRightAfterAddingAUnitSaysNothing()
        Dim screen = UnitsScreen()
        Tool(screen, "ToolStripButton1").PerformClick()
        Ctl(Of TextBox)(screen, "TextBox1").Text = "ب23كيس" : Ctl(Of TextBox)(screen, "TextBox2").Text = "b23bag"
        Tool(screen, "ToolStripButton2").PerformClick()
        boxes.Texts.Clear()
        Tool(screen, "ToolStripButton3").PerformClick()
        Assert.Empty(boxes.Texts)
        Assert.Single(Rows("select * from unites where uname = 'ب23كيس'"))
    End Sub

    ' Stores > Items surplus: an item whose balance (0) is above the criterion (-2) is listed with its surplus; the
    ' store list holds every store after the blank "all stores" entry.
    <Fact>
    Public Sub TheSurplusReportListsASurplus()
        Dim report = Open("Form100", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0606"))
        Assert.Contains(CStr(Rows("select * from stores1 order by sdef asc")(0)("sname")), Ctl(Of ComboBox)(report, "ComboBox2").Items.Cast(Of Object)().Select(Function(x) CStr(x)))
        Ctl(Of TextBox)(report, "TextBox1").Text = "قلم ب23  -B23S"
        Ctl(Of RadioButton)(report, "RadioButton2").Checked = True
        Ctl(Of TextBox)(report, "TextBox4").Text = "-2"
        Ctl(Of RadioButton)(report, "RadioButton5").Checked = True
        Ctl(Of CheckBox)(report, "CheckBox3").Checked = True
        Tool(report, "ToolStripButton1").PerformClick()
        Dim row = Ctl(Of DataGridView)(report, "DataGridView1").Rows(0)
        Assert.Equal("B23S", CStr(row.Cells(0).Value))
        Assert.True(Val(row.Cells(4).Value) > 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' Stores > Items surplus: an assembled item (mchek 4), which the report's item search offers, is listed under its
    ' own code (the report read only mchek 1 and listed a blank code).
    <Fact>
    Public Sub TheSurplusReportListsAnAssembledItem()
        If Rows("select * from treetable1 where mnumber = 'B23K'").Count = 0 Then
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
            Application.DoEvents()
            Tool(card, "ToolStripButton6").PerformClick()
            Ctl(Of TextBox)(card, "TextBox19").Text = "B23K" : Ctl(Of TextBox)(card, "TextBox18").Text = "كراس ب23"
            Ctl(Of RadioButton)(card, "RadioButton2").Checked = True
            Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
        End If
        Dim report = Open("Form100", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0606"))
        Ctl(Of TextBox)(report, "TextBox1").Text = "كراس ب23  -B23K"
        Ctl(Of RadioButton)(report, "RadioButton2").Checked = True
        Ctl(Of TextBox)(report, "TextBox4").Text = "-2"
        Ctl(Of RadioButton)(report, "RadioButton5").Checked = True
        Ctl(Of CheckBox)(report, "CheckBox3").Checked = True
        Tool(report, "ToolStripButton1").PerformClick()
        Assert.Equal("B23K", CStr(Ctl(Of DataGridView)(report, "DataGridView1").Rows(0).Cells(0).Value))
    End Sub

    ' Items directory: an item renamed on its card is renamed with no message (the rename wrote into the accounts'
    ' ledgers, which have no material column).
    <Fact>
    Public Sub AnItemIsRenamed()
        Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
        Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
        Tool(card, "ToolStripButton6").PerformClick()
        Ctl(Of TextBox)(card, "TextBox19").Text = "B23R" : Ctl(Of TextBox)(card, "TextBox18").Text = "دفتر ب23"
        Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
        Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
        Tool(card, "ToolStripButton7").PerformClick()
        Ctl(Of TextBox)(card, "TextBox59").Text = "دفتر ب23"
        Dim found = Ctl(Of ListBox)(card, "ListBox12")
        found.SelectedIndex = 0
        Raise(found, "OnDoubleClick")
        Assert.Equal("B23R", Ctl(Of TextBox)(card, "TextBox19").Text)
        boxes.Texts.Clear()
        Ctl(Of TextBox)(card, "TextBox18").Text = "دفتر مدرسي ب23"
        Tool(card, "ToolStripButton7").PerformClick()
        Assert.Single(Rows("select * from treetable1 where mcom = @p0", "دفتر مدرسي ب23  -B23R"))
        Assert.True(boxes.Texts.All(Function(t) t.StartsWith("هل تريد")), String.Join(" // ", boxes.Texts))
    End Sub

    ' The VAT sales invoice (Form103): the several-words search of its items panel (ToolStripMenuItem33, RadioButton8)
    ' lists the item and adds no blank lines to the invoice's grid.
    <Fact>
    Public Sub TheSeveralWordsSearchAddsNoLinesToTheVatInvoice()
        Dim inv = VatInvoice()
        Dim lines = Ctl(Of DataGridView)(inv, "DataGridView1").Rows.Count
        Dim mode = GetSetting("Drarador", "ranom", "flat55", "")
        Try
            Tool(inv, "ToolStripMenuItem33").PerformClick()
            Ctl(Of RadioButton)(inv, "RadioButton8").Checked = True
            Ctl(Of TextBox)(inv, "TextBox10").Text = "قلم ب23"
            Application.DoEvents()
            Assert.True(Ctl(Of DataGridView)(inv, "DataGridView2").Rows.Count > 0, String.Join(" // ", boxes.Texts))
            Assert.Equal(lines, Ctl(Of DataGridView)(inv, "DataGridView1").Rows.Count)
        Finally
            SaveSetting("Drarador", "ranom", "flat55", mode)
        End Try
    End Sub

    ' A user with neither the right to add nor to edit sales (usella, usellu "0") cannot save from a new VAT invoice
    ' (Form103, its New button).
    <Fact>
    Public Sub ANewVatInvoiceKeepsSaveOffWithoutSalesRights()
        Dim rights = {usella, usellu}
        usella = "0" : usellu = "0"
        Try
            Dim inv = VatInvoice()
            Tool(inv, "ToolStripButton1").PerformClick()
            Application.DoEvents()
            Assert.False(Tool(inv, "ToolStripButton2").Enabled, String.Join(" // ", boxes.Texts))
        Finally
            usella = rights(0) : usellu = rights(1)
        End Try
    End Sub

    ' Point of sale, the restaurant's (Form37): a bill whose receipt goes straight to a printer the system lacks (bas238
    ' "1", bas575), so that the print fails once the bill is saved, is not saved a second time when the user saves again.
    <Fact>
    Public Sub APointOfSaleBillWhosePrintFailsIsNotSavedTwice()
        Dim kept = {bas238, bas575, bas16, bas585, bas650, bas137, bas576, bas581, reselbox}
        bas238 = "1" : bas575 = "B23 no such printer" : bas16 = "0" : bas585 = "" : bas650 = "" : bas137 = ""
        bas576 = "1" : bas581 = ""
        Try
            Dim pos = PointOfSale()
            Dim lines = Rows("select * from bill2 where bill31 = '2'").Count
            Scan(pos, "B23S")
            pos.TextBox5.Text = pos.Label13.Text
            Raise(Ctl(Of Label)(pos, "Label34"), "OnClick")
            Assert.True(Rows("select * from bill2 where bill31 = '2'").Count = lines + 1, "not saved: " & String.Join(" // ", boxes.Texts))
            Raise(Ctl(Of Label)(pos, "Label34"), "OnClick")
            Assert.True(Rows("select * from bill2 where bill31 = '2'").Count = lines + 1, String.Join(" // ", boxes.Texts))
        Finally
            bas238 = kept(0) : bas575 = kept(1) : bas16 = kept(2) : bas585 = kept(3) : bas650 = kept(4) : bas137 = kept(5)
            bas576 = kept(6) : bas581 = kept(7) : reselbox = kept(8)
        End Try
    End Sub

    ' The sales invoice opened from its menu (the first store chosen), its messages of opening kept.
    Private Function Invoice() As Form
        Dim inv = Open("Form263", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0402"))
        Assert.True(inv IsNot Nothing AndAlso Not inv.IsDisposed, "the invoice closed: " & String.Join(" // ", boxes.Texts))
        Return inv
    End Function

    ' The VAT sales invoice (Form103) opened from its menu, with VAT on (bas653 "1", as Form10 saves it) and its VAT
    ' account (bas38, as Form72 saves it).
    Private Function VatInvoice() As Form
        bas750 = "0" : bas653 = "1" : bas785 = "0" : bas38 = Acc("2306")
        Dim inv = Open("Form103", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0402"))
        Assert.True(inv IsNot Nothing AndAlso Not inv.IsDisposed, "the invoice closed: " & String.Join(" // ", boxes.Texts))
        Return inv
    End Function

    ' Items directory > Units definition (Form194), with two units of its own at least.
    Private Function UnitsScreen() As Form
        Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
        Dim units = Open("Form194", Sub() Tool(card, "ToolStripMenuItem7").PerformClick())
        For Each u In {"ب23وحدة", "ب23علبة"}
            If Rows("select * from unites where uname = @p0", u).Count = 0 Then
                Tool(units, "ToolStripButton1").PerformClick()
                Ctl(Of TextBox)(units, "TextBox1").Text = u : Ctl(Of TextBox)(units, "TextBox2").Text = u & "e"
                Tool(units, "ToolStripButton2").PerformClick()
            End If
        Next
        boxes.Texts.Clear()
        Return units
    End Function

    ' Types the item's code and the quantity into the invoice grid's first free row, as a user does.
    Private Shared Sub Line(inv As Form, code As String, quantity As String)
        Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
        For Each c In {"Column1|" & code, "Column3|" & quantity}
            Dim p = c.Split("|"c)
            g.CurrentCell = g.Rows(0).Cells(p(0))
            g.BeginEdit(True)
            g.EditingControl.Text = p(1)
            g.EndEdit()
            Application.DoEvents()
        Next
    End Sub

    ' Save, then the stock panel's confirmation (Button8) when the stock is short.
    Private Shared Sub Save(inv As Form)
        Tool(inv, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        If Ctl(Of GroupBox)(inv, "GroupBox22").Visible Then Ctl(Of Button)(inv, "Button8").PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Acc(number As String) As String
        Return CStr(Rows("select * from treetable where anumber = @p0", number).Single()("acom"))
    End Function

    Private Shared Function Rows(sql As String, ParamArray values As String()) As List(Of DataRow)
        Dim da As New SqlDataAdapter(sql, CSUD)
        For i = 0 To values.Length - 1
            da.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim ds As New DataSet
        da.Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' The form of that class the action opens (Nothing if none).
    Private Shared Function Open(name As String, action As Action) As Form
        Dim was = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Except(was).FirstOrDefault(Function(x) x.GetType().Name = name AndAlso x.Visible)
    End Function

    Private Shared Function Tool(f As Form, name As String) As ToolStripItem
        Return AllControls(f).OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).SelectMany(Function(i) Items(i)).First(Function(i) i.Name = name)
    End Function

    Private Shared Iterator Function Items(i As ToolStripItem) As IEnumerable(Of ToolStripItem)
        Yield i
        Dim menu = TryCast(i, ToolStripDropDownItem)
        If menu IsNot Nothing Then
            For Each child As ToolStripItem In menu.DropDownItems
                For Each x In Items(child)
                    Yield x
                Next
            Next
        End If
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild As Control In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function

    Private Shared Sub Raise(c As Control, method As String)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ' Point of sale (Form37), discounts as a percentage (bas161 "1"): 10 typed as a line's discount sells it at 90% of its
    ' price (the totals set the net price back to the price less 10).
    <Fact>
    Public Sub APointOfSaleLineKeepsItsPercentDiscount()
        Dim was = {bas161, reselbox, bas170, bas653}
        bas161 = "1" : bas170 = "1" : bas653 = "0"
        Try
            Dim pos = PointOfSale()
            Scan(pos, "B23S")
            Dim g = pos.DataGridView1
            Dim price = Val(g.Rows(0).Cells("Column7").Value)
            Assert.True(price > 0, String.Join(" // ", boxes.Texts))
            g.CurrentCell = g.Rows(0).Cells("Column8")
            g.BeginEdit(True)
            g.EditingControl.Text = "10"
            g.EndEdit()
            Application.DoEvents()
            Assert.Equal(price * 0.9, Val(g.Rows(0).Cells("Column9").Value), 2)
            Assert.Equal(price * 0.9, Val(g.Rows(0).Cells("Column10").Value), 2)
        Finally
            bas161 = was(0) : reselbox = was(1) : bas170 = was(2) : bas653 = was(3)
        End Try
    End Sub

    ' Point of sale (Form37) paid by card (SwitchButton1): with the second card's amount cleared, the first card's amount
    ' follows the amount due when another item is scanned (the empty box stopped it with a conversion message).
    <Fact>
    Public Sub APointOfSaleCardAmountFollowsTheDueWithASecondCardBoxCleared()
        Dim was = {reselbox, bas653}
        bas653 = "0"
        Try
            Dim pos = PointOfSale()
            Scan(pos, "B23S")
            pos.SwitchButton1.Value = True
            pos.TextBox25.Text = ""
            boxes.Texts.Clear()
            Scan(pos, "B23S")
            Assert.True(Val(pos.Label13.Text) > 0, String.Join(" // ", boxes.Texts))
            Assert.Equal(Val(pos.Label13.Text), Val(pos.TextBox22.Text))
        Finally
            reselbox = was(0) : bas653 = was(1)
        End Try
    End Sub

    ' Point of sale (Form67), VAT added on top (bas653 "1", bas191 "2"): a scale price label (bas574 "2": the 7-character
    ' code, then the price) scanned after an item with another VAT rate takes its own item's rate, not the first item's.
    <Fact>
    Public Sub APointOfSalePriceLabelAfterAnotherItemTakesItsOwnVatRate()
        If Rows("select * from treetable1 where mnumber = 'B23V701'").Count = 0 Then
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
            Application.DoEvents()
            Tool(card, "ToolStripButton6").PerformClick()
            Ctl(Of TextBox)(card, "TextBox19").Text = "B23V701" : Ctl(Of TextBox)(card, "TextBox18").Text = "دفتر ب23"
            Ctl(Of TextBox)(card, "TextBox6").Text = "10"
            For Each vat In {"TextBox38", "TextBox43", "TextBox54", "TextBox55"}
                Ctl(Of TextBox)(card, vat).Text = "7"
            Next
            Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
        End If
        Dim own = Val(Rows("select * from treetable1 where mnumber = 'B23S'").First()("trem70"))
        Assert.NotEqual(7, own)
        Dim was = {reselbox, bas191, bas574}
        bas653 = "1" : bas191 = "2" : bas574 = "2" : bas652 = "67"
        reselbox = CStr(Rows("select * from drarador026").First()("taa01"))
        Try
            Dim pos = CType(Open("Form67", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401")), Form67)
            pos.Add_new_item("B23S")
            pos.Add_new_item("B23V701" & "01234" & "5")
            Dim g = pos.DataGridView1
            Assert.Equal(own, Val(g.Rows(0).Cells("Column16").Value))
            Assert.Equal("B23V701", CStr(g.Rows(1).Cells("Column1").Value))
            Assert.Equal(12.34, Val(g.Rows(1).Cells("Column7").Value), 2)
            Assert.Equal(7.0, Val(g.Rows(1).Cells("Column16").Value))
        Finally
            reselbox = was(0) : bas191 = was(1) : bas574 = was(2)
        End Try
    End Sub

    ' Point of sale (Form67): a bill whose receipt goes straight to a printer the system lacks (bas238 "1", bas575), so
    ' that the print fails once the bill is saved, is not saved a second time when the user saves again through the
    ' save menu item (the save label stays off after the failed print).
    <Fact>
    Public Sub APointOfSale67BillWhosePrintFailsIsNotSavedTwice()
        Dim kept = {bas238, bas575, bas16, bas585, bas650, bas137, bas576, bas581, reselbox, bas653}
        bas238 = "1" : bas575 = "g1 no such printer" : bas16 = "0" : bas585 = "" : bas650 = "" : bas137 = ""
        bas576 = "1" : bas581 = "" : bas653 = "0" : bas652 = "67"
        reselbox = CStr(Rows("select * from drarador026").First()("taa01"))
        Try
            Dim pos = CType(Open("Form67", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401")), Form67)
            Assert.True(pos IsNot Nothing, String.Join(" // ", boxes.Texts))
            Dim lines = Rows("select * from bill2 where bill31 = '1'").Count
            pos.Add_new_item("B23S")
            Application.DoEvents()
            pos.TextBox5.Text = pos.Label13.Text
            Raise(pos.TextBox5, "OnLeave")
            Raise(pos.Label34, "OnClick")
            Assert.True(Rows("select * from bill2 where bill31 = '1'").Count = lines + 1, "not saved: " & String.Join(" // ", boxes.Texts))
            pos.ToolStripMenuItem2.PerformClick()
            Application.DoEvents()
            Assert.True(Rows("select * from bill2 where bill31 = '1'").Count = lines + 1, String.Join(" // ", boxes.Texts))
        Finally
            bas238 = kept(0) : bas575 = kept(1) : bas16 = kept(2) : bas585 = kept(3) : bas650 = kept(4) : bas137 = kept(5)
            bas576 = kept(6) : bas581 = kept(7) : reselbox = kept(8) : bas653 = kept(9)
        End Try
    End Sub

    ' Point of sale (Form67): Delete on a new bill, one with no saved rows, deletes nothing and reports nothing after
    ' its question (it reported a failure of its clean-up, or a deletion that did not take place).
    <Fact>
    Public Sub APointOfSale67NewBillDeletedShowsOnlyTheQuestion()
        Dim kept = {reselbox}
        bas652 = "67"
        reselbox = CStr(Rows("select * from drarador026").First()("taa01"))
        Try
            Dim pos = CType(Open("Form67", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401")), Form67)
            Assert.True(pos IsNot Nothing, String.Join(" // ", boxes.Texts))
            boxes.Texts.Clear()
            Raise(pos.Label36, "OnClick")
            Assert.True(boxes.Texts.Count = 1, String.Join(" // ", boxes.Texts))
        Finally
            reselbox = kept(0)
        End Try
    End Sub

    ' Point of sale (Form67): a click on the screen's empty space keeps the item buttons its items panel (PanelEx2) shows
    ' (the panel was emptied by the handlers that the screen's own click also runs).
    <Fact>
    Public Sub APointOfSale67KeepsItsItemButtonsOnAClickBesideThem()
        Dim kept = {reselbox}
        bas652 = "67"
        reselbox = CStr(Rows("select * from drarador026").First()("taa01"))
        Try
            Dim pos = CType(Open("Form67", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401")), Form67)
            Assert.True(pos IsNot Nothing, String.Join(" // ", boxes.Texts))
            pos.PanelEx2.Controls.Add(New Button With {.Text = "g1 قلم"})
            Raise(pos, "OnClick")
            Assert.Equal(1, pos.PanelEx2.Controls.Count)
        Finally
            reselbox = kept(0)
        End Try
    End Sub

    ' Point of sale, the restaurant's (Form37): the same click beside its item buttons keeps them.
    <Fact>
    Public Sub APointOfSale37KeepsItsItemButtonsOnAClickBesideThem()
        Dim kept = {reselbox}
        Try
            Dim pos = PointOfSale()
            pos.PanelEx2.Controls.Add(New Button With {.Text = "g1 قلم"})
            Raise(pos, "OnClick")
            Assert.Equal(1, pos.PanelEx2.Controls.Count)
        Finally
            reselbox = kept(0)
        End Try
    End Sub

    ' The point of sale (Form37, bas652 "37") opened from its menu, the first branch its default (reselbox).
    Private Function PointOfSale() As Form37
        bas652 = "37" : reselbox = CStr(Rows("select * from drarador026").First()("taa01"))
        Dim pos = CType(Open("Form37", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401")), Form37)
        Assert.True(pos IsNot Nothing, String.Join(" // ", boxes.Texts))
        Return pos
    End Function

    ' Scans an item's code into the point of sale (TextBox1, then its add).
    Private Shared Sub Scan(pos As Form37, code As String)
        pos.TextBox1.Text = code
        pos.add_new_item()
        Application.DoEvents()
    End Sub
End Class
