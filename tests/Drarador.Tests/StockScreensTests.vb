' Drives stock screens the way a user does: each test clicks a Form1 menu item, fills the opened
' screen and then checks its controls or reads the database back through Rows. WithScreens wraps
' every group of steps in a MessageBoxes that answers OK and records the message texts, then
' closes the forms those steps opened, even when an assertion fails. Opened returns the single new
' form of the named type. Setup data (store, account, items) is created only when a query finds it
' missing, so the tests can run again against the same database.
Imports System.Data.SqlClient

' The purchase return (Form241), the store priorities (Form82) and the groups
' (Form48), each driven through its screen from Form1's menus.
<Collection("program")>
Public Class StockScreensTests
    ''' <summary>
    ''' Shared fixture of the "program" collection; MainForm gives the running Form1.
    ''' </summary>
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Invoices > purchase return (Form241): a new return's rate box holds 1, and a code that starts several items'
    ' codes opens the item search panel, where the item double-clicked in the results fills the line.
    <Fact>
    Public Sub APurchaseReturnLineTakesTheItemPickedInTheSearchPanel()
        Dim f = Company()
        ' The account is created only when missing; the items below take this account's acom.
        If Rows("select * from treetable where anumber = '2641'").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.ToolStripButton1.PerformClick()
                            a.TextBox1.Text = "2641" : a.TextBox2.Text = "B26F مشتريات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        ' Two items whose codes both start with the code typed, so the line's lookup opens the search panel.
        For Each item In {"B26F41:B26F مسطرة بحث", "B26F42:B26F ممحاة بحث"}
            ' Each entry is "code:name", split on the colon.
            Dim code = item.Split(":"c)(0), name = item.Split(":"c)(1)
            If Rows("select * from treetable1 where mnumber = '" & code & "'").Count = 0 Then
                WithScreens(Sub(boxes)
                                Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                                ' The tab is selected and events are pumped before New, so New and
                                ' the typed fields act on that tab.
                                d.TabControl1.SelectedTab = d.TabPage3
                                Application.DoEvents()
                                d.ToolStripButton1.PerformClick()
                                d.TextBox19.Text = code : d.TextBox18.Text = name : d.TextBox6.Text = "2"
                                ' Single throws if account 2641 is missing or duplicated, which
                                ' stops the setup early.
                                d.ComboBox7.Text = CStr(Rows("select * from treetable where anumber = '2641'").Single()("acom"))
                                d.ToolStripButton2.PerformClick()
                            End Sub)
            End If
        Next
        WithScreens(Sub(boxes)
                        Dim r = CType(Opened("Form241", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0406")), Form241)
                        Assert.Equal("1", r.TextBox1.Text)
                        ' "B26F4" is the start of both B26F41 and B26F42, so the lookup matches
                        ' more than one item and the search panel must open.
                        Edit(r.DataGridView1, "Column1", "B26F4")
                        Assert.True(r.Panel3.Visible, "no search panel: " & String.Join(" | ", boxes.Texts))
                        ' The filter text narrows the results; DoEvents lets the results grid
                        ' refill before its rows are searched.
                        r.TextBox10.Text = "B26F م"
                        Application.DoEvents()
                        ' First throws when B26F42 is not among the results.
                        Dim hit = r.DataGridView2.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("Column54").Value) = "B26F42")
                        Dim cell = hit.Cells("Column54")
                        r.DataGridView2.CurrentCell = cell
                        Dim at = r.DataGridView2.GetCellDisplayRectangle(cell.ColumnIndex, hit.Index, False)
                        ' OnMouseDoubleClick is protected and is raised through Raise. The point
                        ' is 5 pixels inside the cell's display rectangle, so hit-testing lands on
                        ' the cell that was just made current.
                        Raise(r.DataGridView2, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, at.X + 5, at.Y + 5, 0))
                        Dim line = r.DataGridView1.Rows(0)
                        Assert.True("B26F42|B26F ممحاة بحث" = CStr(line.Cells("Column1").Value) & "|" & CStr(line.Cells("Column2").Value), String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Stores > store priorities (Form82), saved again right after logging in: the user's earlier rows are replaced,
    ' not kept beside the saved ones.
    <Fact>
    Public Sub StorePrioritiesSavedAfterLoggingInReplaceTheUsersRows()
        Dim f = Company()
        ' Company guarantees at least one stores1 row, so First has a store to use.
        Dim store = CStr(Rows("select * from stores1").First()("sname"))
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form82", Sub() ProgramFixture.ClickMenu(f, "ButtonItem19")), Form82)
                        s.ComboBox7.Text = ProgramFixture.User
                        Application.DoEvents()
                        ' Only when the user has no rows yet (the first row's store is empty) is
                        ' one row with priority 1 saved, so the second pass has earlier rows to
                        ' replace.
                        If CStr(s.DataGridView3.Rows(0).Cells("Column20").Value) = "" Then
                            Edit(s.DataGridView3, "Column20", store)
                            Edit(s.DataGridView3, "Column23", "1")
                            s.ToolStripButton2.PerformClick()
                        End If
                    End Sub)
        WithScreens(Sub(boxes)
                        ' Logging in again before reopening the screen is the condition under
                        ' test.
                        ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
                        Dim s = CType(Opened("Form82", Sub() ProgramFixture.ClickMenu(f, "ButtonItem19")), Form82)
                        s.ComboBox7.Text = ProgramFixture.User
                        Application.DoEvents()
                        ' Rows with a store are counted; after the save the table must hold
                        ' exactly that many rows for the user, so rows kept beside the new ones
                        ' would raise the count.
                        Dim shown = s.DataGridView3.Rows.Cast(Of DataGridViewRow)().Count(Function(x) CStr(x.Cells("Column20").Value) <> "")
                        ' Cleared so that only messages from this save are checked for the table's
                        ' name.
                        boxes.Texts.Clear()
                        s.ToolStripButton2.PerformClick()
                        Assert.DoesNotContain(boxes.Texts, Function(t) t.Contains("bshow4"))
                        Assert.Equal(shown, Rows("select * from bshow4 where bshow1 = '" & ProgramFixture.User & "'").Count)
                    End Sub)
    End Sub

    ' Industry > groups definition (Form48): a group added on the groups tab shows in the groups tree, and again
    ' when the screen is opened later.
    <Fact>
    Public Sub AGroupAddedShowsInTheGroupsTree()
        Dim f = program.MainForm()
        ' Reads top-level nodes only, not their children.
        Dim shown = Function(g As Form48) g.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList()
        ' The expected text is the English name when close_lan is "2", and the Arabic name
        ' otherwise.
        Dim name = If(close_lan = "2", "B26F Shelves", "B26F مجموعة رفوف")
        WithScreens(Sub(boxes)
                        Dim g = CType(Opened("Form48", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0205")), Form48)
                        g.TabControl1.SelectedTab = g.TabPage2
                        Application.DoEvents()
                        g.ToolStripButton1.PerformClick()
                        g.TextBox1.Text = "B26FG1" : g.TextBox2.Text = "B26F مجموعة رفوف" : g.TextBox25.Text = "B26F Shelves"
                        g.ToolStripButton2.PerformClick()
                        Assert.Contains(name, shown(g))
                    End Sub)
        WithScreens(Sub(boxes)
                        ' A fresh Form48 checks that the group is read back from storage, not only
                        ' kept in the first screen's tree.
                        Dim g = CType(Opened("Form48", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0205")), Form48)
                        Assert.Contains(name, shown(g))
                    End Sub)
    End Sub

    ' The company as FormEventsBTests makes it first: the financial year's start saved in File options and a store.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        ' Runs only on an empty stores1: the year start (January 1 of the current year) is saved
        ' in Form10 before the main store row is inserted directly.
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                            options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                            options.ToolStripButton2.PerformClick()
                        End Sub)
            Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        End If
        Return f
    End Function

    ''' <summary>Types the text into the first row's cell, as a user does.</summary>
    Private Shared Sub Edit(g As DataGridView, column As String, text As String)
        ' EditingControl exists only once BeginEdit succeeds; BeginEdit(True) selects the old
        ' text, so the typed text replaces it.
        g.CurrentCell = g.Rows(0).Cells(column)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        ' EndEdit commits the value so the grid's end-of-edit handlers run; DoEvents then runs
        ' anything they posted.
        g.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        ' The adapter opens and closes the connection itself; only the first result table is
        ' returned.
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' Runs the steps with the message boxes answered OK, then closes every screen they left open.
    Private Shared Sub WithScreens(steps As Action(Of MessageBoxes))
        ' The snapshot limits closing to forms opened during the steps.
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                steps(boxes)
            Finally
                ' Finally closes the screens even after a failed assertion, so no screen is left
                ' open for the next test.
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        ' Only forms that are new since the snapshot and whose runtime type name matches are
        ' counted, and exactly one is required.
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' NonPublic with Instance finds the protected On method on the control's type; passing the
        ' argument's exact type selects the overload, e.g. MouseEventArgs for OnMouseDoubleClick.
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub
End Class
