Imports System.Data.SqlClient

' Stock and manufacturing faults, each job driven through its screen from Form1's menus (accounts
' 36xx, 42xx and 44xx, items I36..., I42... and G4K1, the company's first store, stores and items I72...).
<Collection("program")>
Public Class StockFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Industry > manufacturing invoice (Form74): the raw material's out row and the product's in row keep their
    ' quantities when Stores > item movement (Form35) recalculates each item (update_mat).
    <Fact>
    Public Sub ManufacturingStockRowsSurviveTheRecalculation()
        Dim f = Company()
        Dim store = CStr(Rows("select * from stores1 order by serial").First()("sname"))
        Dim acc = {Account(f, "3601", "مواد أولية ب36"), Account(f, "3602", "مواد مصنعة ب36")}
        Dim made = {Item(f, "I36R1", "خشب ب36", acc(0)), Item(f, "I36F1", "كرسي ب36", acc(0))}
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form74", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0410")), Form74)
                        m.TextBox1.Text = acc(0) : m.TextBox2.Text = acc(1)
                        m.ComboBox1.Text = store : m.ComboBox2.Text = store
                        Edit(m.DataGridView1, "Column6", "I36R1") : Edit(m.DataGridView1, "Column2", "2") : Edit(m.DataGridView1, "Column4", "3")
                        Edit(m.DataGridView4, "Column40", "I36F1") : Edit(m.DataGridView4, "Column42", "1") : Edit(m.DataGridView4, "Column44", "6")
                        m.ToolStripButton11.PerformClick()
                        For Each code In {"I36R1", "I36F1"}
                            Dim r = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                            r.Label26.Text = code
                            r.ToolStripButton1.PerformClick()
                            r.Close()
                        Next
                    End Sub)
        Assert.Equal(2.0, Val(CStr(Moves(made(0)).Single(Function(r) CStr(r("bkind")) = "تصنيع إخراج")("a_out"))))
        Assert.Equal(1.0, Val(CStr(Moves(made(1)).Single(Function(r) CStr(r("bkind")) = "تصنيع إدخال")("a_in"))))
    End Sub

    ' Invoices > goods-out invoice (Form217): Enter on the only item the search panel found puts that item into the
    ' invoice's line.
    <Fact>
    Public Sub EnterOnTheOnlyFoundItemFillsTheGoodsOutLine()
        Dim f = Company()
        Dim acc = Account(f, "3608", "اخراج مواد ب36")
        Item(f, "I36X1", "فرجار ب36", acc)
        Dim was = bas656
        bas656 = If(bas656 = "", acc, bas656)
        Try
            WithScreens(Sub(boxes)
                            Dim g = CType(Opened("Form217", Sub() ProgramFixture.ClickMenu(f, "ButtonItem102")), Form217)
                            g.RadioButton6.Checked = True
                            g.Panel3.Visible = True
                            g.TextBox10.Text = "فرجار ب36"
                            Application.DoEvents()
                            Assert.True(g.DataGridView2.Rows.Count = 1, String.Join(" | ", boxes.Texts))
                            g.DataGridView2.CurrentCell = g.DataGridView2.Rows(0).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                            Raise(g.DataGridView2, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                            Assert.True("I36X1" = CStr(g.DataGridView1.Rows(0).Cells("Column1").Value), String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            bas656 = was
        End Try
    End Sub

    ' Invoices > goods-out invoice (Form217): the account picked in the suggestion list is in the account box once the
    ' list is left, and typing in the box again lists suggestions again.
    <Fact>
    Public Sub TheAccountPickedInTheGoodsOutListIsKept()
        Dim f = Company()
        Dim acc = {Account(f, "3609", "كلفة مباشرة ب36"), Account(f, "3610", "كلفة صيانة ب36")}
        Dim was = bas656
        bas656 = If(bas656 = "", acc(0), bas656)
        Try
            WithScreens(Sub(boxes)
                            Dim g = CType(Opened("Form217", Sub() ProgramFixture.ClickMenu(f, "ButtonItem102")), Form217)
                            g.TextBox2.Text = "كلفة"
                            g.ListBox2.SelectedItem = acc(0)
                            Raise(g.ListBox2, "OnLeave", EventArgs.Empty)
                            Assert.Equal(acc(0), g.TextBox2.Text)
                            g.TextBox2.Text = "كلفة صيانة"
                            Assert.Equal({acc(1)}, g.ListBox2.Items.Cast(Of String)().ToArray())
                        End Sub)
        Finally
            bas656 = was
        End Try
    End Sub

    ' Invoices > goods-in invoice (Form177): an invoice brought back by its number shows its two accounts where they
    ' were typed, the price in the price column and the total saved.
    <Fact>
    Public Sub AGoodsInInvoiceIsBroughtBackAsSaved()
        Dim f = Company()
        Dim acc = {Account(f, "3603", "مورد ب36"), Account(f, "3604", "ادخال مواد ب36")}
        Item(f, "I36P1", "قلم ب36", acc(1))
        Dim shown = {bas510, bas513, bas511, bas656, bas657}
        bas510 = 1 : bas513 = 1 : bas511 = If(bas511 = "", "120", bas511) : bas656 = If(bas656 = "", acc(1), bas656) : bas657 = acc(1)
        Try
            WithScreens(Sub(boxes)
                            Dim g = CType(Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58")), Form177)
                            g.ToolStripButton1.PerformClick()
                            Dim number = g.ToolStripTextBox1.Text
                            g.TextBox2.Text = acc(0)
                            Edit(g.DataGridView1, "Column1", "I36P1") : Edit(g.DataGridView1, "Column3", "4") : Edit(g.DataGridView1, "Column7", "2")
                            g.ToolStripButton2.PerformClick()
                            g.ToolStripButton1.PerformClick()
                            g.ToolStripTextBox1.Text = number
                            Raise(g.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                            Assert.Equal({acc(0), acc(1), "2", "8"}, {g.TextBox2.Text, g.ComboBox10.Text, CStr(g.DataGridView1.Rows(0).Cells("Column7").Value), g.Label3.Text})
                        End Sub)
        Finally
            bas510 = shown(0) : bas513 = shown(1) : bas511 = shown(2) : bas656 = shown(3) : bas657 = shown(4)
        End Try
    End Sub

    ' Invoices > goods-in invoice (Form177): in the item search panel, Enter on the last item found puts that item into
    ' the invoice (the row above it was taken, as if Enter had already moved the list down a row).
    <Fact>
    Public Sub EnterOnTheLastItemFoundPutsThatItem()
        Dim f = Company()
        Dim acc = Account(f, "3605", "ادخال مواد ب36ج")
        Item(f, "I36S1", "مسطرة ب36 أ", acc) : Item(f, "I36S2", "مسطرة ب36 ب", acc)
        Dim shown = {bas510, bas513, bas511, bas656, bas657}
        bas510 = 1 : bas513 = 1 : bas511 = If(bas511 = "", "120", bas511) : bas656 = If(bas656 = "", acc, bas656) : bas657 = acc
        Try
            WithScreens(Sub(boxes)
                            Dim g = CType(Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58")), Form177)
                            g.Panel3.Visible = True : g.RadioButton6.Checked = True : g.TextBox10.Text = "مسطرة ب36"
                            Assert.Equal(2, g.DataGridView2.Rows.Count)
                            Dim last = g.DataGridView2.Rows(1)
                            Dim code = CStr(last.Cells("Column54").Value)
                            g.DataGridView2.CurrentCell = last.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.ColumnIndex > 0 AndAlso c.Visible)
                            Raise(g.DataGridView2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                            Raise(g.DataGridView2, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                            Assert.Equal(code, CStr(g.DataGridView1.Rows(0).Cells("Column1").Value))
                        End Sub)
        Finally
            bas510 = shown(0) : bas513 = shown(1) : bas511 = shown(2) : bas656 = shown(3) : bas657 = shown(4)
        End Try
    End Sub

    ' Invoices > import invoice (Form77): printing with no logo saved (no hamzaph row) shows the preview without a
    ' logo and no message.
    <Fact>
    Public Sub AnImportInvoiceIsPrintedWithoutALogo()
        Dim f = Company()
        WithScreens(Sub(boxes)
                        Dim i = Opened("Form77", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0411"))
                        boxes.Texts.Clear()
                        Using dialogs As New PrintDialogs
                            Opened("Form76", Sub() CType(i, Form77).ToolStripButton4.PerformClick())
                        End Using
                        Assert.Empty(boxes.Texts)
                    End Sub)
    End Sub

    ' Invoices > purchase invoice (Form115) of the new company: saved on the payment kind it starts on
    ' (as the company is made), the invoice adds its items to the stock with the purchase's stock code.
    <Fact>
    Public Sub APurchaseInvoiceOnTheKindItStartsOnAddsItsStock()
        Dim f = Company()
        Dim item = Bought(f, "I42P1", "قلم ب42", 4, Nothing)
        Dim row = Moves(item).Single()
        Assert.Equal({"4", "i6"}, {CStr(Val(CStr(row("a_in")))), CStr(row("mat11"))})
    End Sub

    ' Purchase requests (Form106, ButtonItem126) of an item by name, from tomorrow with the earlier balance
    ' (CheckBox2), its store picked after the name: the earlier-balance row shows the 4 bought today (the store
    ' pick was wiped, and the balance overwritten with 0 by the running totals).
    <Fact>
    Public Sub TheItemReportKeepsItsEarlierBalance()
        Dim f = Company()
        Dim item = Bought(f, "I42B1", "مبراة ب42", 4, Nothing)
        Dim store = CStr(Rows("select * from stores1 order by serial").First()("sname"))
        Dim balance As Object = Nothing
        WithScreens(Sub(boxes)
                        Dim r = CType(Opened("Form106", Sub() ProgramFixture.ClickMenu(f, "ButtonItem126")), Form106)
                        r.DateTimePicker1.Value = Today.AddDays(1) : r.DateTimePicker2.Value = Today.AddDays(2)
                        r.TextBox3.Text = item
                        r.CheckBox2.Checked = True
                        r.ComboBox5.SelectedItem = store
                        r.ToolStripButton1.PerformClick()
                        balance = r.DataGridView1.Item(9, 0).Value
                    End Sub)
        Assert.Equal(4.0, Val(CStr(balance)))
    End Sub

    ' Stores > item stocktaking (Form39) in units (RadioButton13, CheckBox2): 6 pieces of an item of 6 pieces a box and
    ' 12 a carton are counted as one box (a quantity equal to a unit size matched no branch and showed 0 pieces).
    <Fact>
    Public Sub TheStockCountInUnitsCountsAWholeBox()
        Dim f = Company()
        Bought(f, "I76U1", "علبة ب76", 6, Nothing)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update treetable1 set unite1 = N'قطعة', unite2 = N'علبة', sub1 = '6', unite3 = N'كرتونة', sub2 = '12' where mnumber = 'I76U1'", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Dim amo As String = Nothing
        WithScreens(Sub(boxes)
                        Dim count = CType(Opened("Form39", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0601")), Form39)
                        count.RadioButton14.Checked = False : count.RadioButton13.Checked = True : count.CheckBox2.Checked = True
                        Raise(count.Label3, "OnClick", EventArgs.Empty)
                        Dim ds As New DataSet
                        Call New SqlDataAdapter("select * from inven where numb = 'I76U1'", CSQD).Fill(ds)
                        amo = CStr(ds.Tables(0).Rows.Cast(Of DataRow)().Single()("amo"))
                    End Sub)
        Assert.Equal("1-علبة", amo)
    End Sub

    ' Stores > shortage report (Form99) of 4 pieces bought of an item of 2 pieces a box, no carton size and a limit of
    ' 10: in the third unit the row is in boxes, stock 2, limit 5, shortage -3 (the carton fell back to pieces, and the
    ' stock and limit stayed in pieces); on the typed quantity left empty, a day with no stock gives its row, no message.
    <Fact>
    Public Sub TheShortageReportShowsItsRowInTheChosenUnit()
        Dim f = Company()
        Dim item = Bought(f, "I99S1", "مادة نقص g3", 4, Nothing)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update treetable1 set unite1 = N'قطعة', unite2 = N'علبة', sub1 = '2', sub2 = '0', ulimit = '10' where mnumber = 'I99S1'", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        WithScreens(Sub(boxes)
                        Dim r = CType(Opened("Form99", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0605")), Form99)
                        r.TextBox1.Text = item
                        r.RadioButton3.Checked = True
                        r.ToolStripButton1.PerformClick()
                        Dim g = r.DataGridView1
                        Assert.Equal({"2", "5", "-3", "علبة"}, {CStr(Val(CStr(g.Item(4, 0).Value))), CStr(Val(CStr(g.Item(5, 0).Value))), CStr(Val(CStr(g.Item(6, 0).Value))), CStr(g.Item(7, 0).Value)})
                        r.RadioButton5.Checked = True : r.RadioButton2.Checked = True : r.CheckBox3.Checked = True
                        r.DateTimePicker1.Value = Today.AddDays(-2) : r.DateTimePicker2.Value = Today.AddDays(-1)
                        r.ToolStripButton1.PerformClick()
                        Assert.True(boxes.Texts.Count = 0 AndAlso CStr(r.DataGridView1.Item(5, 0).Value) = "0", String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Invoices > material transfer (Form66): the transfer's out and in rows keep their quantities when
    ' Stores > item movement (Form35) recalculates the item (update_mat).
    <Fact>
    Public Sub TransferRowsSurviveTheRecalculation()
        Dim f = Company()
        Dim item = Bought(f, "I42T1", "مسطرة ب42", 5, "آجل")
        Dim stores = {CStr(Rows("select * from stores1 order by serial").First()("sname")), "I42 مستودع"}
        If Rows("select * from stores1 where sname = 'I42 مستودع'").Count = 0 Then Call New Form62().insert_record1("stores1", "42", stores(1), "", "0", "I42 store", "", "")
        If Rows("select * from treetable1 where mchek = '3'").Count = 0 Then
            WithScreens(Sub()
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage2
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox1.Text = "I42G" : d.TextBox2.Text = "مجموعة ب42"
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        WithScreens(Sub(boxes)
                        Dim t = CType(Opened("Form66", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0407")), Form66)
                        t.ToolStripButton1.PerformClick()
                        Edit(t.DataGridView1, "Column1", "I42T1") : Edit(t.DataGridView1, "Column3", "2") : Edit(t.DataGridView1, "Column11", stores(0))
                        t.ComboBox2.Text = stores(1)
                        t.ToolStripButton2.PerformClick()
                        Dim r = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                        r.Label26.Text = "I42T1"
                        r.ToolStripButton1.PerformClick()
                    End Sub)
        Assert.Equal(2.0, Val(CStr(Moves(item).Single(Function(r) CStr(r("bkind")) = "مناقلة إخراج")("a_out"))))
        Assert.Equal(2.0, Val(CStr(Moves(item).Single(Function(r) CStr(r("bkind")) = "مناقلة إدخال")("a_in"))))
    End Sub

    ' Invoices > material transfer (Form66) in a company with no item groups (treetable1 mchek 3), as a new
    ' company starts: the transfer typed after New is saved (New stopped before add mode and Save wrote nothing).
    <Fact>
    Public Sub ATransferIsSavedInACompanyWithoutItemGroups()
        Dim f = Company()
        Dim item = Bought(f, "I42T2", "قلم ب42", 5, "آجل")
        Dim stores = {CStr(Rows("select * from stores1 order by serial").First()("sname")), "I42 مستودع"}
        If Rows("select * from stores1 where sname = 'I42 مستودع'").Count = 0 Then Call New Form62().insert_record1("stores1", "42", stores(1), "", "0", "I42 store", "", "")
        Dim run = Sub(sql As String)
                      Using c As New SqlConnection(CSUD), cmd As New SqlCommand(sql, c)
                          c.Open() : cmd.ExecuteNonQuery()
                      End Using
                  End Sub
        run("update treetable1 set mchek = '-3' where mchek = '3'")
        Try
            WithScreens(Sub(boxes)
                            Dim t = CType(Opened("Form66", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0407")), Form66)
                            t.ToolStripButton1.PerformClick()
                            Edit(t.DataGridView1, "Column1", "I42T2") : Edit(t.DataGridView1, "Column3", "2") : Edit(t.DataGridView1, "Column11", stores(0))
                            t.ComboBox2.Text = stores(1)
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        Finally
            run("update treetable1 set mchek = '3' where mchek = '-3'")
        End Try
        Assert.Equal(2.0, Val(CStr(Moves(item).Single(Function(r) CStr(r("bkind")) = "مناقلة إدخال")("a_in"))))
    End Sub

    ' Invoices > opening goods invoice (Form80): its stock row keeps its quantity when Stores > item
    ' movement (Form35) recalculates the item (update_mat). The capital and opening-goods accounts and the
    ' columns are given as Form72 saves them.
    <Fact>
    Public Sub OpeningStockIsCountedByTheRecalculation()
        Dim f = Company()
        Dim acc = {Account(f, "4204", "رأس المال ب42", "ميزانية"), Account(f, "4205", "بضاعة أول مدة ب42")}
        Dim eraser = Item(f, "I42F1", "ممحاة ب42", acc(1))
        Dim was = {mony, m_fm, bas683, bas697}
        mony = acc(0) : m_fm = acc(1) : bas683 = "1" : bas697 = "1"
        Try
            WithScreens(Sub(boxes)
                            Dim o = CType(Opened("Form80", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0408")), Form80)
                            o.ComboBox2.Text = CStr(Rows("select * from stores1 order by serial").First()("sname"))
                            Edit(o.DataGridView1, "Column7", "I42F1") : Edit(o.DataGridView1, "Column2", "5") : Edit(o.DataGridView1, "Column4", "2")
                            o.ToolStripButton2.PerformClick()
                            Dim r = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                            r.Label26.Text = "I42F1"
                            r.ToolStripButton1.PerformClick()
                        End Sub)
        Finally
            mony = was(0) : m_fm = was(1) : bas683 = was(2) : bas697 = was(3)
        End Try
        Assert.Equal(5.0, Val(CStr(Moves(eraser).Single(Function(r) CStr(r("bkind")) = "أول مدة")("a_in"))))
    End Sub

    ' Invoices > opening goods invoice (Form80): deleting a number that holds no invoice reports no deletion
    ' ("تمت عملية الحذف بنجاح" showed though nothing was deleted).
    <Fact>
    Public Sub g8DeletingAnOpeningInvoiceThatIsNotThereReportsNoDeletion()
        Dim f = Company()
        Dim acc = {Account(f, "4204", "رأس المال ب42", "ميزانية"), Account(f, "4205", "بضاعة أول مدة ب42")}
        Dim was = {mony, m_fm}
        mony = acc(0) : m_fm = acc(1)
        Try
            WithScreens(Sub(boxes)
                            Dim o = CType(Opened("Form80", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0408")), Form80)
                            Dim shown = boxes.Texts.Count
                            o.ToolStripTextBox1.Text = "98981"
                            o.ToolStripButton3.PerformClick()
                            Assert.True(boxes.Texts.Skip(shown).Contains("هل تريد حذف هذه الفاتورة ") AndAlso
                                        Not boxes.Texts.Skip(shown).Contains("تمت عملية الحذف بنجاح"), String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            mony = was(0) : m_fm = was(1)
        End Try
    End Sub

    ' An item typed on the item page of the items directory as it opens (Form62, and Form231 the same) and
    ' saved without New is a trading item (mchek 1) in the units and factor New gives it (قطعة from Units definition, 1),
    ' and the directory's item tree loads again with no message.
    <Fact>
    Public Sub AnItemSavedWithoutNewIsATradingItemInItsUnit()
        Dim f = Company()
        Dim acc = Account(f, "4901", "بضاعة ب49")
        WithScreens(Sub()
                        Dim c = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        Dim u = CType(Opened("Form194", Sub() c.ToolStripMenuItem7.PerformClick()), Form194)
                        If Rows("select * from unites where uname = 'قطعة'").Count = 0 Then
                            u.ToolStripButton1.PerformClick()
                            u.TextBox1.Text = "قطعة" : u.TextBox2.Text = "Piece"
                            u.ToolStripButton2.PerformClick()
                        End If
                    End Sub)
        WithScreens(Sub()
                        Dim c = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        c.TabControl1.SelectedTab = c.TabPage3
                        Application.DoEvents()
                        c.TextBox19.Text = "I49A" : c.TextBox18.Text = "قلم ب49" : c.ComboBox7.Text = acc
                        c.ToolStripButton7.PerformClick()
                        Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                        d.TabControl1.SelectedTab = d.TabPage3
                        Application.DoEvents()
                        d.TextBox19.Text = "I49B" : d.TextBox18.Text = "دفتر ب49" : d.ComboBox7.Text = acc
                        d.ToolStripButton2.PerformClick()
                    End Sub)
        Dim saved = Rows("select * from treetable1 where mnumber = 'I49A' or mnumber = 'I49B' order by mnumber")
        Assert.Equal({"I49A 1 قطعة قطعة 1", "I49B 1 قطعة قطعة 1"}, saved.Select(Function(r) r("mnumber") & " " & r("mchek") & " " & r("unite1") & " " & r("trem8") & " " & r("trem27")))
        WithScreens(Sub(boxes)
                        Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202"))
                        Assert.Empty(boxes.Texts)
                    End Sub)
    End Sub

    ' Directories > Items directory (Form62) and Stores > Items directory (tree) (Form231): a group found by the search
    ' and deleted, then Delete pressed again, removes no other row (the tree's rebuild selected the later roots). The
    ' codes sort Form231's groups after another root: its search cannot load the first root, selected at opening.
    <Fact>
    Public Sub ASecondDeleteAfterAGroupIsDeletedRemovesNoOtherRow()
        Dim f = Company()
        Dim ctl = Function(c As Form, name As String) c.Controls.Find(name, True)(0)
        Dim click = Sub(c As Form, name As String) CType(c.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(c), ToolStripItem).PerformClick()
        For Each s In {({"Form62", "ButtonItem0202", "ToolStripButton6", "ToolStripButton7", "ToolStripButton11", "ZZA62"}), ({"Form231", "ButtonItem119", "ToolStripButton1", "ToolStripButton2", "ToolStripButton3", "ZZB231"})}
            Dim code = s(5)
            WithScreens(Sub()
                            Dim c = Opened(s(0), Sub() ProgramFixture.ClickMenu(f, s(1)))
                            For Each g In {code & "A", code & "B"}
                                CType(ctl(c, "TabControl1"), TabControl).SelectedTab = CType(ctl(c, "TabPage2"), TabPage)
                                Application.DoEvents()
                                click(c, s(2))
                                ctl(c, "TextBox1").Text = g : ctl(c, "TextBox2").Text = "Group" & g
                                click(c, s(3))
                            Next
                        End Sub)
            Dim before = Rows("select * from treetable1").Count
            WithScreens(Sub()
                            Dim c = Opened(s(0), Sub() ProgramFixture.ClickMenu(f, s(1)))
                            ctl(c, "TextBox59").Text = "Group" & code & "A"
                            CType(ctl(c, "ListBox12"), ListBox).SelectedIndex = 0
                            Raise(ctl(c, "ListBox12"), "OnDoubleClick", EventArgs.Empty)
                            click(c, s(4))
                            click(c, s(4))
                        End Sub)
            Assert.Equal(before - 1, Rows("select * from treetable1").Count)
        Next
    End Sub

    ' Stores > Items directory (tree) (Form231): an item with a purchase on it, found by the search and deleted, is
    ' refused for its invoice rows; it stays, and the user log libraa21 gets no deletion of it.
    <Fact>
    Public Sub AnItemRefusedForItsInvoicesIsNotLoggedAsDeleted()
        Dim f = Company()
        Bought(f, "I71D1", "علبة ب71", 2, Nothing)
        ' A second item sorted first, as the tree selects its first root at opening.
        Item(f, "I71A1", "غطاء ب71", Account(f, "4201", "مشتريات ب42"))
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                        d.TextBox59.Text = "علبة ب71"
                        d.ListBox12.SelectedIndex = 0
                        Raise(d.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        boxes.Texts.Clear()
                        d.ToolStripButton3.PerformClick()
                        Assert.Contains(boxes.Texts, Function(t) t.Contains("حركة فواتير") OrElse t.Contains("movement of bills"))
                    End Sub)
        Assert.Single(Rows("select * from treetable1 where mnumber = 'I71D1'"))
        Assert.Empty(Rows("select * from libraa21").Where(Function(r) r.ItemArray.Contains("I71D1") AndAlso r.ItemArray.Contains("حذف")).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Sub

    ' Directories > Items directory (Form62) and Stores > Items directory (tree) (Form231): a new item's sub-barcode
    ' that is another item's code is refused with its notice and not added to the sub-barcodes grid.
    <Fact>
    Public Sub AnotherItemsCodeIsNotAddedAsASubBarcode()
        Dim f = Company()
        Item(f, "I76S1", "مسطرة ب76", Account(f, "7601", "بضاعة ب76"))
        Dim ctl = Function(c As Form, name As String) c.Controls.Find(name, True)(0)
        For Each s In {({"Form62", "ButtonItem0202", "ToolStripButton6"}), ({"Form231", "ButtonItem119", "ToolStripButton1"})}
            WithScreens(Sub(boxes)
                            Dim c = Opened(s(0), Sub() ProgramFixture.ClickMenu(f, s(1)))
                            CType(ctl(c, "TabControl1"), TabControl).SelectedTab = CType(ctl(c, "TabPage3"), TabPage)
                            Application.DoEvents()
                            CType(c.GetType().GetProperty(s(2), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(c), ToolStripItem).PerformClick()
                            boxes.Texts.Clear()
                            ctl(c, "TextBox36").Text = "I76S1"
                            Raise(ctl(c, "TextBox36"), "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                            Assert.Contains(boxes.Texts, Function(t) t.Contains("هذا الرمز مستخدم"))
                            Assert.DoesNotContain(CType(ctl(c, "DataGridView5"), DataGridView).Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "I76S1")
                        End Sub)
        Next
    End Sub

    ' Directories > Items directory (Form62): an item bought in its first unit, whose first and second units are then
    ' swapped on its card, keeps the purchase in its unit's new name (the second unit's rename moved it back).
    <Fact>
    Public Sub SwappedUnitsKeepTheBoughtRowInItsUnit()
        Dim f = Company()
        Dim acc = Account(f, "7602", "بضاعة ج76")
        WithScreens(Sub()
                        Dim c = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        Dim u = CType(Opened("Form194", Sub() c.ToolStripMenuItem7.PerformClick()), Form194)
                        For Each n In {({"قطعة", "Piece"}), ({"علبة", "Box"})}
                            If Rows("select * from unites where uname = '" & n(0) & "'").Count = 0 Then
                                u.ToolStripButton1.PerformClick()
                                u.TextBox1.Text = n(0) : u.TextBox2.Text = n(1)
                                u.ToolStripButton2.PerformClick()
                            End If
                        Next
                    End Sub)
        WithScreens(Sub()
                        Dim c = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        c.TabControl1.SelectedTab = c.TabPage3
                        Application.DoEvents()
                        c.ToolStripButton6.PerformClick()
                        c.TextBox19.Text = "I76U2" : c.TextBox18.Text = "دفتر ج76" : c.ComboBox7.Text = acc
                        c.ComboBox1.Text = "علبة" : c.ComboBox3.Text = "قطعة" : c.TextBox14.Text = "10"
                        c.ToolStripButton7.PerformClick()
                    End Sub)
        Dim made = Bought(f, "I76U2", "دفتر ج76", 1, Nothing)
        WithScreens(Sub()
                        Dim c = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        c.TextBox59.Text = "دفتر ج76"
                        c.ListBox12.SelectedIndex = 0
                        Raise(c.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        c.ComboBox1.Text = "قطعة" : c.ComboBox3.Text = "علبة"
                        c.ToolStripButton7.PerformClick()
                    End Sub)
        Assert.Equal({"قطعة"}, Moves(made).Select(Function(r) CStr(r("unite"))))
    End Sub

    ' Stores > Items directory (tree) (Form231): an assembled item (kind 4) found by the search shows its own card,
    ' not its component's: the note under the components grid is the one saved with it.
    <Fact>
    Public Sub AnAssembledItemShowsItsOwnNote()
        Dim f = Company()
        Dim acc = Account(f, "7101", "بضاعة ب71")
        WithScreens(Sub()
                        Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                        d.TabControl1.SelectedTab = d.TabPage3
                        Application.DoEvents()
                        d.ToolStripButton1.PerformClick()
                        d.TextBox19.Text = "I71C1" : d.TextBox18.Text = "مكون ب71" : d.TextBox6.Text = "3" : d.ComboBox7.Text = acc
                        d.TextBox52.Text = "ملاحظة المكون"
                        d.ToolStripButton2.PerformClick()
                        d.ToolStripButton1.PerformClick()
                        d.RadioButton2.Checked = True
                        d.TabControl1.SelectedTab = d.TabPage8
                        Application.DoEvents()
                        Edit(d.DataGridView2, "Column13", "I71C1")
                        d.TabControl1.SelectedTab = d.TabPage3
                        Application.DoEvents()
                        d.TextBox19.Text = "I71K1" : d.TextBox18.Text = "مجمع ب71" : d.TextBox6.Text = "9" : d.ComboBox7.Text = acc
                        d.TextBox52.Text = "ملاحظة المجمع"
                        d.ToolStripButton2.PerformClick()
                    End Sub)
        Assert.Single(Rows("select * from drarador009 where taa04 = 'I71C1'"))
        WithScreens(Sub()
                        Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                        For Each name In {"مكون ب71", "مجمع ب71"}
                            d.TextBox59.Text = name
                            d.ListBox12.SelectedIndex = 0
                            Raise(d.ListBox12, "OnDoubleClick", EventArgs.Empty)
                        Next
                        Assert.Equal("ملاحظة المجمع", d.TextBox52.Text)
                    End Sub)
    End Sub

    ' Stores > Items directory (tree) (Form231), warehouses page: a warehouse renamed to another warehouse's name is
    ' merged into it once the merge question is answered OK, so one warehouse of that name is left (the check ran by
    ' the old name: no question came, and two warehouses had the name).
    <Fact>
    Public Sub AStoreRenamedToAnotherStoresNameIsMergedIntoIt()
        Dim f = Company()
        Dim names = {"I72 مستودع أ", "I72 مستودع ب"}
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                        d.TabControl1.SelectedTab = d.TabPage1
                        Application.DoEvents()
                        For Each name In names
                            d.ToolStripButton1.PerformClick()
                            d.TextBox5.Text = name
                            d.ToolStripButton2.PerformClick()
                        Next
                        Dim row = d.DataGridView6.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Column32").Value) = names(0))
                        d.DataGridView6.CurrentCell = row.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                        Raise(d.DataGridView6, "OnClick", EventArgs.Empty)
                        d.TextBox5.Text = names(1)
                        boxes.Texts.Clear()
                        d.ToolStripButton2.PerformClick()
                        Assert.Contains(boxes.Texts, Function(t) t.Contains("دمج") OrElse t.Contains("merge"))
                    End Sub)
        Assert.Equal({names(1)}, Rows("select * from stores1 where sname like 'I72%'").Select(Function(r) CStr(r("sname"))))
    End Sub

    ' Stock reports > item price analysis (Form232): an item bought once in the period shows that purchase's price as its
    ' first, average and last purchase price (average and last were 0 for a single purchase).
    <Fact>
    Public Sub ThePriceAnalysisOfAnItemBoughtOnceShowsItsPrice()
        Dim f = Company()
        Bought(f, "I72P1", "مقص ب72", 4, "آجل")
        WithScreens(Sub(boxes)
                        Dim r = CType(Opened("Form232", Sub() ProgramFixture.ClickMenu(f, "ButtonItem118")), Form232)
                        Raise(r.Label7, "OnClick", EventArgs.Empty)
                        r.ListView2.Items.Cast(Of ListViewItem)().Single(Function(x) x.Text = "I72P1").Selected = True
                        Raise(r.ListView2, "OnDoubleClick", EventArgs.Empty)
                        r.ToolStripButton1.PerformClick()
                        Dim row = r.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CStr(x.Cells("Column54").Value) = "I72P1")
                        Assert.Equal({2.0, 2.0, 2.0}, {"Column9", "Column8", "Column7"}.Select(Function(c) Val(CStr(row.Cells(c).Value))))
                    End Sub)
    End Sub

    ' Stores > applications (Form239): an application brought back from the list, then a click on the list's empty space
    ' (nothing selected), edited and saved keeps the edit (the click emptied the id the save looks for).
    <Fact>
    Public Sub AnApplicationEditedAfterAClickBesideTheListKeepsTheEdit()
        Dim f = Company()
        WithScreens(Sub()
                        Dim a = CType(Opened("Form239", Sub() ProgramFixture.ClickMenu(f, "ButtonItem39")), Form239)
                        a.ToolStripButton1.PerformClick()
                        a.TextBox35.Text = "تطبيق ب72" : a.TextBox1.Text = "12"
                        a.ToolStripButton2.PerformClick()
                        Dim row = a.ListView2.Items.Cast(Of ListViewItem)().Single(Function(x) x.SubItems(1).Text = "تطبيق ب72")
                        row.Selected = True
                        Application.DoEvents()
                        row.Selected = False
                        Application.DoEvents()
                        a.TextBox1.Text = "15"
                        a.ToolStripButton2.PerformClick()
                    End Sub)
        Assert.Equal("15", CStr(Rows("select * from libraa24 where taa02 = 'تطبيق ب72'").Single()("taa04")))
    End Sub

    ' Stores > delivery-app sales (Form240): the payment summary ends with the credit row when fewer than twelve card
    ' accounts are set (the rows stopped at the first empty card slot).
    <Fact>
    Public Sub TheDeliveryAppSalesSummaryHasTheCreditRow()
        Dim f = Company()
        WithScreens(Sub()
                        Dim r = CType(Opened("Form240", Sub() ProgramFixture.ClickMenu(f, "ButtonItem82")), Form240)
                        r.ToolStripButton1.PerformClick()
                        Assert.Contains(r.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(x) CStr(x.Cells("Column20").Value) = "آجل")
                    End Sub)
    End Sub

    ' Invoices > goods-in invoice (Form177) whose row holds 2.5 pieces, then a purchase return of 1 piece whose row holds
    ' mat11 "0" (as older versions saved it), and Stores > item movement (Form35), which recalculates the item (Module1's
    ' Up_date_mat, Module5's update_mat): the return stays an out row of 1 (it took the previous row's quantities as an in
    ' row) and the balance of the store the return offers is 1.5 (each step was rounded).
    <Fact>
    Public Sub FractionalStockAndAnOldPurchaseReturnKeepTheirQuantities()
        Dim f = Company()
        Dim acc = {Account(f, "4401", "مورد g4"), Account(f, "4402", "ادخال مواد g4"), Account(f, "4403", "الصندوق g4")}
        Dim moves = Modify_table(Modify_table(Modify_table(Item(f, "G4K1", "قماش g4", acc(1)))))
        Dim column = ""
        Dim was = {bas510, bas513, bas511, bas656, bas657, bas10, repaybox, m_rebuy}
        bas510 = 1 : bas513 = 1 : bas511 = If(bas511 = "", "120", bas511) : bas656 = If(bas656 = "", acc(1), bas656) : bas657 = acc(1)
        bas10 = "0" : repaybox = acc(2) : m_rebuy = acc(1)
        Try
            WithScreens(Sub(boxes)
                            ' A store's balance column follows its place in snumber order (Up_date_mat): trem34, trem41,
                            ' then trem42 on.
                            Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                            Dim store = r.ComboBox2.Text
                            r.Close()
                            Dim place = Rows("select * from stores1 order by snumber").FindIndex(Function(x) CStr(x("sname")) = store)
                            column = If(place = 0, "trem34", If(place = 1, "trem41", "trem" & (40 + place)))
                            Dim g = CType(Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58")), Form177)
                            g.ToolStripButton1.PerformClick()
                            g.TextBox2.Text = acc(0) : g.ComboBox2.Text = store
                            Edit(g.DataGridView1, "Column1", "G4K1") : Edit(g.DataGridView1, "Column3", "1") : Edit(g.DataGridView1, "Column7", "2")
                            g.ToolStripButton2.PerformClick()
                            r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                            Edit(r.DataGridView1, "Column1", "G4K1") : Edit(r.DataGridView1, "Column3", "1") : Edit(r.DataGridView1, "Column7", "2")
                            r.ComboBox1.Text = "نقدي" : r.ComboBox2.Text = store
                            r.ToolStripButton2.PerformClick()
                            Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update " & moves & " set amo = '2.5' where bkind = N'فاتورة ادخال'", cn)
                                cn.Open() : cmd.ExecuteNonQuery()
                                cmd.CommandText = "update " & moves & " set mat11 = '0' where bkind = N'مرتجع شراء نقدي'"
                                cmd.ExecuteNonQuery()
                            End Using
                            Dim m = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                            m.Label26.Text = "G4K1"
                            m.ToolStripButton1.PerformClick()
                            Dim back = Rows("select * from " & moves & " where bkind = N'مرتجع شراء نقدي'")
                            Assert.True(back.Count = 1, String.Join(" | ", boxes.Texts))
                            Assert.Equal({0.0, 1.0}, {Val(CStr(back(0)("a_in"))), Val(CStr(back(0)("a_out")))})
                        End Sub)
        Finally
            bas510 = was(0) : bas513 = was(1) : bas511 = was(2) : bas656 = was(3) : bas657 = was(4) : bas10 = was(5) : repaybox = was(6) : m_rebuy = was(7)
        End Try
        Assert.Equal(1.5, Val(CStr(Rows("select * from treetable1 where mnumber = 'G4K1'").Single()(column))))
    End Sub

    ' Point of sale (Form67) bill of an item, then Stores > item movement (Form35): the sale line's "show" item
    ' (ToolStripMenuItem2) opens the bill in the point of sale, whose lines carry fdiscount 2 (that code opened Form37).
    <Fact>
    Public Sub APointOfSaleLineOfTheItemMovementOpensInThePointOfSale()
        Dim f = Company()
        Dim acc = {Account(f, "4404", "صندوق البيع g4", "ميزانية", cash:=True), Account(f, "4405", "مبيعات g4"), Account(f, "4406", "خصم المبيعات g4")}
        Item(f, "G4P1", "قلم g4", acc(1))
        Dim was = {bas652, bas162, bas163, bas183, reselbox}
        bas652 = "67" : bas162 = acc(0) : bas163 = acc(1) : bas183 = acc(2) : reselbox = "الرئيسي"
        Try
            WithScreens(Sub(boxes)
                            Dim pos = CType(Opened("Form67", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0401")), Form67)
                            pos.TextBox1.Text = "G4P1"
                            Raise(pos.TextBox1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                            pos.TextBox5.Text = "10"
                            Raise(pos.TextBox5, "OnLeave", EventArgs.Empty)
                            Using New PrintDialogs
                                Raise(pos.Label34, "OnClick", EventArgs.Empty)
                            End Using
                            Dim m = CType(Opened("Form35", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0602")), Form35)
                            m.Label26.Text = "G4P1"
                            m.ToolStripButton1.PerformClick()
                            Dim sale = m.DataGridView1.Rows.Cast(Of DataGridViewRow)().Last(Function(x) CStr(x.Cells("Column3").Value) = "مبيع نقدي")
                            m.DataGridView1.CurrentCell = sale.Cells("Column3")
                            Raise(m.DataGridView1, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                            Opened("Form67", Sub() m.ToolStripMenuItem2.PerformClick())
                        End Sub)
        Finally
            bas652 = was(0) : bas162 = was(1) : bas163 = was(2) : bas183 = was(3) : reselbox = was(4)
        End Try
    End Sub

    ' An item bought on a purchase invoice (Form115) into the company's first store from supplier 4203, paid from
    ' box 4202 when cash, on the payment kind given (Nothing: the one the invoice starts on); its full name.
    Private Function Bought(f As Form1, code As String, name As String, qty As Integer, kind As String) As String
        Dim acc = {Account(f, "4201", "مشتريات ب42"), Account(f, "4202", "الصندوق ب42", "ميزانية"), Account(f, "4203", "مورد ب42", "ميزانية", True)}
        Dim made = Item(f, code, name, acc(0))
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                        Edit(p.DataGridView1, "Column1", code) : Edit(p.DataGridView1, "Column3", CStr(qty)) : Edit(p.DataGridView1, "Column7", "2")
                        p.ComboBox7.Text = acc(0) : p.ComboBox4.Text = acc(1)
                        p.TextBox2.Text = acc(2)
                        Raise(p.TextBox2, "OnLeave", EventArgs.Empty)
                        If kind IsNot Nothing Then p.ComboBox1.Text = kind
                        p.ToolStripButton2.PerformClick()
                    End Sub)
        Return made
    End Function

    ' An account made in the chart of accounts (Form113), as a trading account (or of the kind given; a supplier with
    ' RadioButton7, which copies it to the address book the invoices look suppliers up in; a cash account with
    ' RadioButton8); its full name (acom).
    Private Function Account(f As Form1, number As String, name As String, Optional kind As String = "متاجرة", Optional supplier As Boolean = False, Optional cash As Boolean = False) As String
        If Rows("select * from treetable where anumber = '" & number & "'").Count = 0 Then
            WithScreens(Sub()
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = number : t.TextBox2.Text = name : t.ComboBox1.Text = kind
                            t.RadioButton7.Checked = supplier : t.RadioButton8.Checked = cash
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable where anumber = '" & number & "'").Single()("acom"))
    End Function

    ' An item made in the items directory (Form231) with a cost of 3 and its goods account; its full name (mcom).
    Private Function Item(f As Form1, code As String, name As String, account As String) As String
        If Rows("select * from treetable1 where mnumber = '" & code & "'").Count = 0 Then
            WithScreens(Sub()
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = code : d.TextBox18.Text = name : d.TextBox6.Text = "3" : d.ComboBox7.Text = account
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable1 where mnumber = '" & code & "'").Single()("mcom"))
    End Function

    ' The company with a store, as the other stock tests make it.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Return f
    End Function

    Private Shared Function Moves(item As String) As List(Of DataRow)
        Return Rows("select * from " & Modify_table(Modify_table(Modify_table(item))))
    End Function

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

    ' Types the text into the first row's cell, as a user does.
    Private Shared Sub Edit(g As DataGridView, column As String, text As String)
        g.CurrentCell = g.Rows(0).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' Stores > stagnant items (Form36): after a run for a name that matches no item, a run for an item's name goes on
    ' and fills the grid (the unknown name's flag stayed set, and every later run stopped before the grid).
    <Fact>
    Public Sub TheStagnantItemsRunAgainAfterAnUnknownName()
        Dim f = Company()
        Dim made = Item(f, "I36S1", "مادة راكدة ب36", Account(f, "3611", "مواد راكدة ب36"))
        WithScreens(Sub(boxes)
                        Dim r = CType(Opened("Form36", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0604")), Form36)
                        For Each name In {"لا يوجد ب36", made}
                            r.TextBox1.Text = name
                            r.ToolStripButton1.PerformClick()
                            Application.DoEvents()
                        Next
                        Assert.True(r.DataGridView1.Rows.Count >= 50, r.DataGridView1.Rows.Count & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Industry > manufacturing invoice (Form74): deleting an invoice whose made item was renamed since it was saved
    ' stops at "check the item's name" and keeps the raw material's out row (it was deleted before the made row's
    ' name was found unknown, and the invoice stayed without it).
    <Fact>
    Public Sub AManufacturingInvoiceWithARenamedItemKeepsItsRowsOnDelete()
        Dim f = Company()
        Dim store = CStr(Rows("select * from stores1 order by serial").First()("sname"))
        Dim acc = {Account(f, "3696", "مواد أولية g6"), Account(f, "3697", "مواد مصنعة g6")}
        Dim raw = Item(f, "g6R1", "خشب g6", acc(0))
        Item(f, "g6F1", "كرسي g6", acc(0))
        Dim number As String = Nothing, saved = 0
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form74", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0410")), Form74)
                        m.TextBox1.Text = acc(0) : m.TextBox2.Text = acc(1)
                        m.ComboBox1.Text = store : m.ComboBox2.Text = store
                        Edit(m.DataGridView1, "Column6", "g6R1") : Edit(m.DataGridView1, "Column2", "2") : Edit(m.DataGridView1, "Column4", "3")
                        Edit(m.DataGridView4, "Column40", "g6F1") : Edit(m.DataGridView4, "Column42", "1") : Edit(m.DataGridView4, "Column44", "6")
                        m.ToolStripButton11.PerformClick()
                        number = CStr(Rows("select * from bill9 where bill940 = 'g6R1'").Last()("bill901"))
                        saved = Rows("select * from bill9 where bill901 = '" & number & "'").Count
                    End Sub)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update treetable1 set mname = N'كرسي جديد g6' where mnumber = 'g6F1'", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form74", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0410")), Form74)
                        m.ToolStripTextBox1.Text = CStr(Val(number))
                        Raise(m.ToolStripTextBox1.Control, "OnLeave", EventArgs.Empty)
                        boxes.Texts.Clear()
                        m.ToolStripButton3.PerformClick()
                        Application.DoEvents()
                        Assert.DoesNotContain("لقد تم حذف الفاتورة بنجاح ", boxes.Texts)
                    End Sub)
        Assert.Equal(saved, Rows("select * from bill9 where bill901 = '" & number & "'").Count)
        Assert.Equal(2.0, Val(CStr(Moves(raw).Single(Function(r) CStr(r("bkind")) = "تصنيع إخراج")("a_out"))))
    End Sub

    ' Industry > manufacturing invoice (Form74): a line's code typed again keeps one entry per unit of the item in
    ' the line's unit list, in the raw grid and in the made grid (each edit appended the units once more).
    <Fact>
    Public Sub AManufacturingLineCodedTwiceListsItsUnitsOnce()
        Dim f = Company()
        Dim acc = Account(f, "3698", "مواد وحدات g6")
        Item(f, "g6U1", "لوح g6", acc)
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form74", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0410")), Form74)
                        Dim counts As New List(Of Integer)
                        For Each g In {New With {.Grid = m.DataGridView1, .Code = "Column6", .Unit = "Column3"},
                                       New With {.Grid = m.DataGridView4, .Code = "Column40", .Unit = "Column43"}}
                            For n = 1 To 2
                                Edit(g.Grid, g.Code, "g6U1")
                                counts.Add(CType(g.Grid.Rows(0).Cells(g.Unit), DataGridViewComboBoxCell).Items.Count)
                            Next
                        Next
                        Assert.True(counts(0) > 0 AndAlso counts(0) = counts(1) AndAlso counts(2) = counts(3), String.Join(" ", counts) & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Invoices > quotation (Form167) and sales invoice (Form263, and Form251 of bas653 and bas785 "1"): the earliest
    ' expiry date with stock is found past a first date whose stock is all gone (the balance of that date replaced
    ' the list of dates, and the next date was read from it).
    <Fact>
    Public Sub TheExpiryDateIsFoundAfterOneSoldOut()
        Dim f = Company()
        Dim made = Item(f, "I167E", "مادة صلاحية ب167", Account(f, "1671", "مواد ب167"))
        For Each m In {"2027/01/01|5|0", "2027/01/01|0|5", "2027/02/01|3|0"}
            Dim p = m.Split("|"c)
            AccountsTests.AddRow(Modify_table(Modify_table(Modify_table(made))), "v_end=" & p(0), "a_in=" & p(1), "a_out=" & p(2))
        Next
        Dim found As New List(Of String), texts As New List(Of String)
        Dim was = {bas750, bas653, bas785}
        Try
            WithScreens(Sub(boxes)
                            For Each open In {"ButtonItem54|Form167|0", "ButtonItem0402|Form263|0", "ButtonItem0402|Form251|1"}
                                Dim p = open.Split("|"c)
                                bas750 = "0" : bas653 = p(2) : bas785 = p(2)
                                Dim screen = Opened(p(1), Sub() ProgramFixture.ClickMenu(f, p(0)))
                                Dim shown = boxes.Texts.Count
                                screen.GetType().GetMethod("chek_date_ex", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase).Invoke(screen, {"I167E"})
                                found.Add(CStr(screen.GetType().GetField("now_date_exp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(screen)))
                                texts.AddRange(boxes.Texts.Skip(shown))
                            Next
                        End Sub)
        Finally
            bas750 = was(0) : bas653 = was(1) : bas785 = was(2)
        End Try
        Assert.Equal({"2027/02/01", "2027/02/01", "2027/02/01"}, found)
        Assert.Empty(texts)
    End Sub
End Class
