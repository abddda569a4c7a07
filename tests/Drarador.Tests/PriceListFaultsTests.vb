Imports System.Data.SqlClient

' Stores > update sales price list (Form79, ButtonItem0603): the listings of its two tabs, its code search and its
' price recalculation (account 7701, items g7...).
<Collection("program")>
Public Class PriceListFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The stock and margin tab, the one the screen opens on: items without a price are listed, and so is every item
    ' after them (the margin of a zero net price stopped the listing at the first such item).
    <Fact>
    Public Sub ThePriceListGoesOnPastAnItemWithoutAPrice()
        Dim f = program.MainForm()
        Dim acc = Account(f, "7701", "g7 مواد الاسعار")
        Item(f, "g7Z1", "g7 مادة بلا سعر 1", acc)
        Item(f, "g7Z2", "g7 مادة بلا سعر 2", acc)
        Execute("update treetable1 set trem35 = '3', pro1 = '0', pro2 = '0', pro3 = '0', pro4 = '0', pro5 = '0', pro6 = '0', discount = '0' where mnumber = 'g7Z1' or mnumber = 'g7Z2'")
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form79", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0603")), Form79)
                        m.ToolStripButton1.PerformClick()
                        Application.DoEvents()
                        Dim codes = m.DataGridView2.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Column20").Value)).ToList()
                        Assert.True(codes.Contains("g7Z1") AndAlso codes.Contains("g7Z2"), String.Join(" ", codes) & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' The same tab on a machine whose dates are written with dots (de-DE): the tax is this quarter's rate, not the
    ' first quarter's.
    <Fact>
    Public Sub ThePriceListTaxesWithThisQuartersRate()
        Dim f = program.MainForm()
        Dim acc = Account(f, "7701", "g7 مواد الاسعار")
        Item(f, "g7T1", "g7 مادة ضريبة", acc)
        Execute("update treetable1 set pro1 = '100', pro2 = '100', pro3 = '100', pro4 = '100', pro5 = '100', pro6 = '100', discount = '0', trem61 = '5', trem68 = '6', trem69 = '7', trem70 = '15' where mnumber = 'g7T1'")
        Dim rate = {5, 6, 7, 15}((DateTime.Now.Month - 1) \ 3)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form79", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0603")), Form79)
                        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                        Try
                            m.ToolStripButton1.PerformClick()
                            Application.DoEvents()
                        Finally
                            Threading.Thread.CurrentThread.CurrentCulture = culture
                        End Try
                        Dim row = m.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Column20").Value) = "g7T1")
                        Assert.True(CDbl(rate) = CDbl(row.Cells("Column14").Value), row.Cells("Column14").Value & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' The price tab: a new price worked out from the listed price with a percentage, with neither rounding option
    ' chosen, is written into the chosen price column (it was left empty, and saving then wrote 0).
    <Fact>
    Public Sub APercentageWithoutRoundingGivesTheNewPrice()
        Dim f = program.MainForm()
        Dim acc = Account(f, "7701", "g7 مواد الاسعار")
        Item(f, "g7F1", "g7 مادة نسبة", acc)
        Execute("update treetable1 set trem35 = '20' where mnumber = 'g7F1'")
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form79", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0603")), Form79)
                        m.TabControl1.SelectedTab = m.TabItem1
                        m.TextBox3.Text = "g7F1"
                        m.ToolStripButton1.PerformClick()
                        Application.DoEvents()
                        Assert.True(m.DataGridView1.Rows.Count > 0 AndAlso CStr(m.DataGridView1.Rows(0).Cells("Column1").Value) = "g7F1", String.Join(" | ", boxes.Texts))
                        m.RadioButton5.Checked = False : m.RadioButton6.Checked = False
                        m.TextBox4.Text = "10"
                        m.ComboBox1.SelectedItem = "مفرق"
                        Application.DoEvents()
                        Assert.True(22.0 = Val(CStr(m.DataGridView1.Rows(0).Cells("Column9").Value)), CStr(m.DataGridView1.Rows(0).Cells("Column9").Value) & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' The code search: part of an item's third-unit code lists that unit once, under its own code.
    <Fact>
    Public Sub PartOfAThirdUnitCodeListsThatUnitOnce()
        Dim f = program.MainForm()
        Dim acc = Account(f, "7701", "g7 مواد الاسعار")
        Item(f, "g7B1", "g7 مادة وحدات", acc)
        Execute("update treetable1 set trem10 = 'g7B1two', trem11 = 'g7B1three', unite2 = 'g7u2', unite3 = 'g7u3' where mnumber = 'g7B1'")
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form79", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0603")), Form79)
                        m.TextBox3.Text = "g7B1thr"
                        Application.DoEvents()
                        Dim listed = m.ListView2.Items.Cast(Of ListViewItem)().Select(Function(x) x.Text).ToArray()
                        Assert.True({"g7B1three"}.SequenceEqual(listed), String.Join(" ", listed) & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' The "all items" label lists every item by code, name and unit, and the one picked is the item searched for.
    <Fact>
    Public Sub TheAllItemsListGivesThePickedItem()
        Dim f = program.MainForm()
        Dim acc = Account(f, "7701", "g7 مواد الاسعار")
        Item(f, "g7L1", "g7 مادة القائمة", acc)
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form79", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0603")), Form79)
                        Raise(m.Label2, "OnClick", EventArgs.Empty)
                        Dim picked = m.ListView1.Items.Cast(Of ListViewItem)().SingleOrDefault(Function(x) x.Text = "g7L1")
                        Assert.True(picked IsNot Nothing, m.ListView1.Items.Count & " / " & String.Join(" | ", boxes.Texts))
                        picked.Selected = True
                        Raise(m.ListView1, "OnDoubleClick", EventArgs.Empty)
                        Assert.True("g7L1|g7 مادة القائمة" = m.TextBox3.Text & "|" & m.TextBox1.Text, m.TextBox3.Text & "|" & m.TextBox1.Text & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' An account made in the chart of accounts (Form113), as a trading account; its full name (acom).
    Private Function Account(f As Form1, number As String, name As String) As String
        If Rows("select * from treetable where anumber = '" & number & "'").Count = 0 Then
            WithScreens(Sub()
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = number : t.TextBox2.Text = name : t.ComboBox1.Text = "متاجرة"
                            t.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return CStr(Rows("select * from treetable where anumber = '" & number & "'").Single()("acom"))
    End Function

    ' An item made in the items directory (Form231) with a cost of 3 and its goods account.
    Private Sub Item(f As Form1, code As String, name As String, account As String)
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
        Assert.True(Rows("select * from treetable1 where mnumber = '" & code & "'").Count = 1, code & " was not made")
    End Sub

    Private Shared Sub Execute(sql As String)
        Using c As New SqlConnection(CSUD)
            c.Open()
            Call New SqlCommand(sql, c).ExecuteNonQuery()
        End Using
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

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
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
