Imports System.Data.SqlClient

' Purchase, stock and manufacturing jobs, each driven through its screen from Form1's menus.
<Collection("program")>
Public Class PurchaseStockTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' File > New database gives the company its default currency (fix_currency), the rate the invoices read.
    <Fact>
    Public Sub ANewCompanyHasItsDefaultCurrency()
        program.MainForm()
        Assert.NotEmpty(Rows("select * from currency where csymbol = '1'"))
    End Sub

    ' Invoices > goods-in invoice: saving runs the demo limit's count over the invoice's own documents
    ' (drarador37, numbered in taa01) without an error.
    <Fact>
    Public Sub TheDemoLimitCountsGoodsInInvoices()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim s = Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58"))
                        boxes.Texts.Clear()
                        CType(s, Form177).ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("bnumber"))
                    End Sub)
    End Sub

    ' Stores > store priorities (Form82): the store list is filled at Load and a user's priority row is saved; reloaded
    ' and saved with a new priority, it keeps its store (the reload's first store was blanked, and the save lost it).
    <Fact>
    Public Sub StorePrioritiesAreSaved()
        Dim f = Company()
        Dim store = CStr(Rows("select * from stores1").First()("sname"))
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form82", Sub() ProgramFixture.ClickMenu(f, "ButtonItem19")), Form82)
                        Assert.Contains(store, s.Column20.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
                        s.ComboBox7.Text = ProgramFixture.User
                        Application.DoEvents()
                        Edit(s.DataGridView3, "Column20", store)
                        Edit(s.DataGridView3, "Column23", "1")
                        s.ToolStripButton2.PerformClick()
                        Assert.True(Rows("select * from bshow4").Count > 0, String.Join(" // ", boxes.Texts))
                        s.Close()
                        s = CType(Opened("Form82", Sub() ProgramFixture.ClickMenu(f, "ButtonItem19")), Form82)
                        s.ComboBox7.Text = ProgramFixture.User
                        Application.DoEvents()
                        Edit(s.DataGridView3, "Column23", "2")
                        s.ToolStripButton2.PerformClick()
                    End Sub)
        Assert.Contains(Rows("select * from bshow4 where bshow1 = '" & ProgramFixture.User & "'"), Function(r) CStr(r("bshow2")) = store AndAlso CStr(r("bshow3")) = "2")
    End Sub

    ' Control panel > invoice options: the goods-in debit account (TextBox252, bas657) is shown again when the
    ' options are opened after saving, so a later save keeps it.
    <Fact>
    Public Sub TheGoodsInDebitAccountIsShownAgainInTheOptions()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        If Rows("select * from treetable where anumber = '2611'").Count = 0 Then
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "2611" : a.TextBox2.Text = "ادخال بضاعة ب26" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                            a.Close()
                        End If
                        Dim acc = CStr(Rows("select * from treetable where anumber = '2611'").Single()("acom"))
                        Dim o = CType(Opened("Form72", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1302")), Form72)
                        For Each tb As TextBox In {o.TextBox252, o.TextBox36}
                            tb.Text = acc
                            Raise(tb, "OnLeave", EventArgs.Empty)
                        Next
                        Raise(o.Label7, "OnClick", EventArgs.Empty)
                        o.Close()
                        Dim again = CType(Opened("Form72", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1302")), Form72)
                        Assert.True(acc = again.TextBox252.Text, "not shown: " & again.TextBox252.Text & " // " & String.Join(" // ", boxes.Texts))
                    End Sub)
    End Sub

    ' Industry > groups definition (Form48): two groups saved on the groups tab keep their code and name.
    <Fact>
    Public Sub TwoGroupsAreSavedWithTheirCodeAndName()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim g = CType(Opened("Form48", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0205")), Form48)
                        g.TabControl1.SelectedTab = g.TabPage2
                        Application.DoEvents()
                        For Each grp In {"B26G1:مجموعة كراسي", "B26G2:مجموعة طاولات"}
                            g.ToolStripButton1.PerformClick()
                            g.TextBox1.Text = grp.Split(":"c)(0) : g.TextBox2.Text = grp.Split(":"c)(1)
                            g.ToolStripButton2.PerformClick()
                        Next
                    End Sub)
        Dim saved = Rows("select * from libraw03 where taa02 like 'B26G%' order by taa02")
        Assert.Equal({"B26G1|مجموعة كراسي", "B26G2|مجموعة طاولات"}, saved.Select(Function(r) r("taa02").ToString & "|" & r("taa03").ToString).ToArray())
    End Sub

    ' Invoices > costing invoice (Form4): the item's movement out is written in the out-store (ComboBox1) and the
    ' movement in in the in-store (ComboBox2).
    <Fact>
    Public Sub ACostingInvoiceMovesTheItemFromTheOutStoreToTheInStore()
        Dim f = Company()
        Dim stores = TwoStores()
        Dim acc = Accounts(f)
        Dim item = NewItem(f, "B26C1", "كرسي تكليف ب26")
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form4", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0412")), Form4)
                        c.TextBox1.Text = item
                        Raise(c.TextBox1, "OnLeave", EventArgs.Empty)
                        c.ComboBox1.Text = stores(0) : c.ComboBox2.Text = stores(1)
                        c.ComboBox7.Text = acc(0) : c.ComboBox3.Text = acc(1) : c.ComboBox4.Text = acc(2)
                        c.DataGridView1.Rows(0).Cells(0).Value = Today
                        c.DataGridView1.Rows(0).Cells(1).Value = acc(3)
                        c.DataGridView1.Rows(0).Cells(4).Value = "30"
                        c.ToolStripButton2.PerformClick()
                        Assert.Contains("لقد تم إضافة الفاتورة بنجاح ", boxes.Texts)
                    End Sub)
        Dim moves = Rows("select * from " & Modify_table(Modify_table(Modify_table(item))) & " order by serial")
        Assert.Equal(stores(0), CStr(moves.Single(Function(r) CStr(r("bkind")) = "تكليف إخراج")("s_house")))
        Assert.Equal(stores(1), CStr(moves.Single(Function(r) CStr(r("bkind")) = "تكليف إدخال")("s_house")))
    End Sub

    ' Industry > manufacturing invoice (Form74): a saved invoice is brought back by its number with its raw
    ' material in its columns (code, name, quantity), the made item is stored in the invoice's store, and the
    ' item card opened from the raw line (Form27) shows that item.
    <Fact>
    Public Sub AManufacturingInvoiceIsBroughtBackByItsNumber()
        Dim f = Company()
        Dim stores = TwoStores()
        Dim acc = Accounts(f)
        Dim raw = NewItem(f, "B26R1", "خشب تصنيع ب26")
        Dim made = NewItem(f, "B26M1", "طاولة تصنيع ب26")
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form74", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0410")), Form74)
                        m.TextBox1.Text = acc(0) : m.TextBox2.Text = acc(1)
                        m.ComboBox1.Text = stores(0) : m.ComboBox2.Text = stores(1)
                        Edit(m.DataGridView1, "Column6", "B26R1")
                        Edit(m.DataGridView1, "Column2", "2")
                        Edit(m.DataGridView1, "Column4", "3")
                        Edit(m.DataGridView4, "Column40", "B26M1")
                        Edit(m.DataGridView4, "Column42", "1")
                        Edit(m.DataGridView4, "Column44", "6")
                        m.ToolStripButton2.PerformClick()
                        Dim number = CStr(Rows("select * from bill9 where bill940 = 'B26R1'").Last()("bill901"))
                        m.ToolStripButton1.PerformClick()
                        m.ToolStripTextBox1.Text = CStr(Val(number))
                        Raise(m.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                        Dim line = m.DataGridView1.Rows(0)
                        Assert.Equal({"B26R1", "خشب تصنيع ب26", "2"}, {CStr(line.Cells("Column6").Value), CStr(line.Cells("Column1").Value), CStr(line.Cells("Column2").Value)})
                        m.DataGridView1.CurrentCell = line.Cells("Column6")
                        Dim card = CType(Opened("Form27", Sub() m.ToolStripMenuItem29.PerformClick()), Form27)
                        Assert.Equal("B26R1", card.TextBox19.Text)
                    End Sub)
        Dim moves = Rows("select * from " & Modify_table(Modify_table(Modify_table(made))))
        Assert.Equal(stores(1), CStr(moves.Single(Function(r) CStr(r("bkind")) = "تصنيع إدخال")("s_house")))
    End Sub

    ' Invoices > purchase invoice (Form115): two lines bought on credit credit the supplier's account with their
    ' total; the invoice opened by its number is printed (the preview opens) and deleted, and its lines go with it.
    ' The invoice options a new company leaves empty (bas10, bas134) are given as Form72 saves them, and the base
    ' currency (bas42) as File options saves it, while the invoice runs; the print reads bas66 as a new company has it.
    <Fact>
    Public Sub APurchaseInvoiceCreditsItsSupplierAndIsDeleted()
        Dim f = Company()
        Dim acc = Accounts(f)
        Dim pen = NewItem(f, "B26P1", "قلم شراء ب26")
        Dim book = NewItem(f, "B26P2", "دفتر شراء ب26")
        If Rows("select * from treetable where anumber = '2625'").Count = 0 Then
            WithScreens(Sub()
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = "2625" : t.TextBox2.Text = "مورد شراء ب26" : t.ComboBox1.Text = "ميزانية"
                            t.RadioButton7.Checked = True
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Dim supplier = CStr(Rows("select * from treetable where anumber = '2625'").Single()("acom"))
        Dim was = {bas10, bas134, bas42}
        bas10 = "0" : bas134 = "0"
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        Try
            WithScreens(Sub(boxes)
                            Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                            Dim g = p.DataGridView1
                            For Each line In {"0|B26P1|5|2", "1|B26P2|3|4"}
                                Dim v = line.Split("|"c)
                                Edit(g, "Column1", v(1), CInt(v(0)))
                                ' The item is looked up when the grid's second column is edited.
                                If g.Columns(1).Name <> "Column1" Then Edit(g, g.Columns(1).Name, "1", CInt(v(0)))
                                Edit(g, "Column3", v(2), CInt(v(0)))
                                Edit(g, "Column7", v(3), CInt(v(0)))
                            Next
                            p.ComboBox7.Text = acc(0)
                            p.TextBox2.Text = supplier
                            Raise(p.TextBox2, "OnLeave", EventArgs.Empty)
                            p.ComboBox1.Text = "آجل"
                            p.ToolStripButton2.PerformClick()
                            Dim number = CStr(Rows("select * from bill where material = '" & pen & "'").Last()("bnumber"))
                            Dim ledger = Rows("select * from " & Modify_table(Modify_table(Modify_table(supplier))) & " where bnumber = '" & CStr(Val(number)) & "'")
                            Assert.Equal(22D, ledger.Sum(Function(r) CDec(Val(CStr(r("credit"))))))
                            p.ToolStripTextBox1.Text = CStr(Val(number))
                            Raise(p.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            ' The report wizard (Form69, from the main window's picture) makes the report headers the print reads.
                            Opened("Form69", Sub() Raise(CType(f.Controls.Find("PictureBox3", True).Single(), Control), "OnDoubleClick", EventArgs.Empty)).Close()
                            Using dialogs As New PrintDialogs
                                boxes.Texts.Clear()
                                Dim preview = Opened("Form76", Sub() p.ToolStripButton4.PerformClick(), String.Join(" // ", boxes.Texts))
                                preview.Close()
                            End Using
                            p.ToolStripButton3.PerformClick()
                            Assert.Empty(Rows("select * from bill where bnumber = '" & number & "'"))
                            Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("-100"))
                        End Sub)
        Finally
            bas10 = was(0) : bas134 = was(1) : bas42 = was(2)
        End Try
    End Sub

    ' Invoices > purchase invoice (Form115): two boxes of an item whose second unit is a box of 12, bought at 24 a box,
    ' keep the cost of a piece (2) on the invoice's line (bill's mmed) when the invoice is brought back by its number
    ' and saved again (the edit took that cost from the discount column, 0).
    <Fact>
    Public Sub AnEditedPurchaseInvoiceKeepsTheCostOfItsSecondUnit()
        Dim f = Company()
        Dim acc = Accounts(f)
        Dim item = BoxItem(f, acc(0), "B26U1", "علب شراء ب26")
        Dim was = {bas10, bas42}
        bas10 = "0"
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        Try
            WithScreens(Sub(boxes)
                            Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                            Edit(p.DataGridView1, "Column1", "B26U1")
                            Edit(p.DataGridView1, "Column3", "2")
                            Edit(p.DataGridView1, "Column4", "علبة ب26")
                            Edit(p.DataGridView1, "Column7", "24")
                            p.ComboBox7.Text = acc(0) : p.ComboBox4.Text = acc(2)
                            p.ToolStripButton2.PerformClick()
                            p.ToolStripTextBox1.Text = CStr(Val(Rows("select * from bill where material = '" & item & "'").Last()("bnumber")))
                            Raise(p.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            p.ToolStripButton2.PerformClick()
                        End Sub)
        Finally
            bas10 = was(0) : bas42 = was(1)
        End Try
        Assert.Equal({"2"}, Rows("select * from bill where material = '" & item & "'").Select(Function(r) CStr(Val(CStr(r("mmed"))))).ToArray())
    End Sub

    ' Invoices > purchase invoice (Form115): five pieces bought at 2 with one more given free (the gift column, Column14)
    ' credit the gifts-in account (bas64, as Form72 saves it) with the gift at the line's price, 2, when the invoice is
    ' saved and again when it is brought back by its number and saved (the gift was valued at 0 and not posted).
    <Fact>
    Public Sub AGiftOnAPurchaseInvoiceCreditsTheGiftsAccount()
        Dim f = Company()
        Dim acc = Accounts(f)
        Dim item = NewItem(f, "B26G1", "هدية شراء ب26")
        Dim gifts = "select * from " & Modify_table(Modify_table(Modify_table(acc(1)))) & " where bnumber = '"
        Dim credits As New List(Of Decimal)
        Dim was = {bas10, bas42, bas64}
        bas10 = "0" : bas64 = acc(1)
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        Try
            WithScreens(Sub(boxes)
                            Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                            Edit(p.DataGridView1, "Column1", "B26G1")
                            Edit(p.DataGridView1, "Column3", "5")
                            Edit(p.DataGridView1, "Column14", "1")
                            Edit(p.DataGridView1, "Column7", "2")
                            p.ComboBox7.Text = acc(0) : p.ComboBox4.Text = acc(2)
                            p.ToolStripButton2.PerformClick()
                            Dim number = CStr(Val(Rows("select * from bill where material = '" & item & "'").Last()("bnumber")))
                            credits.Add(Rows(gifts & number & "'").Sum(Function(r) CDec(Val(CStr(r("credit"))))))
                            p.ToolStripTextBox1.Text = number
                            Raise(p.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            p.ToolStripButton2.PerformClick()
                            credits.Add(Rows(gifts & number & "'").Sum(Function(r) CDec(Val(CStr(r("credit"))))))
                        End Sub)
        Finally
            bas10 = was(0) : bas42 = was(1) : bas64 = was(2)
        End Try
        Assert.Equal({2D, 2D}, credits.ToArray())
    End Sub

    ' Invoices > purchase invoice (Form115): the invoice's profit (Gprofit) on a box of 12 priced at 30, whose piece cost
    ' 2 on an earlier invoice (two boxes at 24), is 30 less the box's cost, 24: 6. It took the discount column (0) for the
    ' price and matched the quantity against the unit names, so the piece's cost was not scaled to the box (-2).
    <Fact>
    Public Sub APurchaseInvoicesProfitCostsTheLineInItsUnit()
        Dim f = Company()
        Dim acc = Accounts(f)
        BoxItem(f, acc(0), "B26U2", "علب ربح ب26")
        Dim profit As Object = Nothing
        Dim was = {bas10, bas42}
        bas10 = "0"
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        Try
            WithScreens(Sub(boxes)
                            For Each line In {"2|24", "1|30"}
                                Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                                Edit(p.DataGridView1, "Column1", "B26U2")
                                Edit(p.DataGridView1, "Column3", line.Split("|"c)(0))
                                Edit(p.DataGridView1, "Column4", "علبة ب26")
                                Edit(p.DataGridView1, "Column7", line.Split("|"c)(1))
                                If line = "1|30" Then profit = p.Gprofit() : Exit For
                                p.ComboBox7.Text = acc(0) : p.ComboBox4.Text = acc(2)
                                p.ToolStripButton2.PerformClick()
                                p.Close()
                            Next
                        End Sub)
        Finally
            bas10 = was(0) : bas42 = was(1)
        End Try
        Assert.Equal(6D, CDec(profit))
    End Sub

    ' Invoices > purchase invoice (Form115): leaving the number box of a new invoice on its number (no invoice has it
    ' yet) sets up the blank invoice without an error; the load read the journal of a bill row the screen had not
    ' loaded (none on a screen just opened).
    <Fact>
    Public Sub LeavingTheNumberOfANewPurchaseInvoiceGivesNoError()
        Dim f = Company()
        Dim acc = Accounts(f)
        NewItem(f, "B26P1", "قلم شراء ب26")
        Dim was = {bas10, bas42}
        bas10 = "0"
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        Try
            WithScreens(Sub(boxes)
                            If Rows("select * from bill").Count = 0 Then
                                Dim first = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                                Edit(first.DataGridView1, "Column1", "B26P1") : Edit(first.DataGridView1, "Column3", "1") : Edit(first.DataGridView1, "Column7", "2")
                                first.ComboBox7.Text = acc(0) : first.ComboBox4.Text = acc(2)
                                first.ToolStripButton2.PerformClick()
                                first.Close()
                            End If
                            Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                            boxes.Texts.Clear()
                            Raise(p.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            Assert.Empty(boxes.Texts)
                        End Sub)
        Finally
            bas10 = was(0) : bas42 = was(1)
        End Try
    End Sub

    ' Invoices > purchase invoice (Form115): a name typed in part, found by the item's search words (trem2), gives
    ' the line the item's VAT kind (Column24, which the tax total reads), as an item found by its whole name does.
    <Fact>
    Public Sub APartNameGivesTheLineTheItemsVatKind()
        Dim f = Company()
        Accounts(f)
        If Rows("select * from treetable1 where mnumber = 'B26P5'").Count = 0 Then
            WithScreens(Sub()
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = "B26P5" : d.TextBox18.Text = "منقلة شراء ب26" : d.TextBox6.Text = "3"
                            d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2621'").Single()("acom"))
                            ' The second VAT kind, stored as trem62 "2".
                            d.ComboBox15.Text = CStr(d.ComboBox15.Items(1))
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Assert.Equal("2", CStr(Rows("select * from treetable1 where mnumber = 'B26P5'").Single()("trem62")))
        Dim wasShow = bnshow, wasName = bas134
        bnshow = 1 : bas134 = "0"
        Try
            WithScreens(Sub(boxes)
                            Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                            Edit(p.DataGridView1, "Column2", "منقلة شراء")
                            Assert.True(2 = Val(CStr(p.DataGridView1.Rows(0).Cells("Column24").Value)), String.Join(" // ", boxes.Texts))
                        End Sub)
        Finally
            bnshow = wasShow : bas134 = wasName
        End Try
    End Sub

    ' Invoices > purchase return (Form241): one box of 12 returned in cash, at 24 as the boxes of the item were bought,
    ' keeps the cost of a piece (2) on the return's line (the weighted cost took the box's price for a piece's).
    <Fact>
    Public Sub AReturnedBoxKeepsTheCostOfAPiece()
        Dim f = Company()
        Dim acc = Accounts(f)
        Dim item = BoxItem(f, acc(0), "B26U2", "علب مرتجع ب26")
        Dim was = {bas10, bas42, repaybox, m_rebuy}
        bas10 = "0"
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        repaybox = acc(2) : m_rebuy = acc(1)
        Try
            WithScreens(Sub(boxes)
                            Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                            Edit(p.DataGridView1, "Column1", "B26U2")
                            Edit(p.DataGridView1, "Column3", "2")
                            Edit(p.DataGridView1, "Column4", "علبة ب26")
                            Edit(p.DataGridView1, "Column7", "24")
                            p.ComboBox7.Text = acc(0) : p.ComboBox4.Text = acc(2)
                            p.ToolStripButton2.PerformClick()
                            Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                            Edit(r.DataGridView1, "Column1", "B26U2")
                            Edit(r.DataGridView1, "Column3", "1")
                            Edit(r.DataGridView1, "Column4", "علبة ب26")
                            Edit(r.DataGridView1, "Column7", "24")
                            r.ComboBox1.Text = "نقدي"
                            r.ToolStripButton2.PerformClick()
                            Dim lines = Rows("select * from bill4 where material = '" & item & "'")
                            Assert.True(lines.Count > 0, String.Join(" // ", boxes.Texts))
                            Assert.Equal("2", CStr(Val(CStr(lines.Last()(33)))))
                        End Sub)
        Finally
            bas10 = was(0) : bas42 = was(1) : repaybox = was(2) : m_rebuy = was(3)
        End Try
    End Sub

    ' Invoices > purchase return (Form241): a purchase invoice of one line brought into the return (its number in
    ' TextBox9, Enter) after one of two lines leaves no line of the first in the grid.
    <Fact>
    Public Sub AnInvoiceBroughtIntoAReturnLeavesNoLineOfAnEarlierOne()
        Dim f = Company()
        Dim acc = Accounts(f)
        Dim pen = NewItem(f, "B26P1", "قلم شراء ب26")
        NewItem(f, "B26P2", "دفتر شراء ب26")
        Dim was = {bas10, bas42}
        bas10 = "0"
        bas42 = CStr(Rows("select * from currency where csymbol = '1'").First()("cname"))
        Try
            WithScreens(Sub(boxes)
                            Dim invoices As New List(Of DataRow)
                            For Each codes In {"B26P1 B26P2", "B26P1"}
                                Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                                Dim n = 0
                                For Each code In codes.Split(" "c)
                                    Edit(p.DataGridView1, "Column1", code, n)
                                    Edit(p.DataGridView1, "Column3", "1", n)
                                    Edit(p.DataGridView1, "Column7", "2", n)
                                    n += 1
                                Next
                                p.ComboBox7.Text = acc(0) : p.ComboBox4.Text = acc(2)
                                p.ToolStripButton2.PerformClick()
                                invoices.Add(Rows("select * from bill where material = '" & pen & "'").Last())
                                p.Close()
                            Next
                            Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                            For Each invoice In invoices
                                r.TextBox9.Text = CStr(Val(CStr(invoice("bnumber"))))
                                r.ToolStripComboBox2.Text = CStr(invoice("bill40"))
                                Raise(r.TextBox9, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                            Next
                            Assert.True("B26P1" = CStr(r.DataGridView1.Rows(0).Cells("Column1").Value) AndAlso
                                        CStr(r.DataGridView1.Rows(1).Cells("Column1").Value) = "",
                                        CStr(r.DataGridView1.Rows(1).Cells("Column1").Value) & " // " & String.Join(" // ", boxes.Texts))
                        End Sub)
        Finally
            bas10 = was(0) : bas42 = was(1)
        End Try
    End Sub

    ' Directories > items directory > units (Form194): a unit typed on the new card after its number box was left is
    ' stored (leaving the box looked the number up, found no unit, and the save then updated serial 0 and said done).
    <Fact>
    Public Sub AUnitIsSavedAfterItsNumberBoxWasLeft()
        Dim f = program.MainForm()
        Try
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            Dim u = CType(Opened("Form194", Sub() d.ToolStripMenuItem7.PerformClick()), Form194)
                            Raise(u.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            u.TextBox1.Text = "g4Kilo" : u.TextBox2.Text = "g4Kg"
                            u.ToolStripButton2.PerformClick()
                        End Sub)
            Assert.Single(Rows("select * from unites where uname = 'g4Kilo'"))
        Finally
            Rows("delete from unites where uname = 'g4Kilo'")
        End Try
    End Sub

    ' A second store beside the company's first (as FormEventsBTests adds that one); the two store names.
    Private Function TwoStores() As String()
        If Rows("select * from stores1 where sname = 'B26 مستودع'").Count = 0 Then
            Call New Form62().insert_record1("stores1", "2", "B26 مستودع", "", "0", "B26 store", "", "")
        End If
        Return {CStr(Rows("select * from stores1 where sname <> 'B26 مستودع' order by serial").First()("sname")), "B26 مستودع"}
    End Function

    ' An item made in the items directory (Form231) as FormEventsBTests makes one (after Accounts); its full
    ' name (mcom).
    Private Function NewItem(f As Form1, code As String, name As String) As String
        Dim said As String = ""
        If Rows("select * from treetable1 where mnumber = '" & code & "'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = code : d.TextBox18.Text = name : d.TextBox6.Text = "3"
                            ' The goods-at-end account: the trading account the test made first.
                            d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2621'").Single()("acom"))
                            d.ToolStripButton2.PerformClick()
                            said = String.Join(" // ", boxes.Texts)
                        End Sub)
        End If
        Dim found = Rows("select * from treetable1 where mnumber = '" & code & "'")
        Assert.True(found.Count = 1, "item not made: " & said)
        Return CStr(found(0)("mcom"))
    End Function

    ' An item made in the items directory (Form231) in pieces (قطعة ب26) and boxes of 12 (علبة ب26), its units made
    ' first (Form194) unless there, its goods-at-end account given; its full name (mcom).
    Private Function BoxItem(f As Form1, account As String, code As String, name As String) As String
        For Each u In {"قطعة ب26", "علبة ب26"}
            If Rows("select * from unites where uname = '" & u & "'").Count = 0 Then
                Call New Form194().insert_record001("unites", CStr(Rows("select * from unites").Count + 1), u, u, ProgramFixture.User, "", "", "")
            End If
        Next
        If Rows("select * from treetable1 where mnumber = '" & code & "'").Count = 0 Then
            WithScreens(Sub()
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = code : d.TextBox18.Text = name : d.TextBox6.Text = "3"
                            d.ComboBox7.Text = account
                            d.ComboBox1.Text = "قطعة ب26" : d.ComboBox3.Text = "علبة ب26" : d.TextBox14.Text = "12"
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable1 where mnumber = '" & code & "'").Single()("mcom"))
    End Function

    ' Accounts made in the chart of accounts (Form113): two trading accounts (out and in), a cash box and an
    ' expense; their full names (acom).
    Private Function Accounts(f As Form1) As String()
        Dim made As New List(Of String)
        For Each a In {"2621:اخراج مواد ب26:متاجرة", "2622:ادخال مواد ب26:متاجرة", "2623:صندوق ب26:ميزانية", "2624:مصاريف ب26:أرباح وخسائر"}
            Dim p = a.Split(":"c)
            If Rows("select * from treetable where anumber = '" & p(0) & "'").Count = 0 Then
                WithScreens(Sub()
                                Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                t.ToolStripButton1.PerformClick()
                                t.TextBox1.Text = p(0) : t.TextBox2.Text = p(1) : t.ComboBox1.Text = p(2)
                                t.ToolStripButton2.PerformClick()
                            End Sub)
            End If
            made.Add(CStr(Rows("select * from treetable where anumber = '" & p(0) & "'").Single()("acom")))
        Next
        Return made.ToArray()
    End Function

    ' The company as FormEventsBTests makes it first: the financial year's start saved in File options and a store.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub()
                            Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                            options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                            options.ToolStripButton2.PerformClick()
                        End Sub)
            Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        End If
        Return f
    End Function

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return If(ds.Tables.Count = 0, New List(Of DataRow), ds.Tables(0).Rows.Cast(Of DataRow)().ToList())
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

    Private Shared Function Opened(screen As String, action As Action, Optional said As String = "") As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open " & said)
        Return found(0)
    End Function

    ' Types the text into the cell of the grid's row (the first one unless given), as a user does.
    Private Shared Sub Edit(g As DataGridView, column As String, text As String, Optional row As Integer = 0)
        g.CurrentCell = g.Rows(row).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub
End Class
