Imports System.Data.SqlClient

' The items directory's search and item card, the sales invoice and the restaurant's point of sale, each driven from
' Form1's menus.
<Collection("program")>
Public Class SalesAndItemsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Directories > items directory (Form62), opened again after an item with no group was saved: its node, the first
    ' of the tree (selected while the tree is drawn), is found by the search box and a double click on the found line
    ' loads its card.
    <Fact>
    Public Sub TheItemsSearchLoadsTheFirstItemOfTheTree()
        Dim f = program.MainForm()
        If Rows("select * from treetable where anumber = '3S31'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "3S31" : a.TextBox2.Text = "S3 مبيعات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        If Rows("select * from treetable1 where mnumber = '00S3'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton6.PerformClick()
                            d.TextBox19.Text = "00S3" : d.TextBox18.Text = "S3 قلم بلا مجموعة"
                            d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '3S31'").Single()("acom"))
                            d.ToolStripButton7.PerformClick()
                        End Sub)
        End If
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        Assert.True(d.TreeView1.SelectedNode IsNot Nothing AndAlso d.TreeView1.SelectedNode.Text = "S3 قلم بلا مجموعة  -00S3",
                                    "first node: " & If(d.TreeView1.SelectedNode Is Nothing, "none", d.TreeView1.SelectedNode.Text))
                        d.TextBox59.Text = "بلا مجموعة"
                        d.TextBox59.GetType().GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.TextBox59, {EventArgs.Empty})
                        Assert.Contains("S3 قلم بلا مجموعة  -00S3", d.ListBox12.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
                        d.ListBox12.SelectedItem = "S3 قلم بلا مجموعة  -00S3"
                        d.ListBox12.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.ListBox12, {EventArgs.Empty})
                        Application.DoEvents()
                        Assert.True("00S3" = d.TextBox19.Text, String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Directories > items directory (Form62), item page: the next-code button (Button15), with no group, carries a code
    ' ending in 9 into the digits before it and keeps the rest (the item card's new_id, Form104, gave 200110 for
    ' 1200109, nothing for a letter before six digits, and A1000000 for A99999).
    <Fact>
    Public Sub TheNextCodeAfterANineKeepsTheCodesLead()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                        d.TabControl1.SelectedTab = d.TabPage3
                        Application.DoEvents()
                        d.ToolStripButton6.PerformClick()
                        For Each pair In {"1200109|1200110", "A300019|A300020", "A99999|A100000"}
                            Dim p = pair.Split("|"c)
                            d.TextBox16.Text = "" : d.TextBox19.Text = p(0)
                            d.Button15.PerformClick()
                            Assert.Equal(p(1), d.TextBox19.Text)
                        Next
                    End Sub)
    End Sub

    ' Invoices > sales invoice (Form263): an invoice saved, brought back by its number, edited and saved again, then
    ' deleted, shows no message but its question and its deletion notice (A4493 'no such table' came for the goods
    ' delivery account and the invoice's bill9 account when they are left empty).
    <Fact>
    Public Sub ASalesInvoiceIsEditedAndDeletedWithNoMessage()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
                        For Each a In {"3S41|S3 مبيعات فاتورة|متاجرة", "3S42|S3 صندوق فاتورة|ميزانية"}
                            Dim p = a.Split("|"c)
                            If Rows("select * from treetable where anumber = '" & p(0) & "'").Count = 0 Then
                                Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                t.ToolStripButton1.PerformClick()
                                t.TextBox1.Text = p(0) : t.TextBox2.Text = p(1) : t.ComboBox1.Text = p(2)
                                t.ToolStripButton2.PerformClick()
                                t.Close()
                            End If
                        Next
                        If Rows("select * from currency").Count = 0 Then
                            Dim money = CType(Opened("Form52", Sub() ProgramFixture.ClickMenu(f, "ButtonItem95")), Form52)
                            money.ToolStripButton1.PerformClick()
                            money.TextBox1.Text = "دينار" : money.TextBox3.Text = "Dinar" : money.TextBox2.Text = "1"
                            money.ToolStripButton2.PerformClick()
                            money.Close()
                        End If
                        If Rows("select * from treetable1 where mnumber = '3S4I'").Count = 0 Then
                            Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton6.PerformClick()
                            d.TextBox19.Text = "3S4I" : d.TextBox18.Text = "S3 مسطرة فاتورة" : d.TextBox6.Text = "10"
                            d.ComboBox7.Text = Acc("3S41")
                            d.ToolStripButton7.PerformClick()
                            d.Close()
                        End If
                    End Sub)
        Dim was = {m_sel, m_sdis_s, m_tran_s, d_payment, selbox, bas249, bas41, bas42, bas417, bas750, bas653}
        If bas42 = "" Then bas42 = CStr(Rows("select * from currency").First()("cname"))
        m_sel = Acc("3S41") : m_sdis_s = Acc("3S41") : m_tran_s = Acc("3S41") : d_payment = Acc("3S42") : selbox = Acc("3S42")
        bas249 = "" : bas41 = "" : bas417 = "1" : bas750 = "0" : bas653 = "0"
        Try
            WithScreens(Sub(boxes)
                            Dim inv = CType(Opened("Form263", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0402")), Form263)
                            Dim number = inv.ToolStripTextBox1.Text
                            Line(inv, "3S4I", "2")
                            Save(inv)
                            Assert.True(Rows("select * from bill2 where material = '" & "S3 مسطرة فاتورة  -3S4I" & "' and amo = '2'").Count = 1, String.Join(" | ", boxes.Texts))
                            boxes.Texts.Clear()
                            inv.ToolStripTextBox1.Text = number
                            inv.ToolStripTextBox1.GetType().GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(inv.ToolStripTextBox1, {EventArgs.Empty})
                            Application.DoEvents()
                            Line(inv, "3S4I", "3")
                            Save(inv)
                            Assert.True(Rows("select * from bill2 where material = '" & "S3 مسطرة فاتورة  -3S4I" & "' and amo = '3'").Count = 1, String.Join(" | ", boxes.Texts))
                            inv.ToolStripTextBox1.Text = number
                            inv.ToolStripTextBox1.GetType().GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(inv.ToolStripTextBox1, {EventArgs.Empty})
                            Application.DoEvents()
                            inv.ToolStripButton3.PerformClick()
                            Application.DoEvents()
                            Assert.Empty(Rows("select * from bill2 where material = '" & "S3 مسطرة فاتورة  -3S4I" & "'"))
                            Assert.True(boxes.Texts.All(Function(t) t.StartsWith("هل تريد") Or t.StartsWith("تمت")), String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            m_sel = was(0) : m_sdis_s = was(1) : m_tran_s = was(2) : d_payment = was(3) : selbox = was(4)
            bas249 = was(5) : bas41 = was(6) : bas42 = was(7) : bas417 = was(8) : bas750 = was(9) : bas653 = was(10)
        End Try
    End Sub

    ' Invoices > point of sale, the restaurant's (Form37, bas652 37), in a company whose VAT option was never saved
    ' (bas653 empty, read as no VAT as Form67 reads it): it opens with no conversion message (A3062 each time the
    ' totals were worked out, the tax label left empty).
    <Fact>
    Public Sub TheRestaurantPointOfSaleOpensWithNoVatOptionSaved()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
                        If Rows("select * from treetable where anumber = '3S51'").Count = 0 Then
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = "3S51" : t.TextBox2.Text = "S3 صندوق المطعم" : t.ComboBox1.Text = "ميزانية"
                            t.ToolStripButton2.PerformClick()
                        End If
                    End Sub)
        Dim was = {bas652, bas653, bas162}
        bas652 = "37" : bas653 = "" : bas162 = Acc("3S51")
        Try
            WithScreens(Sub(boxes)
                            Dim pos = CType(Opened("Form37", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0401")), Form37)
                            Assert.True(boxes.Texts.All(Function(t) Not t.Contains("Conversion")), String.Join(" | ", boxes.Texts))
                            Assert.Equal("0", pos.Label53.Text)
                        End Sub)
        Finally
            bas652 = was(0) : bas653 = was(1) : bas162 = was(2)
        End Try
    End Sub

    ' Point of sale (Form37), an assembled item (0S3B) of two parts: 100 pieces of the first, and 40 pieces of the second
    ' taken by its second unit, a box of 10 pieces: the count of bundles is the 4 boxes (the second part kept the first
    ' part's 100, as no unit branch matched its box).
    <Fact>
    Public Sub AnAssembledItemsCountTakesAPartsSecondUnit()
        Dim f = program.MainForm()
        If Rows("select * from treetable1 where mnumber = '0S3P'").Count = 0 Then
            WithScreens(Sub(boxes)
                            If Rows("select * from treetable where anumber = '3S31'").Count = 0 Then
                                Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                a.ToolStripButton1.PerformClick()
                                a.TextBox1.Text = "3S31" : a.TextBox2.Text = "S3 مبيعات" : a.ComboBox1.Text = "متاجرة"
                                a.ToolStripButton2.PerformClick()
                            End If
                            Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            For Each item In {"0S3P|S3 جزء أول", "0S3Q|S3 جزء بالعلبة"}
                                d.ToolStripButton6.PerformClick()
                                d.TextBox19.Text = item.Split("|"c)(0) : d.TextBox18.Text = item.Split("|"c)(1)
                                d.ComboBox7.Text = Acc("3S31")
                                d.ToolStripButton7.PerformClick()
                            Next
                        End Sub)
            Exec("update treetable1 set unite1 = 'S3 قطعة', trem34 = '100' where mnumber = '0S3P'")
            Exec("update treetable1 set unite1 = 'S3 قطعة', unite2 = 'S3 علبة', sub1 = '10', trem34 = '40' where mnumber = '0S3Q'")
            For Each part In {"0S3P|S3 قطعة", "0S3Q|S3 علبة"}
                Dim values = Enumerable.Range(1, 50).Select(Function(n) If(n = 3, "0S3B", If(n = 4, part.Split("|"c)(0), If(n = 6, "1", If(n = 7, part.Split("|"c)(1), "")))))
                Exec("insert into drarador009 values ('" & String.Join("', '", values) & "')")
            Next
        End If
        Using pos As New Form37()
            Assert.Equal(4, Val(pos.chk_tajmeee("0S3B")))
        End Using
    End Sub

    ' Directories > items directory > Tools > item card (Form104): a card of the confirmation list (drarador019) whose
    ' later fields were never filled (NULL, as a card written outside the card screen has them) picked in the list: the
    ' card says why it is not shown whole (those fields kept the card shown before, with no word).
    <Fact>
    Public Sub ACardWithEmptyFieldsSaysWhyItIsNotShownWhole()
        Dim f = program.MainForm()
        Exec("insert into drarador019 (mnumber, mname, mcom, mfraction, flength, mchek, unite1, trem1, trem25) values ('D77', 'بطاقة ب77', 'x', '', '', '1', 'قطعة', '', '')")
        Try
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form62", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0202")), Form62)
                            Dim card = CType(Opened("Form104", Sub() d.ToolStripMenuItem8.PerformClick()), Form104)
                            card.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = "D77").Selected = True
                            Application.DoEvents()
                            Assert.True("D77" = card.TextBox12.Text AndAlso boxes.Texts.Any(Function(t) t.Contains("DBNull")), String.Join(" | ", boxes.Texts))
                        End Sub)
        Finally
            Exec("delete from drarador019 where mnumber = 'D77'")
        End Try
    End Sub

    Private Shared Sub Exec(sql As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Types the item's code and the quantity into the invoice grid's first row, as a user does.
    Private Shared Sub Line(inv As Form263, code As String, quantity As String)
        Dim g = inv.DataGridView1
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
    Private Shared Sub Save(inv As Form263)
        inv.ToolStripButton2.PerformClick()
        Application.DoEvents()
        If inv.GroupBox22.Visible Then inv.Button8.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Acc(number As String) As String
        Return CStr(Rows("select * from treetable where anumber = '" & number & "'").Single()("acom"))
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

    ' The form of that type name that the action opens.
    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function
End Class
