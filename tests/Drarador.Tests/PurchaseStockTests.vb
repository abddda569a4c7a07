Imports System.Data.SqlClient

' Purchase, stock and manufacturing jobs (issue 26), each driven through its screen from Form1's menus.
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

    ' Stores > store priorities (Form82): the store list is filled at Load and a user's priority row is saved.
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
                    End Sub)
        Assert.Contains(Rows("select * from bshow4 where bshow1 = '" & ProgramFixture.User & "'"), Function(r) CStr(r("bshow2")) = store)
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

    ' Types the text into the cell of the grid's first row, as a user does.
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
End Class
