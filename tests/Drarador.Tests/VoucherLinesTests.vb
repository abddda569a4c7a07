' Xunit tests that drive the balance and journal voucher screens through their own WinForms
' controls, then check the saved rows in the database. Each test first calls Company, which adds
' only the setup it finds missing, so tests can share one database in any order. The steps run
' inside WithScreens, which answers message boxes with OK and closes the screens they opened.
' Opened finds the screen a menu click brings up, Edit types into grid cells, and protected Click
' and Leave handlers are raised by reflection. Rows queries the database through CSUD to read the
' result.
Imports System.Data.SqlClient

' A voucher's lines typed in its old DataGrid are kept and saved.
<Collection("program")>
Public Class VoucherLinesTests
    ''' <summary>
    ''' Fixture shared by every test in the "program" collection; Company takes the main form from
    ''' it.
    ''' </summary>
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Vouchers > balance voucher (Form14): two lines typed in the grid (100 debit to one account with the line's date,
    ' 100 credit to another) are saved as the voucher's lines.
    <Fact>
    Public Sub ABalanceVoucherWithTwoLinesSavesItsLines()
        ' Company must run before any screen opens, because the accounts read below are created by
        ' it when absent.
        Dim f = Company()
        ' Single throws unless exactly one account numbered 2424 exists; its acom value is what
        ' goes into the grid's account cell.
        Dim a = CStr(Rows("select * from treetable where anumber = '2424'").Single()("acom"))
        Dim b = CStr(Rows("select * from treetable where anumber = '2425'").Single()("acom"))
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form14", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0306")), Form14)
                        ' Messages are pumped so the grid has focus before any cell is edited.
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        ' Column 0 takes a debit, 1 a credit, 2 the account and 4 the date. Row 0
                        ' debits 100 and row 1 credits 100, so the two lines balance.
                        Edit(v.DataGrid1, 0, 0, "100")
                        Edit(v.DataGrid1, 0, 2, a)
                        Edit(v.DataGrid1, 0, 4, Format(Today, "yyyy/MM/dd"))
                        Edit(v.DataGrid1, 1, 1, "100")
                        Edit(v.DataGrid1, 1, 2, b)
                        ' Moving to another cell makes the grid end the edit of the last typed
                        ' cell, so its value is in the data before saving.
                        v.DataGrid1.CurrentCell = New DataGridCell(1, 3)
                        Application.DoEvents()
                        ' OnClick is protected on Control, so it is called by reflection to raise
                        ' Label20's Click as a user's click would, before Button8 is pressed.
                        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.Label20, {EventArgs.Empty})
                        v.Button8.PerformClick()
                        Application.DoEvents()
                        ' Passes only when each account has exactly one matching line; on failure
                        ' the message box texts are shown.
                        Assert.True(Rows("select * from bond6 where acount = '" & a & "' and debt = '100'").Count = 1 AndAlso
                                    Rows("select * from bond6 where acount = '" & b & "' and credit = '100'").Count = 1,
                                    String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > balance voucher (Form14): two saved vouchers of one line each (70 debit, then 40 debit); the second
    ' shows the same closing balance when it is reached with the next-voucher label and when its number is typed.
    <Fact>
    Public Sub ABalanceVoucherShowsTheSameBalanceByItsNumberAsByTheNextLabel()
        Dim f = Company()
        Dim b = CStr(Rows("select * from treetable where anumber = '2425'").Single()("acom"))
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form14", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0306")), Form14)
                        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Dim onLeave = GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        ' The number shown before anything is saved is the first voucher's number;
                        ' the second voucher is expected to be this plus one.
                        Dim first = v.TextBox1.Text
                        ' Two vouchers are saved in turn, each with one debit line on account b,
                        ' first 70 and then 40.
                        For Each amount In {"70", "40"}
                            v.DataGrid1.Focus()
                            Application.DoEvents()
                            Edit(v.DataGrid1, 0, 0, amount)
                            Edit(v.DataGrid1, 0, 2, b)
                            Edit(v.DataGrid1, 0, 4, Format(Today, "yyyy/MM/dd"))
                            v.DataGrid1.CurrentCell = New DataGridCell(0, 3)
                            Application.DoEvents()
                            onClick.Invoke(v.Label20, {EventArgs.Empty})
                            v.Button8.PerformClick()
                            Application.DoEvents()
                        Next
                        ' Typing a number and raising Leave loads that voucher into the screen.
                        v.TextBox1.Text = first
                        onLeave.Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        ' Label14 moves to the next voucher; its number and the two balance labels
                        ' are recorded together.
                        onClick.Invoke(v.Label14, {EventArgs.Empty})
                        Application.DoEvents()
                        Dim byLabel = v.TextBox1.Text & ": " & v.Label11.Text & " / " & v.Label12.Text
                        ' Val gives the number, so a first voucher "5" makes this "6". Comparing
                        ' the text with the number included also checks that Label14 reached the
                        ' same voucher.
                        v.TextBox1.Text = CStr(Val(first) + 1)
                        onLeave.Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        Assert.Equal(byLabel, v.TextBox1.Text & ": " & v.Label11.Text & " / " & v.Label12.Text)
                    End Sub)
    End Sub

    ' Vouchers > balance voucher (Form14): Next from a saved voucher to the following one, whose rank (brank 2) is
    ' above the user's (1), leaves none of the first voucher's lines in the grid and Edit disabled.
    <Fact>
    Public Sub ABalanceVoucherAboveTheUsersRankShowsNoLinesOfThePreviousOne()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2424'").Single()("acom"))
        WithScreens(Sub(boxes)
                        Dim v = CType(Opened("Form14", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0306")), Form14)
                        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Dim first = v.TextBox1.Text
                        ' Notes R1 and R2 in column 3 mark the two vouchers so the second can be
                        ' found by its declaration.
                        For Each note In {"R1", "R2"}
                            v.DataGrid1.Focus()
                            Application.DoEvents()
                            Edit(v.DataGrid1, 0, 0, "25")
                            Edit(v.DataGrid1, 0, 2, a)
                            Edit(v.DataGrid1, 0, 3, note)
                            Edit(v.DataGrid1, 0, 4, Format(Today, "yyyy/MM/dd"))
                            v.DataGrid1.CurrentCell = New DataGridCell(0, 1)
                            Application.DoEvents()
                            onClick.Invoke(v.Label20, {EventArgs.Empty})
                            v.Button8.PerformClick()
                            Application.DoEvents()
                        Next
                        ' The second voucher's lines are given brank 2 straight in the database,
                        ' after both were saved through the screen.
                        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("update bond6 set brank = '2' where declaration = 'R2'", cn)
                            cn.Open()
                            cmd.ExecuteNonQuery()
                        End Using
                        v.TextBox1.Text = first
                        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.TextBox1, {EventArgs.Empty})
                        Application.DoEvents()
                        onClick.Invoke(v.Label14, {EventArgs.Empty})
                        Application.DoEvents()
                        ' Passes only if the grid is bound to an empty DataTable and Label25 is
                        ' disabled; the message includes the voucher number that was reached.
                        Assert.True(TypeOf v.DataGrid1.DataSource Is DataTable AndAlso CType(v.DataGrid1.DataSource, DataTable).Rows.Count = 0 AndAlso
                                    Not v.Label25.Enabled, v.TextBox1.Text & " / " & String.Join(" | ", boxes.Texts))
                    End Sub)
    End Sub

    ' Vouchers > journal voucher (Form101): two lines typed in the grid (100 received on one account, 100 paid on
    ' another, both in the base currency at 1) are saved as the voucher's lines.
    <Fact>
    Public Sub AJournalVoucherWithTwoLinesSavesItsLines()
        Dim f = Company()
        Dim a = CStr(Rows("select * from treetable where anumber = '2424'").Single()("acom"))
        Dim b = CStr(Rows("select * from treetable where anumber = '2425'").Single()("acom"))
        WithScreens(Sub(boxes)
                        ' When dai_box is empty, the box account 2426 added by Company is chosen
                        ' in the voucher options before the journal screen opens.
                        If dai_box = "" Then
                            Dim o = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                            o.ComboBox2.SelectedItem = "B24Box  -2426"
                            o.ToolStripButton2.PerformClick()
                            o.Close()
                        End If
                        Dim v = CType(Opened("Form101", Sub() ProgramFixture.ClickMenu(f, "ButtonItem92")), Form101)
                        v.DataGrid1.Focus()
                        Application.DoEvents()
                        Edit(v.DataGrid1, 0, 0, "100")
                        ' Each row takes bas42 in column 2, the rate "1" in column 3 and the
                        ' account in column 4; column 0 or 1 holds the amount.
                        Edit(v.DataGrid1, 0, 2, bas42)
                        Edit(v.DataGrid1, 0, 3, "1")
                        Edit(v.DataGrid1, 0, 4, a)
                        Edit(v.DataGrid1, 1, 1, "100")
                        Edit(v.DataGrid1, 1, 2, bas42)
                        Edit(v.DataGrid1, 1, 3, "1")
                        Edit(v.DataGrid1, 1, 4, b)
                        v.DataGrid1.CurrentCell = New DataGridCell(1, 5)
                        Application.DoEvents()
                        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                            Invoke(v.Label20, {EventArgs.Empty})
                        v.Button8.PerformClick()
                        Application.DoEvents()
                        ' On failure the message also lists every bond4 row, to show what was
                        ' actually saved.
                        Assert.True(Rows("select * from bond4 where acount = '" & a & "' and debt = '100'").Count = 1 AndAlso
                                    Rows("select * from bond4 where acount = '" & b & "' and credit = '100'").Count = 1,
                                    String.Join(" | ", boxes.Texts) & " / " & String.Join(";", Rows("select * from bond4").Select(Function(r) String.Join(",", r.ItemArray))))
                    End Sub)
    End Sub

    ' The company as FormEventsBTests makes it (financial year, a store) and the accounts 2424 and 2425 added in
    ' the accounts tree (Form113), and the balance vouchers' box chosen in the voucher options (Form109).
    Private Function Company() As Form1
        Dim f = program.MainForm()
        ' An empty stores1 means the company is not set up yet. The financial year is set to start
        ' on 1 January of this year, and then one store is inserted.
        If Rows("select * from stores1").Count = 0 Then
            WithScreens(Sub(boxes)
                            Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                            options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                            options.ToolStripButton2.PerformClick()
                        End Sub)
            Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        End If
        ' Each account is added only if missing: ToolStripButton1 starts a new record and
        ' ToolStripButton2 saves it.
        For Each n In {"2424", "2425"}
            If Rows("select * from treetable where anumber = '" & n & "'").Count = 0 Then
                WithScreens(Sub(boxes)
                                Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                                t.ToolStripButton1.PerformClick()
                                t.TextBox1.Text = n : t.TextBox2.Text = "B24 حساب " & n : t.ComboBox1.Text = "ميزانية"
                                t.ToolStripButton2.PerformClick()
                            End Sub)
            End If
        Next
        ' When bal_box is empty, account 2426 is added with RadioButton8 checked and then selected
        ' in ComboBox3. The item text, including its two spaces, must match the combo's item
        ' exactly.
        If bal_box = "" Then
            WithScreens(Sub(boxes)
                            Dim t = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            t.ToolStripButton1.PerformClick()
                            t.TextBox1.Text = "2426" : t.TextBox2.Text = "B24Box" : t.RadioButton8.Checked = True
                            t.ToolStripButton2.PerformClick()
                            t.Close()
                            Dim o = CType(Opened("Form109", Sub() ProgramFixture.ClickMenu(f, "ButtonItem76")), Form109)
                            o.ComboBox3.SelectedItem = "B24Box  -2426"
                            o.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    ''' <summary>Types the text into the grid's cell through its edit box, as a user does.</summary>
    Private Shared Sub Edit(g As DataGrid, row As Integer, col As Integer, text As String)
        ' Setting the current cell moves the grid's edit box to that cell.
        g.CurrentCell = New DataGridCell(row, col)
        Application.DoEvents()
        ' Expects the grid's first table style to hold text box columns; any other column type
        ' makes the cast throw.
        Dim box = CType(g.TableStyles(0).GridColumnStyles(col), DataGridTextBoxColumn).TextBox
        ' Raising a key press with the first character makes the grid treat the cell as being
        ' edited, so the text set next is committed. An empty text throws at text(0).
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(box, {New KeyPressEventArgs(text(0))})
        box.Text = text
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns the rows of the query's first result set as a list, so callers can use Count and
    ''' Single.
    ''' </summary>
    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' Runs the steps with the message boxes answered OK, then closes every screen they left open.
    Private Shared Sub WithScreens(steps As Action(Of MessageBoxes))
        ' The forms already open are recorded so that only the screens these steps open get
        ' closed.
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            ' Finally closes the screens even when an assertion fails, before the message box
            ' handler is disposed.
            Try
                steps(boxes)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs the action and returns the one new form whose type name is the screen name; it fails
    ''' the test when none, or more than one, opened.
    ''' </summary>
    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        ' Messages are pumped so a form shown by the menu click is listed in OpenForms.
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function
End Class
