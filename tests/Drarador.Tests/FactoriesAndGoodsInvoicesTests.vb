Imports System.Data.SqlClient

' The factories definition, the operating orders table, the opening goods invoice and the goods-in invoice, each
' driven through its screen from Form1's menus.
<Collection("program")>
Public Class FactoriesAndGoodsInvoicesTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Industry > factories definition (Form150): a factory picked in the list and deleted leaves the list.
    <Fact>
    Public Sub AFactoryDeletedLeavesTheList()
        Dim f = program.MainForm()
        Dim shown = Function(p As Form150) p.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(1).Text).ToList()
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form150", Sub() ProgramFixture.ClickMenu(f, "ButtonItem109")), Form150)
                        If Not shown(p).Contains("S4 مصنع مؤقت") Then
                            p.ToolStripButton1.PerformClick()
                            p.TextBox1.Text = "S4 مصنع مؤقت" : p.TextBox2.Text = "S4 Temp plant"
                            p.ToolStripButton2.PerformClick()
                        End If
                        p.ListView1.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(1).Text = "S4 مصنع مؤقت").Selected = True
                        Application.DoEvents()
                        p.ToolStripButton3.PerformClick()
                        Assert.Empty(Rows("select * from drarador029 where taa01 = 'S4 مصنع مؤقت'"))
                        Assert.DoesNotContain("S4 مصنع مؤقت", shown(p))
                    End Sub)
    End Sub

    ' Industry > factories definition (Form150): a factory picked in the list, then New, the pick undone and another
    ' factory saved, adds that factory and leaves the picked one (undoing the pick put the screen back on editing it).
    <Fact>
    Public Sub AFactoryAddedAfterAPickWasUndoneLeavesThePickedOne()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form150", Sub() ProgramFixture.ClickMenu(f, "ButtonItem109")), Form150)
                        p.ToolStripButton1.PerformClick()
                        p.TextBox1.Text = "S5 مصنع أول" : p.TextBox2.Text = "S5 First plant"
                        p.ToolStripButton2.PerformClick()
                        Dim picked = p.ListView1.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(1).Text = "S5 مصنع أول")
                        picked.Selected = True
                        Application.DoEvents()
                        p.ToolStripButton1.PerformClick()
                        picked.Selected = False
                        Application.DoEvents()
                        p.TextBox1.Text = "S5 مصنع ثان" : p.TextBox2.Text = "S5 Second plant"
                        p.ToolStripButton2.PerformClick()
                        Assert.Equal(2, Rows("select * from drarador029 where taa01 like 'S5 %'").Count)
                    End Sub)
    End Sub

    ' Industry > operating orders table (Form141): a factory with no orders shows an empty table, with no message
    ' (A3189 'Count is less than or equal to 0' on opening and on each refresh).
    <Fact>
    Public Sub AFactoryWithNoOrdersShowsAnEmptyTable()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form150", Sub() ProgramFixture.ClickMenu(f, "ButtonItem109")), Form150)
                        If Rows("select * from drarador029 where taa01 = 'S4 مصنع فارغ'").Count = 0 Then
                            p.ToolStripButton1.PerformClick()
                            p.TextBox1.Text = "S4 مصنع فارغ" : p.TextBox2.Text = "S4 Empty plant"
                            p.ToolStripButton2.PerformClick()
                        End If
                    End Sub)
        WithScreens(Sub(boxes)
                        Dim w = CType(Opened("Form141", Sub() ProgramFixture.ClickMenu(f, "ButtonItem97")), Form141)
                        Dim plant = If(close_lan = "2", "S4 Empty plant", "S4 مصنع فارغ")
                        w.ComboBox14.SelectedIndex = w.ComboBox14.Items.IndexOf(plant)
                        w.ToolStripButton2.PerformClick()
                        Application.DoEvents()
                        Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
                        Assert.Equal(plant, w.ComboBox14.Text)
                    End Sub)
    End Sub

    ' Industry > operating orders table (Form141): two ticked orders are both returned, their rows deleted (the grid
    ' was reloaded after the first, its ticks cleared, so only the first went).
    <Fact>
    Public Sub TwoTickedOrdersAreBothReturned()
        Dim f = program.MainForm()
        Try
            AccountsTests.AddRow("drarador029", "taa01=g4Plant", "taa02=g4Plant")
            For Each n In {"9401", "9402", "9403"}
                AccountsTests.AddRow("bshow2", "bshow3=g4Branch", "bshow4=" & n, "bshow11=printed", "bshow14=g4Plant", "bshow15=1")
            Next
            WithScreens(Sub(boxes)
                            Dim w = CType(Opened("Form141", Sub() ProgramFixture.ClickMenu(f, "ButtonItem97")), Form141)
                            w.ComboBox14.SelectedIndex = w.ComboBox14.Items.IndexOf("g4Plant")
                            w.DataGridView1.CurrentCell = w.DataGridView1.Rows(1).Cells("Column1")
                            w.DataGridView1.Rows(0).Cells("Column10").Value = True
                            w.DataGridView1.Rows(2).Cells("Column10").Value = True
                            w.ToolStripButton10.PerformClick()
                        End Sub)
            Assert.Equal({"9402"}, Rows("select * from bshow2 where bshow3 = 'g4Branch'").Select(Function(r) CStr(r("bshow4"))).ToArray())
        Finally
            Rows("delete from bshow2 where bshow3 = 'g4Branch'")
            Rows("delete from drarador029 where taa01 = 'g4Plant'")
        End Try
    End Sub

    ' Invoices > opening goods invoice (Form80) opens to a new invoice for a user whose input-language option is still
    ' unset, as a new company's is (its Load compared it as a number: A2185 'Conversion from string ""', and stopped
    ' before the new invoice).
    <Fact>
    Public Sub TheOpeningGoodsInvoiceOpensWithTheInputLanguageUnset()
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        Dim saved = {bas11, mony, m_fm}
        bas11 = "" : mony = If(mony = "", "S4 رأس مال -9401", mony) : m_fm = If(m_fm = "", "S4 بضاعة -9402", m_fm)
        Try
            WithScreens(Sub(boxes)
                            Opened("Form80", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0408"))
                            Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Conversion"))
                        End Sub)
        Finally
            bas11 = saved(0) : mony = saved(1) : m_fm = saved(2)
        End Try
    End Sub

    ' Invoices > goods-in invoice (Form177), its code and name columns shown, opens to a new invoice and saves its line
    ' for a user whose input-language, save-message and print-after-save options are still unset, as a new company's
    ' are (Load and the save compared them as numbers: A4179 and A2542 'Conversion from string ""', before the new
    ' invoice was set up and before anything was written); its note, typed with an apostrophe, is saved with the line
    ' (the line's insert had it spliced into its text and failed).
    <Fact>
    Public Sub AGoodsInInvoiceIsSavedWithItsOptionsUnset()
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        If Rows("select * from treetable where anumber = '9411'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "9411" : a.TextBox2.Text = "S4 بضاعة ادخال" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Dim account = CStr(Rows("select * from treetable where anumber = '9411'").Single()("acom"))
        If Rows("select * from treetable1 where mnumber = 'S4G1'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = "S4G1" : d.TextBox18.Text = "S4 مادة ادخال" : d.TextBox6.Text = "3"
                            d.ComboBox7.Text = account
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Dim before = Rows("select * from drarador37").Count
        Dim saved = {bas540, bas549, bas656, bas657, bas511}, shown = {bas510, bas513}
        bas510 = 1 : bas513 = 1 : bas511 = If(bas511 = "", "120", bas511) : bas540 = "" : bas549 = "" : bas656 = If(bas656 = "", account, bas656) : bas657 = If(bas657 = "", account, bas657)
        Try
            WithScreens(Sub(boxes)
                            Dim g = CType(Opened("Form177", Sub() ProgramFixture.ClickMenu(f, "ButtonItem58")), Form177)
                            g.TextBox2.Text = account
                            Edit(g.DataGridView1, "Column1", "S4G1")
                            Edit(g.DataGridView1, "Column3", "2")
                            g.TextBox3.Text = "S4 O'Neil"
                            boxes.Texts.Clear()
                            g.ToolStripButton2.PerformClick()
                            Application.DoEvents()
                            Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("Conversion"))
                            Assert.True(Rows("select * from drarador37").Count > before, String.Join(" | ", boxes.Texts))
                            Assert.Contains("S4 O'Neil", Rows("select * from drarador37").Last().ItemArray.Select(Function(v) CStr(v & "")))
                        End Sub)
        Finally
            bas540 = saved(0) : bas549 = saved(1) : bas656 = saved(2) : bas657 = saved(3) : bas511 = saved(4) : bas510 = shown(0) : bas513 = shown(1)
        End Try
    End Sub

    ''' <summary>Types the text into the first row's cell, as a user does.</summary>
    Private Shared Sub Edit(g As DataGridView, column As String, text As String)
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
