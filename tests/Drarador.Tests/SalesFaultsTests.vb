Imports System.Data.SqlClient
Imports System.Reflection

' Sales invoices and the point of sale through the program's own screens: the payment kind of a new
' invoice and order, the journal rows of a deleted invoice, the VAT of an edited VAT invoice (Form103), the customer
' typed in full in Form103 and the point of sale's default branch under the English interface. The company gets its
' own accounts (34xx) and item (B34S, VAT 15) made through the chart of accounts and the items directory; the invoice
' options the screens read are set as the options screen (Form72) sets them. The VAT of a VAT invoice edited twice,
' the customer typed in full in form253, an earlier form253 sale picked by name and the goods-delivery account (4301)
' of a deleted delivery order. In Form103
' the amount due typed, a line after a blank row (also in Form251 and Form263) and bundles (B34J, B34K) picked with an
' item and the item's stock panel with a store without an English name. The industrial sales invoice (Form130) saved
' again, with a mistyped rate and its line's options after a header click. The store check of Form115 and Form263
' (Chek_store). The profit stored for an order's
' (Form143) line in a second unit, an order's remaining amount typed with the divisor discount and the layout an order
' prints on. A sales return's (Form176) line profit in a second unit and its net with VAT. Bundles picked with an item
' in Form251 too, and an item picked after a bundle in Form263. The customer card (Form247) saved again keeps what its
' first save wrote.
<Collection("program")>
Public Class SalesFaultsTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly before As List(Of Form)
    Private ReadOnly boxes As MessageBoxes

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
        For Each a In {"3401|مبيعات ب34|متاجرة|6", "3402|زبون ب34|ميزانية|7", "3404|صندوق ب34|ميزانية|8", "3405|ضريبة ب34|ميزانية|8", "4301|تسليم ب43|متاجرة|6"}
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
        If Rows("select * from treetable1 where mnumber = 'B34S'").Count = 0 Then
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
            Application.DoEvents()
            Tool(card, "ToolStripButton6").PerformClick()
            Ctl(Of TextBox)(card, "TextBox19").Text = "B34S" : Ctl(Of TextBox)(card, "TextBox18").Text = "قلم ب34"
            Ctl(Of TextBox)(card, "TextBox6").Text = "10"
            For Each vat In {"TextBox38", "TextBox43", "TextBox54", "TextBox55"}
                Ctl(Of TextBox)(card, vat).Text = "15"
            Next
            Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
        End If
        ' The base currency, the invoice options' sales, cash-box and VAT accounts, the point of sale's and the sale of a quantity run out
        ' (bas417), as Form10 and Form72 save them; the user's saved settings are taken again afterwards.
        If bas42 = "" Then bas42 = CStr(Rows("select * from currency").First()("cname"))
        m_sel = Acc("3401") : m_sdis_s = Acc("3401") : m_tran_s = Acc("3401") : d_payment = Acc("3404") : selbox = Acc("3404")
        bas38 = Acc("3405") : bas417 = "1" : bas183 = Acc("3401") : bas162 = Acc("3404") : bas163 = Acc("3401")
        boxes.Texts.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramFixture.CloseOpened(before)
        Using options As New Form72
            options.Lod_vale1(user_name)
        End Using
        boxes.Dispose()
    End Sub

    ' A new sales invoice (Form263) and a new order (Form143) start on the cash kind, a new company's default (selw),
    ' and the invoice saved so posts a balanced journal.
    <Fact>
    Public Sub ANewInvoiceAndOrderStartOnThePaymentKind()
        Dim order = Open("Form143", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0409"))
        Assert.Contains(Ctl(Of ComboBox)(order, "ComboBox1").Text, {"نقدي", "Cash"})
        Dim inv = Invoice("0")
        Assert.Contains(Ctl(Of ComboBox)(inv, "ComboBox1").Text, {"نقدي", "Cash"})
        Line(inv, "B34S", "2")
        Dim rowsOf = Journal(Save(inv))
        Assert.True(rowsOf.Count > 0, String.Join(" // ", boxes.Texts))
        Assert.Equal(rowsOf.Sum(Function(r) Val(r("debt"))), rowsOf.Sum(Function(r) Val(r("credit"))))
    End Sub

    ' A sales invoice (Form263) brought back and deleted leaves no journal (daily) rows.
    <Fact>
    Public Sub ADeletedInvoiceLeavesNoJournalRows()
        Dim inv = Invoice("0")
        Line(inv, "B34S", "1")
        Dim number = Save(inv)
        Assert.NotEmpty(Journal(number))
        BringBack(inv, number)
        Tool(inv, "ToolStripButton3").PerformClick()
        Application.DoEvents()
        Assert.True(Journal(number).Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A VAT invoice (Form103) brought back and edited keeps its VAT in the VAT account and a balanced journal.
    <Fact>
    Public Sub AnEditedVatInvoiceKeepsItsVat()
        Dim inv = Invoice("1")
        Ctl(Of ComboBox)(inv, "ComboBox21").SelectedIndex = 3
        Line(inv, "B34S", "2")
        Dim number = Save(inv)
        BringBack(inv, number)
        Line(inv, "B34S", "4", 0)
        Save(inv)
        Dim vat = Rows("select * from " & Modify_table(Modify_table(Modify_table(Acc("3405"))))).Where(Function(r) Val(r("bnumber")) = number).ToList()
        Assert.Equal(Math.Round(40 - 40 / 1.15, 2), Math.Round(vat.Sum(Function(r) Val(r("credit"))), 2))
        Dim rowsOf = Journal(number)
        Assert.Equal(Math.Round(rowsOf.Sum(Function(r) Val(r("debt"))), 2), Math.Round(rowsOf.Sum(Function(r) Val(r("credit"))), 2))
    End Sub

    ' A customer typed in full in the VAT invoice (Form103) and left is kept, with no message.
    <Fact>
    Public Sub ACustomerTypedInFullIsKeptInTheVatInvoice()
        Dim inv = Invoice("1")
        Dim customer = Ctl(Of TextBox)(inv, "TextBox20")
        customer.Text = Acc("3402")
        Raise(customer, "OnLeave")
        Assert.Equal(Acc("3402"), Ctl(Of TextBox)(inv, "TextBox2").Text)
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A VAT invoice (Form103) edited twice keeps only the last edit's VAT in the VAT account.
    <Fact>
    Public Sub AVatInvoiceEditedTwiceKeepsOnlyItsLastVat()
        Dim inv = Invoice("1")
        Ctl(Of ComboBox)(inv, "ComboBox21").SelectedIndex = 3
        Line(inv, "B34S", "2")
        Dim number = Save(inv)
        For Each quantity In {"4", "3"}
            BringBack(inv, number)
            Line(inv, "B34S", quantity, 0)
            Save(inv)
        Next
        Dim vat = Rows("select * from " & Modify_table(Modify_table(Modify_table(Acc("3405"))))).Where(Function(r) Val(r("bnumber")) = number).ToList()
        Assert.Equal(Math.Round(30 - 30 / 1.15, 2), Math.Round(vat.Sum(Function(r) Val(r("credit"))), 2))
    End Sub

    ' A customer typed in full in form253 (the sales invoice of Form10's CheckBox11, bas750 "1") and left is kept, with no
    ' message.
    <Fact>
    Public Sub ACustomerTypedInFullIsKeptInForm253()
        bas750 = "1" : bas653 = "0" : bas785 = "0"
        Dim inv = Open("form253", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0402"))
        Dim customer = Ctl(Of TextBox)(inv, "TextBox20")
        customer.Text = Acc("3402")
        Raise(customer, "OnLeave")
        Assert.Equal(Acc("3402"), Ctl(Of TextBox)(inv, "TextBox2").Text)
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A cash customer's earlier form253 invoice (mobile TextBox43, name TextBox44) found by part of the name and picked
    ' in the result list (ListView7, a sales row of seven columns): the mobile is filled in, with no message.
    <Fact>
    Public Sub AnEarlierSaleFoundByNameFillsTheCustomerInForm253()
        bas750 = "1" : bas653 = "0" : bas785 = "0"
        Dim inv = Open("form253", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0402"))
        Ctl(Of TextBox)(inv, "TextBox43").Text = "0933444555"
        Ctl(Of TextBox)(inv, "TextBox44").Text = "زبون نقدي ب34"
        Picked(inv, "B34S")
        Save(inv)
        Ctl(Of TextBox)(inv, "TextBox43").Text = ""
        Ctl(Of TextBox)(inv, "TextBox44").Text = "نقدي ب3"
        Dim list = Ctl(Of ListView)(inv, "ListView7")
        list.Items(0).Selected = True
        boxes.Texts.Clear()
        Raise(list, "OnDoubleClick")
        Assert.Equal("0933444555", Ctl(Of TextBox)(inv, "TextBox43").Text)
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A delivery-order sales invoice (Form263) brought back and deleted leaves no rows in the goods-delivery account
    ' (bas249, as Form72 saves it).
    <Fact>
    Public Sub ADeletedDeliveryOrderLeavesNoGoodsDeliveryRows()
        bas249 = Acc("4301")
        Dim inv = Invoice("0")
        Ctl(Of ComboBox)(inv, "ComboBox14").Text = "أمر تسليم"
        Ctl(Of TextBox)(inv, "TextBox12").Text = "0933111222"
        Line(inv, "B34S", "1")
        Dim number = Save(inv)
        Dim delivered = Function() Rows("select * from " & Modify_table(Modify_table(Modify_table(bas249)))).Where(Function(r) Val(r("bnumber")) = number).ToList()
        Assert.True(delivered().Count > 0, String.Join(" // ", boxes.Texts))
        BringBack(inv, number)
        Tool(inv, "ToolStripButton3").PerformClick()
        Application.DoEvents()
        Assert.True(delivered().Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' A delivery-order sales invoice (Form263) brought back and edited keeps its goods-delivery rows (bas249)
    ' under its own number.
    <Fact>
    Public Sub AnEditedDeliveryOrderKeepsItsGoodsDeliveryRowsUnderItsNumber()
        bas249 = Acc("4301")
        Dim inv = Invoice("0")
        Ctl(Of ComboBox)(inv, "ComboBox14").Text = "أمر تسليم"
        Ctl(Of TextBox)(inv, "TextBox12").Text = "0933111222"
        Line(inv, "B34S", "1")
        Dim number = Save(inv)
        BringBack(inv, number)
        Line(inv, "B34S", "2", 0)
        Save(inv)
        Dim delivered = Rows("select * from " & Modify_table(Modify_table(Modify_table(bas249)))).Where(Function(r) Val(r("bnumber")) = number).ToList()
        Assert.True(delivered.Count > 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' The point of sale (Form67) with its default branch stored by its English name, as the invoice options offer it
    ' under the English interface: the branch boxes are filled and saving a bill does not close the screen.
    <Fact>
    Public Sub ThePointOfSaleFindsTheDefaultBranchByItsEnglishName()
        Dim branch = Rows("select * from drarador026").First()
        Dim was = {reselbox, bas652}
        reselbox = CStr(branch("taa02")) : bas652 = "67"
        Try
            Dim pos = Open("Form67", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0401"))
            Assert.Equal(CStr(branch("taa01")), Tool(pos, "ToolStripComboBox1").Text)
            Assert.Equal(CStr(branch("taa02")), Tool(pos, "ToolStripComboBox2").Text)
            Raise(Ctl(Of Label)(pos, "Label34"), "OnClick")
            Assert.DoesNotContain("لا يوجد لديك فرع افتراضي الرجاء ضبط خيارات الفواتير", boxes.Texts)
            Assert.False(pos.IsDisposed)
        Finally
            reselbox = was(0) : bas652 = was(1)
        End Try
    End Sub

    ' An item saved from the items directory's (Form62) item page as it opens, without New (its limit boxes empty),
    ' then sold in a sales invoice (Form263) with the stock check on (bas417 "0"): the save shows no conversion message.
    <Fact>
    Public Sub AnItemSavedWithEmptyLimitsIsSoldWithoutAConversionMessage()
        If Rows("select * from treetable1 where mnumber = 'L47'").Count = 0 Then
            Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
            Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
            Application.DoEvents()
            Ctl(Of RadioButton)(card, "RadioButton1").Checked = True
            Ctl(Of TextBox)(card, "TextBox19").Text = "L47" : Ctl(Of TextBox)(card, "TextBox18").Text = "مسطرة ل47"
            Ctl(Of TextBox)(card, "TextBox6").Text = "5"
            Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
            Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
            Tool(card, "ToolStripButton7").PerformClick()
            card.Close()
        End If
        Dim inv = Invoice("0")
        Line(inv, "L47", "1")
        bas417 = "0"
        Tool(inv, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        Assert.False(boxes.Texts.Any(Function(t) t.Contains("'Decimal'")), String.Join(" // ", boxes.Texts))
    End Sub

    ' The VAT invoice (Form103) with the amount due typed (bas738 "2", as Form72 saves it): an amount under the total
    ' gives the difference as the flat discount (TextBox6) and stays as typed.
    <Fact>
    Public Sub AnAmountDueTypedUnderTheTotalGivesItsDiscount()
        Dim inv = Invoice("1")
        Line(inv, "B34S", "2")
        bas738 = "2"
        Dim total = Val(Ctl(Of TextBox)(inv, "TextBox41").Text)
        Dim due = Ctl(Of TextBox)(inv, "TextBox17")
        Dim typed = CStr(total - 3)
        due.Text = ""
        For n = 1 To typed.Length
            due.Text = typed.Substring(0, n)
            Application.DoEvents()
        Next
        Assert.Equal(3.0, Val(Ctl(Of TextBox)(inv, "TextBox6").Text))
        Assert.Equal(total - 3, Val(due.Text))
    End Sub

    ' A VAT invoice's (Form103) line typed after a blank row counts in the total (Label22, without the VAT), as the line
    ' before it: three pieces at 10.
    <Fact>
    Public Sub ALineAfterABlankRowCountsInTheTotal()
        Dim inv = Invoice("1")
        Line(inv, "B34S", "1")
        Line(inv, "B34S", "2", 2)
        Assert.Equal(Math.Round(30 / 1.15, 2), Math.Round(Val(Ctl(Of Label)(inv, "Label22").Text), 2))
    End Sub

    ' The same in the sales invoice of the invoice options' second VAT layout (Form251, bas653 and bas785 "1", as Form10
    ' and Form72 save them).
    <Fact>
    Public Sub ALineAfterABlankRowCountsInForm251sTotal()
        Dim inv = Invoice("1", True)
        Line(inv, "B34S", "1")
        Line(inv, "B34S", "2", 2)
        Assert.Equal(Math.Round(30 / 1.15, 2), Math.Round(Val(Ctl(Of Label)(inv, "Label22").Text), 2))
    End Sub

    ' A cost centre typed with an apostrophe into Form251's box (ComboBox19, in the Arabic layout) is added to the cost
    ' centres as typed when the invoice is saved (Mklfa's insert had the name spliced into its text and failed).
    <Fact>
    Public Sub ACostCentreWithAnApostropheIsAddedByForm251sSave()
        Dim was = close_lan
        close_lan = "1"
        Try
            Dim inv = Invoice("1", True)
            Line(inv, "B34S", "1")
            Ctl(Of ComboBox)(inv, "ComboBox19").Text = "B34 O'Neil"
            Save(inv)
        Finally
            close_lan = was
        End Try
        Assert.True(Rows("select * from mklfa where mklfa2 = @p0", "B34 O'Neil").Count = 1, String.Join(" // ", boxes.Texts))
    End Sub

    ' A sales invoice's (Form263) line typed after a blank row counts in the total (Label22), as the line before it:
    ' three pieces at 10.
    <Fact>
    Public Sub ALineAfterABlankRowCountsInTheSalesInvoicesTotal()
        Dim inv = Invoice("0")
        Line(inv, "B34S", "1")
        Line(inv, "B34S", "2", 2)
        Assert.Equal(30.0, Val(Ctl(Of Label)(inv, "Label22").Text))
    End Sub

    ' A bundle (B34K, two parts) picked before an item in the sales invoice's (Form263) multiple pick: the item gets
    ' its own line after the bundle's parts.
    <Fact>
    Public Sub AnItemPickedAfterABundleKeepsTheBundlesParts()
        Item("B34T", "ممحاة ب34")
        Item("B34K", "طقم ب34 ب", "B34S", "B34T")
        boxes.Texts.Clear()
        Dim inv = Invoice("0")
        Assert.Equal({"B34S", "B34S", "B34T", "B34S", ""}, Picked(inv, "B34S", "B34K", "B34S"))
    End Sub

    ' Bundles (assembled items of the items directory, Form62) picked with an item in the VAT invoice's (Form103)
    ' multiple pick (ToolStripMenuItem33, the ticked rows, Button1; bas760 "1" lists a bundle's parts): a one-part
    ' bundle, a two-part bundle and the item each get their own lines, with no message.
    <Fact>
    Public Sub PickedBundlesAndAnItemEachGetTheirOwnLines()
        Item("B34T", "ممحاة ب34")
        Item("B34J", "طقم ب34 أ", "B34S")
        Item("B34K", "طقم ب34 ب", "B34S", "B34T")
        boxes.Texts.Clear()
        Dim inv = Invoice("1")
        Assert.Equal({"B34S", "B34S", "B34T", "B34S", ""}, Picked(inv, "B34J", "B34K", "B34S"))
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' The same picks in Form251's multiple pick (the sales invoice of bas653 and bas785 "1", as Form10 and Form72 save
    ' them): the item after the two-part bundle gets its own line and does not take the bundle's second part's.
    <Fact>
    Public Sub PickedBundlesAndAnItemEachGetTheirOwnLinesInForm251()
        Item("B34T", "ممحاة ب34")
        Item("B34J", "طقم ب34 أ", "B34S")
        Item("B34K", "طقم ب34 ب", "B34S", "B34T")
        boxes.Texts.Clear()
        Dim inv = Invoice("1", True)
        Assert.Equal({"B34S", "B34S", "B34T", "B34S", ""}, Picked(inv, "B34J", "B34K", "B34S"))
        Assert.True(boxes.Texts.Count = 0, String.Join(" // ", boxes.Texts))
    End Sub

    ' An industrial sales invoice (Form130) opened by its number, as the account statement opens it, and saved again
    ' keeps one set of journal (daily) rows.
    <Fact>
    Public Sub AnIndustrialInvoiceSavedAgainKeepsOneJournal()
        Dim inv = Industrial("")
        Curtain(inv)
        Tool(inv, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        Dim bill = Tool(inv, "ToolStripTextBox1").Text
        Dim journal = Function() Rows("select * from daily where daily7 = 'i22' and daily8 = @p0", bill).Count
        Dim saved = journal()
        Assert.True(saved > 0, String.Join(" // ", boxes.Texts))
        kindd2 = Ctl(Of ComboBox)(inv, "ComboBox5").Text
        Dim again = Industrial(bill)
        Tool(again, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        Assert.True(saved = journal(), saved & " then " & journal() & ": " & String.Join(" // ", boxes.Texts))
    End Sub

    ' An industrial sales invoice (Form130) in another currency with its rate mistyped (3..75) is not saved at all: no
    ' history or line row is written before the save stops.
    <Fact>
    Public Sub AnIndustrialInvoiceWithAMistypedRateWritesNothing()
        Dim inv = Industrial("")
        Curtain(inv)
        Ctl(Of ComboBox)(inv, "ComboBox3").Text = bas42 & " 2"
        Ctl(Of TextBox)(inv, "TextBox1").Text = "3..75"
        Dim before = {Rows("select * from history").Count, Rows("select * from drarador36").Count}
        Tool(inv, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        Assert.Equal(before, {Rows("select * from history").Count, Rows("select * from drarador36").Count})
    End Sub

    ' An industrial sales invoice's (Form130) two lines clicked, then a click on the code column's header, then a click
    ' on the line of B1301: that line still has one options row (drarador028), as the lines keep their places (the
    ' header click sorted them, and the click stored a second row for B1301 under its new place).
    <Fact>
    Public Sub AnIndustrialInvoicesLineKeepsItsOptionsAfterAHeaderClick()
        Dim inv = Industrial("")
        Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
        Dim mouseUp = Sub(row As DataGridViewRow)
                          g.CurrentCell = row.Cells("Column1")
                          g.GetType().GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(MouseEventArgs)}, Nothing).Invoke(g, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                          Application.DoEvents()
                      End Sub
        Try
            For Each c In {"0|B1302", "1|B1301"}
                Dim row = g.Rows(CInt(c.Split("|"c)(0)))
                row.Cells("Column1").Value = c.Split("|"c)(1) : row.Cells("Column2").Value = "ستارة ب130" : row.Cells("Column22").Value = "1"
                mouseUp(row)
            Next
            Dim header = g.Columns("Column1").Index
            g.GetType().GetMethod("OnColumnHeaderMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellMouseEventArgs(header, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
            Application.DoEvents()
            mouseUp(g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Column1").Value) = "B1301"))
            Assert.True(Rows("select * from drarador028 where taa01 = 'B1301'").Count = 1, String.Join(" // ", boxes.Texts))
        Finally
            Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("delete from drarador028 where taa01 in ('B1301', 'B1302')", cn)
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub

    ' A VAT sales invoice's (Form103) line of B34S while a store has no English name (sname1 NULL): the item's stock
    ' panel (ListView4) stops at that store and its message is shown (it stopped with no word).
    <Fact>
    Public Sub TheItemsStockPanelShowsWhyItStopped()
        Dim exec = Sub(sql As String)
                       Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
                           cn.Open()
                           cmd.ExecuteNonQuery()
                       End Using
                   End Sub
        exec("insert into stores1 (snumber, sname, sdef) values ('9976', 'مستودع ب76', '0')")
        Try
            Dim inv = Invoice("1")
            boxes.Texts.Clear()
            Line(inv, "B34S", "1")
            Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
            g.CurrentCell = g.Rows(0).Cells("Column2")
            g.GetType().GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Application.DoEvents()
            Assert.True(boxes.Texts.Any(Function(t) t.Contains("DBNull")), String.Join(" // ", boxes.Texts))
        Finally
            exec("delete from stores1 where snumber = '9976'")
        End Try
    End Sub

    ' The store check (Chek_store) of the purchase invoice (Form115) and of the sales invoice (Form263): a line whose
    ' store (Column11) is no store gets the invoice's store; its tax rate (Form115's Column21) or total (Form263's
    ' Column10) stays (the check read and overwrote those columns).
    <Fact>
    Public Sub TheStoreCheckSetsTheLinesStore()
        For Each screen In {"Form115|Column21", "Form263|Column10"}
            Dim p = screen.Split("|"c)
            Dim inv = If(p(0) = "Form263", Invoice("0"), Open("Form115", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0405")))
            Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
            g.Rows(0).Cells(p(1)).Value = "15"
            g.Rows(0).Cells("Column11").Value = "لا مستودع ب34"
            inv.GetType().GetField("cr11", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(inv, 0)
            inv.GetType().GetMethod("Chek_store").Invoke(inv, Nothing)
            Assert.Equal("15", CStr(g.Rows(0).Cells(p(1)).Value))
            Assert.Equal(Ctl(Of ComboBox)(inv, "ComboBox2").Text.Trim, CStr(g.Rows(0).Cells("Column11").Value))
            inv.Close()
        Next
    End Sub

    ' An order (Form143) line sold in the item's second unit (a box of 12, B34W, typed by the box's code B34X) stores the
    ' line's profit in that unit: with no cost yet, its price times the quantity (it stored the price / 12).
    <Fact>
    Public Sub AnOrderLineInTheSecondUnitStoresItsProfit()
        UnitItem("B34W", "قلم علبة ب34", "قطعة", "علبة", "B34X", "12")
        Dim order = Open("Form143", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0409"))
        Dim g = Ctl(Of DataGridView)(order, "DataGridView1")
        Line(order, "B34X", "1")
        Assert.Equal("علبة", g.Rows(0).Cells("Column4").Value & "")
        Dim price = Val(g.Rows(0).Cells("Column9").Value)
        Assert.True(price > 0, "no price: " & String.Join(" // ", boxes.Texts))
        Tool(order, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        If Ctl(Of GroupBox)(order, "GroupBox22").Visible Then Ctl(Of Button)(order, "Button8").PerformClick()
        Application.DoEvents()
        Dim saved = Rows("select * from billt where amo1 = @p0", "B34X")
        Assert.True(saved.Count = 1, saved.Count & " rows: " & String.Join(" // ", boxes.Texts))
        Assert.Equal(price, Val(saved.Single()("profit")))
    End Sub

    ' A sales return (Form176) of a line in the second unit (a box of 12) stores the line's profit per box, as the order
    ' does: with no cost yet the whole price. The price was divided by the unit's 12 while the cost was multiplied.
    <Fact>
    Public Sub AReturnLineInTheSecondUnitStoresItsProfit()
        UnitItem("B34W", "قلم علبة ب34", "قطعة", "علبة", "B34X", "12")
        Dim ret = SalesReturn()
        Dim g = Ctl(Of DataGridView)(ret, "DataGridView1")
        Line(ret, "B34X", "1")
        Assert.Equal("علبة", g.Rows(0).Cells("Column4").Value & "")
        Dim price = Val(g.Rows(0).Cells("Column9").Value)
        Assert.True(price > 0, "no price: " & String.Join(" // ", boxes.Texts))
        Tool(ret, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        Dim saved = Rows("select * from bill3 where amo1 = @p0", "B34X")
        Assert.True(saved.Count = 1, saved.Count & " rows: " & String.Join(" // ", boxes.Texts))
        Assert.Equal(price, Val(saved.Single()("profit")))
    End Sub

    ' A VAT sales return (Form176) with no sale type (ComboBox21 emptied): its net with VAT (TextBox41) is the net
    ' (Label26) plus the VAT of the same count (Label25); it took the VAT label of the count before.
    <Fact>
    Public Sub AReturnsNetWithVatTakesItsOwnVat()
        bas653 = "1"
        Dim ret = SalesReturn()
        Ctl(Of ComboBox)(ret, "ComboBox21").Text = ""
        Line(ret, "B34S", "2")
        Dim vat = Val(Ctl(Of Label)(ret, "Label25").Text)
        Assert.True(vat > 0, "no VAT: " & String.Join(" // ", boxes.Texts))
        Assert.Equal(Val(Ctl(Of Label)(ret, "Label26").Text) + vat, Val(Ctl(Of TextBox)(ret, "TextBox41").Text))
    End Sub

    ' An order (Form143) with the divisor discount (RadioButton4, TextBox18 2) and the remaining amount typed (TextBox17):
    ' the paid box (TextBox6) takes what is left after the discount and the remaining stays as typed. The paid box's
    ' handler wrote the remaining back without the discount, and the two handlers fed each other until the stack ran out.
    <Fact>
    Public Sub AnOrderWithTheDivisorDiscountKeepsTheRemainingTyped()
        UnitItem("B34W", "قلم علبة ب34", "قطعة", "علبة", "B34X", "12")
        Dim order = Open("Form143", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0409"))
        Line(order, "B34W", "2")
        Ctl(Of RadioButton)(order, "RadioButton4").Checked = True
        Ctl(Of TextBox)(order, "TextBox18").Text = "2"
        Application.DoEvents()
        Dim l = Function(n As String) Val(Ctl(Of Label)(order, n).Text)
        Ctl(Of TextBox)(order, "TextBox17").Text = "3"
        Application.DoEvents()
        Assert.Equal("3", Ctl(Of TextBox)(order, "TextBox17").Text)
        Dim left = l("Label22") - l("Label23") - (l("Label33") - l("Label33") / 2) - 3 + If(bas37 = "1", l("Label25"), 0)
        Assert.True(l("Label22") > 0 And left = Val(Ctl(Of TextBox)(order, "TextBox6").Text), left & " / " & Ctl(Of TextBox)(order, "TextBox6").Text & ": " & String.Join(" // ", boxes.Texts))
    End Sub

    ' An order (Form143) saved, brought back (Last) and printed with its columns as the invoice options show them goes
    ' to the layout of those columns: without the extra price column (Column11) Report40, without the code column
    ' (Column1) Report77. The first layout's test held whenever the code and name columns showed, and Report77's name
    ' was mistyped. The item name choice (bas136) is empty, as a new company has it until its invoice options are
    ' saved (the print stopped on 'Conversion from string "" to type 'Double'').
    <Fact>
    Public Sub AnOrderPrintsOnTheLayoutOfItsColumns()
        bas136 = ""
        Dim order = Open("Form143", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0409"))
        Line(order, "B34S", "1")
        Tool(order, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        If Ctl(Of GroupBox)(order, "GroupBox22").Visible Then Ctl(Of Button)(order, "Button8").PerformClick()
        Tool(order, "ToolStripButton9").PerformClick()
        Application.DoEvents()
        Dim g = Ctl(Of DataGridView)(order, "DataGridView1")
        g.CurrentCell = g.Rows(0).Cells("Column3")
        Dim layout = Function(hidden As String()) As String
                         For i = 1 To 15
                             g.Columns("Column" & i).Visible = Not hidden.Contains("Column" & i)
                         Next
                         Using New PrintDialogs
                             Dim preview = Open("Form76", Sub() CType(Tool(order, "ToolStripSplitButton1"), ToolStripSplitButton).PerformButtonClick())
                             Assert.True(preview IsNot Nothing, String.Join(" // ", boxes.Texts))
                             Dim viewer As Object = Ctl(Of Control)(preview, "ReportViewer1")
                             Return CStr(viewer.LocalReport.ReportPath)
                         End Using
                     End Function
        Assert.EndsWith("Report40.rdlc", layout({"Column5", "Column6", "Column11", "Column12", "Column13", "Column14", "Column15"}))
        Assert.EndsWith("Report77.rdlc", layout({"Column1", "Column5", "Column6", "Column12", "Column13", "Column14", "Column15"}))
    End Sub

    ' The customer card (Form247) opened from the sales invoice (ButtonX2): a card saved, brought back by its number and
    ' saved again with its VAT number keeps what its first save wrote in taa25.
    <Fact>
    Public Sub ACustomerCardSavedAgainKeepsItsColumns()
        Dim inv = Invoice("0")
        Dim card = Open("Form247", Sub() ProgramFixture.Click(inv, "ButtonX2"))
        Ctl(Of TextBox)(card, "TextBox2").Text = "عميل ب247"
        Ctl(Of TextBox)(card, "TextBox3").Text = "512345247"
        ProgramFixture.Click(card, "ButtonX2")
        Dim saved = Rows("select * from drarador49 where taa05 = @p0", "عميل ب247").Single()
        BringBack(card, CInt(saved("taa01")))
        Ctl(Of TextBox)(card, "TextBox4").Text = "300247"
        ProgramFixture.Click(card, "ButtonX2")
        Dim again = Rows("select * from drarador49 where taa05 = @p0", "عميل ب247").Single()
        Assert.Equal("300247", CStr(again("taa11")))
        Assert.Equal(CStr(saved("taa25")), CStr(again("taa25")))
    End Sub

    ' An item made in the items directory (Form62) as Item makes one, its first unit unit1 and a second unit of sub1
    ' pieces under its own code (units made as the units screen, Form194, saves them).
    Private Sub UnitItem(code As String, name As String, unit1 As String, unit2 As String, code2 As String, sub1 As String)
        If Rows("select * from treetable1 where mnumber = @p0", code).Count > 0 Then Return
        For Each u In {unit1, unit2}
            If Rows("select * from unites where uname = @p0", u).Count = 0 Then
                Call New Form194().insert_record001("unites", CStr(Rows("select * from unites").Count + 1), u, u, ProgramFixture.User, "", "", "")
            End If
        Next
        Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
        Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
        Application.DoEvents()
        Tool(card, "ToolStripButton6").PerformClick()
        Ctl(Of TextBox)(card, "TextBox19").Text = code : Ctl(Of TextBox)(card, "TextBox18").Text = name
        Ctl(Of TextBox)(card, "TextBox6").Text = "10"
        Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
        Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
        Ctl(Of ComboBox)(card, "ComboBox1").Text = unit1 : Ctl(Of ComboBox)(card, "ComboBox3").Text = unit2
        Ctl(Of TextBox)(card, "TextBox21").Text = code2 : Ctl(Of TextBox)(card, "TextBox14").Text = sub1
        Tool(card, "ToolStripButton7").PerformClick()
        card.Close()
    End Sub

    ' Form130 shown as the account statement shows it, with the invoice number handed over in number ("" for a new one);
    ' its keyboard option (bas13) on the first input language while it loads, the only one this machine has.
    Private Function Industrial(bill As String) As Form
        number = bill
        Dim keyboard = bas13
        bas13 = 0
        Dim inv = Open("Form130", Sub()
                                      Dim f As New Form130
                                      f.Show()
                                  End Sub)
        bas13 = keyboard
        Assert.True(inv IsNot Nothing AndAlso Not inv.IsDisposed, "the invoice closed: " & String.Join(" // ", boxes.Texts))
        Return inv
    End Function

    ' One curtain line of 1 x 1 at 100 on the first row of Form130's grid.
    Private Shared Sub Curtain(inv As Form)
        Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
        For Each c In {"Column1|B130", "Column2|ستارة ب130", "Column12|1", "Column13|1", "Column21|1", "Column7|100"}
            g.Rows(0).Cells(c.Split("|"c)(0)).Value = c.Split("|"c)(1)
        Next
    End Sub

    ' An item made in the items directory (Form62) as the constructor makes B34S, unless there; with parts, an assembled
    ' item (RadioButton2) whose parts (quantity 1, price 10) Form62's own insert_record_drarador009 lists, as its save
    ' does (in this run the parts page's rows are not saved).
    Private Sub Item(code As String, name As String, ParamArray parts As String())
        If Rows("select * from treetable1 where mnumber = @p0", code).Count > 0 Then Return
        Dim card = Open("Form62", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0202"))
        Ctl(Of TabControl)(card, "TabControl1").SelectedTab = Ctl(Of TabPage)(card, "TabPage3")
        Application.DoEvents()
        Tool(card, "ToolStripButton6").PerformClick()
        Ctl(Of TextBox)(card, "TextBox19").Text = code : Ctl(Of TextBox)(card, "TextBox18").Text = name
        Ctl(Of TextBox)(card, "TextBox6").Text = "10"
        Ctl(Of CheckBox)(card, "CheckBox7").Checked = True
        Ctl(Of ComboBox)(card, "ComboBox7").SelectedIndex = 0
        Ctl(Of RadioButton)(card, If(parts.Length > 0, "RadioButton2", "RadioButton1")).Checked = True
        Tool(card, "ToolStripButton7").PerformClick()
        For Each part In parts
            Dim args = New Object() {"drarador009", name & "  -" & code, name, code, part, Rows("select * from treetable1 where mnumber = @p0", part).Single()("mname"), "1", "", "10", "10"}.Concat(Enumerable.Repeat(CObj(""), 41)).ToArray()
            card.GetType().GetMethod("insert_record_drarador009").Invoke(card, args)
        Next
        card.Close()
    End Sub

    ' The sales invoice opened from its menu: Form263, or Form103 with VAT (bas653 "1", as Form10 saves it), or Form251
    ' of the second VAT layout (bas653 and bas785 "1", as Form10 and Form72 save them).
    Private Function Invoice(vat As String, Optional form251 As Boolean = False) As Form
        bas750 = "0" : bas653 = vat : bas785 = If(form251, "1", "0")
        Dim inv = Open(If(form251, "Form251", If(vat = "1", "Form103", "Form263")), Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0402"))
        Assert.True(inv IsNot Nothing AndAlso Not inv.IsDisposed, "the invoice closed: " & String.Join(" // ", boxes.Texts))
        Return inv
    End Function

    ' The codes ticked in the invoice's multiple pick (ToolStripMenuItem33, the ticked rows of DataGridView2, Button1;
    ' bas760 "1" lists a bundle's parts): the codes (Column1) of the invoice grid's first five rows.
    Private Shared Function Picked(inv As Form, ParamArray codes As String()) As String()
        bas760 = "1"
        Tool(inv, "ToolStripMenuItem33").PerformClick()
        Application.DoEvents()
        Dim picks = Ctl(Of DataGridView)(inv, "DataGridView2")
        picks.Rows.Add(codes.Length)
        For i = 0 To codes.Length - 1
            picks.Rows(i).Cells("Column54").Value = codes(i)
            picks.Rows(i).Cells(0).Value = True
        Next
        Ctl(Of Button)(inv, "Button1").PerformClick()
        Application.DoEvents()
        Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
        Return Enumerable.Range(0, 5).Select(Function(r) CStr(g.Rows(r).Cells("Column1").Value & "")).ToArray()
    End Function

    ' The sales return opened from its menu, its return, discount, transport and cash-box accounts (bas410 to bas413)
    ' linked as the invoice options save them.
    Private Function SalesReturn() As Form
        bas410 = Acc("3401") : bas411 = Acc("3401") : bas412 = Acc("3401") : bas413 = Acc("3404")
        Dim ret = Open("Form176", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0403"))
        Assert.True(ret IsNot Nothing AndAlso Not ret.IsDisposed, "the return closed: " & String.Join(" // ", boxes.Texts))
        Return ret
    End Function

    ' Types the item's code and the quantity into the invoice grid's row, as a user does.
    Private Shared Sub Line(inv As Form, code As String, quantity As String, Optional row As Integer = 0)
        Dim g = Ctl(Of DataGridView)(inv, "DataGridView1")
        For Each c In {"Column1|" & code, "Column3|" & quantity}
            Dim p = c.Split("|"c)
            g.CurrentCell = g.Rows(row).Cells(p(0))
            g.BeginEdit(True)
            g.EditingControl.Text = p(1)
            g.EndEdit()
            Application.DoEvents()
        Next
    End Sub

    ' Save, then the stock panel's confirmation (Button8) when the stock is short; the invoice's number.
    Private Shared Function Save(inv As Form) As Integer
        Tool(inv, "ToolStripButton2").PerformClick()
        Application.DoEvents()
        If Ctl(Of GroupBox)(inv, "GroupBox22").Visible Then Ctl(Of Button)(inv, "Button8").PerformClick()
        Application.DoEvents()
        Return Rows("select * from bill2").Max(Function(r) CInt(Val(r("bnumber"))))
    End Function

    ' The invoice of that number brought back by its number box, as Enter does.
    Private Shared Sub BringBack(inv As Form, number As Integer)
        Dim box = Tool(inv, "ToolStripTextBox1")
        box.Text = CStr(number)
        box.GetType().GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(box, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ' The sales journal rows (daily) of the invoice of that number.
    Private Shared Function Journal(number As Integer) As List(Of DataRow)
        Return Rows("select * from daily where daily7 in ('i1', 'i2', 'i18')").Where(Function(r) Val(r("daily8")) = number).ToList()
    End Function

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

    ' A sales invoice (Form263) with a salesman (ToolStripComboBox3): a line with a fixed commission of 5 (Column68 2,
    ' Column63 5) and a line with no commission basis (Column68 0) after it. The commission total (Label69, saved with
    ' the invoice) is the first line's 5; the second line took the first line's commission too.
    <Fact>
    Public Sub ALineWithoutCommissionAfterOneWithItAddsNoCommission()
        Dim inv = CType(Invoice("0"), Form263)
        Line(inv, "B34S", "1", 0)
        Line(inv, "B34S", "1", 1)
        Tool(inv, "ToolStripComboBox3").Text = "مندوب ب34"
        Dim g = inv.DataGridView1
        g.Rows(0).Cells("Column68").Value = "2" : g.Rows(0).Cells("Column63").Value = "5"
        g.Rows(1).Cells("Column68").Value = "0"
        g.CurrentCell = g.Rows(0).Cells("Column3")
        inv.Refdata()
        Application.DoEvents()
        Assert.True(Val(g.Rows(1).Cells("Column64").Value) = 0, g.Rows(1).Cells("Column64").Value & ": " & String.Join(" // ", boxes.Texts))
        Assert.Equal(5.0, Val(Ctl(Of Label)(inv, "Label69").Text))
    End Sub

    ' A sales invoice (Form263) whose cash discount box (TextBox6) is cleared, which leaves the amount due (TextBox17)
    ' as it was, then the amount due typed lower: the cash discount takes the difference. The typed amount was ignored.
    <Fact>
    Public Sub TheAmountDueTypedAfterTheCashDiscountClearedSetsTheDiscount()
        AmountDueSetsTheDiscount()
    End Sub

    ' The same with the discount on the invoice's total (bas738 "2"): the amount due 5 below the net gives a discount
    ' of 5, not -5.
    <Fact>
    Public Sub TheAmountDueTypedWithTheDiscountOnTheTotalSetsTheDiscount()
        Dim was = bas738
        bas738 = "2"
        Try
            AmountDueSetsTheDiscount()
        Finally
            bas738 = was
        End Try
    End Sub

    Private Sub AmountDueSetsTheDiscount()
        Dim inv = Invoice("0")
        Line(inv, "B34S", "2")
        Dim due = Ctl(Of TextBox)(inv, "TextBox17")
        Dim total = Val(due.Text)
        Assert.True(total > 5, due.Text & ": " & String.Join(" // ", boxes.Texts))
        Ctl(Of TextBox)(inv, "TextBox6").Text = ""
        Assert.Equal(total, Val(due.Text))
        due.Text = CStr(total - 5)
        Application.DoEvents()
        Assert.Equal(5.0, Val(Ctl(Of TextBox)(inv, "TextBox6").Text))
    End Sub
End Class
