Imports System.Data.SqlClient
Imports System.Reflection

' The forms that no file held and the forms whose layout code was missing, opened from the
' program's own callers and doing what the callers open them for.
<Collection("program")>
Public Class MissingFormsTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly before As List(Of Form)

    ' Each test starts from the logged-in main window and ends with the forms it opened closed.
    Public Sub New(program As ProgramFixture)
        Me.program = program
        program.MainForm()
        before = Application.OpenForms.Cast(Of Form)().ToList()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using New MessageBoxes
            ProgramFixture.CloseOpened(before)
        End Using
    End Sub

    ' File > Calculator: the keys build the number and the operators apply left to right.
    <Fact>
    Public Sub TheCalculatorComputes()
        Dim calc = CType(Opened("Form192", Sub() ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem67")), Form192)
        Try
            For Each key In {"1", "2", "+", "3", "*", "2", "="}
                calc.Controls.OfType(Of Button)().Single(Function(b) b.Text = key).PerformClick()
            Next
            Assert.Equal("30", calc.TextBox1.Text)
        Finally
            calc.Close()
        End Try
    End Sub

    ' The contact window of the demo warning (Form1's demo box, its red status label) opens, and closing it leaves the
    ' demo as it was.
    <Theory>
    <InlineData("Button18", "Form59")>
    <InlineData("ToolStripStatusLabel12", "Form107")>
    Public Sub TheContactWindowOpensFromTheDemoWarningAndKeepsTheLimit(caller As String, screen As String)
        Dim f = program.MainForm()
        Assert.Equal(1S, demo1)
        Dim contact = CType(Opened(screen, Sub()
                                               If caller = "Button18" Then
                                                   ProgramFixture.Click(f, caller)
                                               Else
                                                   f.ToolStripStatusLabel12.PerformClick()
                                               End If
                                           End Sub), Form59)
        Assert.True(contact.LinkLabel1.Visible AndAlso contact.LinkLabel1.Text <> "")
        contact.Button1.PerformClick()
        Application.DoEvents()
        Assert.False(contact.Visible)
        Assert.Equal(1S, demo1)
        Assert.True(f.GroupBox9.Visible)
    End Sub

    ' The splash screen that My.MyApplication names shows the product and this build's version.
    <Fact>
    Public Sub TheSplashShowsTheNameAndVersion()
        Dim app = Drarador.My.MyProject.Application
        app.GetType().GetMethod("OnCreateSplashScreen", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Dim splash = CType(app.SplashScreen, Form73)
        Try
            splash.Show()
            Application.DoEvents()
            Assert.Equal("DorroRio®", splash.Label1.Text)
            Assert.Contains(GetType(Form73).Assembly.GetName().Version.ToString(), splash.Label3.Text)
        Finally
            splash.Close()
        End Try
    End Sub

    ' A sales return's reminder button (ToolStripButton11): the reminder is saved in the diary that Form1's calendar
    ' lists. The return is made and shown as its menu item does; in a company whose invoice options are not set yet it
    ' closes itself after Load, and its button's handler is what runs here.
    <Fact>
    Public Sub AnInvoiceReminderIsSaved()
        Dim f = Company()
        Using boxes As New MessageBoxes
            Dim invoice As New Form176
            invoice.Show()
            Application.DoEvents()
            invoice.TextBox3.Text = "reminder test"
            Dim reminder = CType(Opened("Form78", Sub() invoice.ToolStripButton11.PerformClick()), Form78)
            Assert.Contains("reminder test", reminder.TextBox3.Text)
            reminder.Button1.PerformClick()
            Application.DoEvents()
            Assert.Contains("تم حفظ التذكير بنجاح", boxes.Texts)
            Assert.Equal(1, Rows("select * from diary where dtext like '%reminder test%' and ddate = @p", Format(Today, "yyyy/MM/dd")).Count)
        End Using
    End Sub

    ' A purchase invoice's account that does not exist: the program asks, opens Form102 with the typed name, and the
    ' account saved there is in the chart of accounts.
    <Fact>
    Public Sub AnUnknownInvoiceAccountIsCreated()
        Dim f = Company()
        Const name = "مورد جديد"
        Using boxes As New MessageBoxes With {.Reply = DialogResult.Yes}
            Dim invoice = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
            Dim seen As String = Nothing, account As Form102 = Nothing
            Try
                WhenShown(Of Form102)(Sub(dialog)
                                          account = dialog
                                          seen = dialog.TextBox2.Text
                                          dialog.TextBox1.Text = "9991"
                                          boxes.Reply = DialogResult.OK
                                          dialog.ToolStripButton2.PerformClick()
                                          dialog.Close()
                                      End Sub)
                invoice.TextBox2.Text = name
                Raise(invoice.TextBox2, "OnLeave", EventArgs.Empty)
                Assert.Equal(name, seen)
                Assert.Equal(1, Rows("select * from treetable where aname = @p", name).Count)
                Assert.Equal("", new_name10)
            Finally
                ' A closed dialog stays undisposed; Mono would finalize it, with its message box, at exit and crash.
                If account IsNot Nothing Then account.Dispose()
                invoice.Close()
            End Try
        End Using
    End Sub

    ' A list opens from its caller and shows the row its card keeps; a double-click opens the card on that row (the
    ' list hands the number to the card in the global the card reads).
    <Theory>
    <InlineData("Form172", "drarador33", "Form171")>
    <InlineData("Form185", "libraa06", "Form183")>
    Public Sub AListOpensTheCardOfThePickedRow(screen As String, table As String, card As String)
        Dim f = Company()
        AddRow(table, 7)
        Using boxes As New MessageBoxes
            Dim list As Form
            If screen = "Form172" Then
                ' The support dashboard's bubble button.
                Dim board = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                list = Opened(screen, Sub() board.BubbleButton1.PerformClick())
                board.Close()
            Else
                list = Opened(screen, Sub() ProgramFixture.ClickMenu(f, "ButtonItem61"))
            End If
            Try
                Dim grid = CType(Member(list, "DataGridView1"), DataGridView)
                Dim row = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Column1").Value) = "7")
                Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
                grid.CurrentCell = row.Cells(0)
                Dim cardForm = Opened(card, Sub() Raise(grid, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)))
                Assert.Equal("7", CType(Member(cardForm, "ToolStripTextBox1"), ToolStripTextBox).Text)
                cardForm.Close()
            Finally
                list.Close()
            End Try
        End Using
    End Sub

    ' A support call's report log: the calls list (Form173, from the support dashboard) lists the closed reports; its
    ' menu item "عرض سجل الاتصال" opens Form2 on the call's number, which lists that call's reports.
    <Fact>
    Public Sub ACallsReportLogListsItsReports()
        Dim f = Company()
        AddRow("drarador34", 5, "taa03=12", "taa28=تقرير مغلق", "taa18=" & Format(Today, "yyyy/MM/dd"))
        Using boxes As New MessageBoxes
            Dim board = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
            Dim calls = CType(Opened("Form173", Sub() board.BubbleButton2.PerformClick()), Form173)
            board.Close()
            Try
                calls.RadioButton6.Checked = True
                calls.ToolStripButton1.PerformClick()
                calls.DataGridView1.CurrentCell = calls.DataGridView1.Rows(0).Cells("Column1")
                Raise(calls.DataGridView1, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                Dim log = CType(Opened("Form2", Sub() calls.ToolStripMenuItem3.PerformClick()), Form2)
                Assert.Equal("عرض سجل التقارير للاتصال رقم 12", log.Text)
                Assert.Equal({"5"}, log.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Column1").Value)))
                Assert.Equal(1, dooff2)
                log.Close()
                Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
            Finally
                calls.Close()
            End Try
        End Using
    End Sub

    ' A lease contract whose second payment is due, in the payments-due list (Form108): a double-click opens Form110 on that contract (the number in
    ' i_contract), and the next opening starts a new one.
    <Fact>
    Public Sub AContractOfTheListOpensInTheLeaseContract()
        Dim f = Company()
        AddRow("drarador012", 3, "taa28=رأس", "taa88=0", "taa35=0", "taa21=1", "taa70=2000/01/01")
        Using boxes As New MessageBoxes
            Dim list = CType(Opened("Form108", Sub() ProgramFixture.ClickMenu(f, "ButtonItem25")), Form108)
            Try
                Dim item = list.ListView1.Items.Cast(Of ListViewItem)().Single(Function(x) x.SubItems(2).Text = "3")
                item.Selected = True
                Dim contract = CType(Opened("Form110", Sub() Raise(list.ListView1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))), Form110)
                Assert.Equal("3", contract.ToolStripTextBox1.Text)
                Assert.Equal("", i_contract)
                contract.Close()
            Finally
                list.Close()
            End Try
        End Using
    End Sub

    ' Two currencies defined in the currencies screen (Form52); the conversion screen beside it in the menu (Form97)
    ' turns an amount of one into the other by their rates.
    <Fact>
    Public Sub TheCurrencyConversionUsesTheRates()
        Dim f = Company()
        Using boxes As New MessageBoxes
            Dim currencies = CType(Opened("Form52", Sub() ProgramFixture.ClickMenu(f, "ButtonItem95")), Form52)
            For Each c In {"دينار=1", "دولار=1500"}
                currencies.TextBox1.Text = c.Split("="c)(0)
                currencies.TextBox2.Text = c.Split("="c)(1)
                currencies.ToolStripButton2.PerformClick()
            Next
            currencies.Close()
            Dim conversion = CType(Opened("Form97", Sub() ProgramFixture.ClickMenu(f, "ButtonItem96")), Form97)
            conversion.ComboBox1.SelectedItem = "دولار"
            conversion.ComboBox2.SelectedItem = "دينار"
            conversion.TextBox1.Text = "10"
            Assert.Equal("15000.00", conversion.Label5.Text)
            conversion.Close()
        End Using
    End Sub

    ' Currencies definition (Form52): a currency picked in the list, then New, and another currency saved: the new one
    ' keeps no subunit names of the one picked.
    <Fact>
    Public Sub ANewCurrencyTakesNoSubunitsOfTheOnePicked()
        Dim f = Company()
        Using boxes As New MessageBoxes
            Dim currencies = CType(Opened("Form52", Sub() ProgramFixture.ClickMenu(f, "ButtonItem95")), Form52)
            currencies.TextBox1.Text = "ريال ب76" : currencies.TextBox2.Text = "1" : currencies.TextBox5.Text = "هللة" : currencies.TextBox4.Text = "Halala"
            currencies.ToolStripButton2.PerformClick()
            currencies.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "ريال ب76").Selected = True
            currencies.ToolStripButton1.PerformClick()
            currencies.TextBox1.Text = "يورو ب76" : currencies.TextBox2.Text = "2"
            currencies.ToolStripButton2.PerformClick()
            currencies.Close()
        End Using
        Assert.Equal("", CStr(Rows("select * from currency where cname = @p", "يورو ب76").Single()("curr1")))
    End Sub

    ' A report of the menus runs its query from its caller with no error.
    <Theory>
    <InlineData("ButtonItem0608", "Form41")>
    <InlineData("ButtonItem0612", "Form182")>
    <InlineData("ButtonItem100", "Form216")>
    <InlineData("ButtonItem52", "Form133")>
    Public Sub AReportRunsItsQuery(item As String, screen As String)
        Dim f = Company()
        Using boxes As New MessageBoxes
            Dim report = Opened(screen, Sub() ProgramFixture.ClickMenu(f, item))
            Try
                CType(Member(report, "ToolStripButton1"), ToolStripButton).PerformClick()
                Application.DoEvents()
                Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
                Assert.Equal("0", CType(Member(report, "Label4"), Label).Text)
            Finally
                report.Close()
            End Try
        End Using
    End Sub

    ' Forms whose layout was written, opened from their menu items: each control they declare stands in
    ' its container on the form, each tool-strip item in its strip, and the grids have the columns the code reads by
    ' name ("Grid:numbers of its ColumnN;...").
    <Theory>
    <InlineData("ButtonItem0405", "Form115", "DataGridView1:1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 18 20 21 22 23 24 25 26 27 28 125;DataGridView2:30 31 33 34 35 36 37 38 39 40 41 42 44 45 46 47 48 50 51 52 54;DataGridView3:55 56 57 59")>
    <InlineData("ButtonItem0406", "Form241", "DataGridView1:1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 18 20 21 22 23 24 25 26 27 28;DataGridView2:30 31 33 34 35 36 37 38 39 40 41 42 44 45 46 47 48 50 51 52 54")>
    <InlineData("ButtonItem0410", "Form74", "DataGridView1:1 3 4 6 7 8 9 10 11 12 13 14 15 16;DataGridView4:43 47")>
    <InlineData("ButtonItem0401", "Form67", "DataGridView1:1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 16 17 18 19 20 21 22 23 24 25 26 27")>
    <InlineData("ButtonItem0411", "Form77", "DataGridView1:1 2 3 4 5 9 10 20;DataGridView3:6 7 8 11 18")>
    <InlineData("ButtonItem0201", "Form113", "DataGridView1:5 6 7 12 19")>
    <InlineData("ButtonItem0301", "Form120", "DataGridView1:1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 16 17 19")>
    <InlineData("ButtonItem0611", "Form189", "DataGridView1:1 2 3 4 5 6 7 8 9 10 11 12 13 14 15 16 17 18 19 20 21 22 23 24")>
    <InlineData("ButtonItem0307", "Form256", "DataGridView1:1 2 3 4 5 6 7")>
    <InlineData("ButtonItem21", "Form19", "DataGridView1:1 2 12 13 14 17 19 20;DataGridView2:4 5 31 32 33 34 36 37")>
    <InlineData("ButtonItem82", "Form240", "DataGridView1:20 21 22;DataGridView2:6 15 16 17 18 19 23 26")>
    <InlineData("ButtonItem55", "Form165", "DataGridView2:1 6 9 11 13")>
    <InlineData("ButtonItem0303", "Form8", "")>
    <InlineData("ButtonItem0601", "Form39", "")>
    <InlineData("ButtonItem117", "Form152", "")>
    Public Sub ALaidOutFormHasTheControlsItsCodeUses(item As String, screen As String, columns As String)
        Dim f = Company()
        Using boxes As New MessageBoxes
            Dim form = Opened(screen, Sub() ProgramFixture.ClickMenu(f, item))
            Try
                Dim missing As New List(Of String)
                Dim t = form.GetType()
                Do Until t Is GetType(Form)
                    ' WithEvents fields (_Name) are the declared controls.
                    For Each fi In t.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly).Where(Function(x) x.Name.StartsWith("_"))
                        Dim c = TryCast(fi.GetValue(form), Control)
                        Dim ti = TryCast(fi.GetValue(form), ToolStripItem)
                        If c IsNot Nothing AndAlso Not TypeOf c Is ToolStripDropDown Then
                            Do Until c Is Nothing OrElse c Is form
                                c = c.Parent
                            Loop
                            If c Is Nothing Then missing.Add(fi.Name.Substring(1))
                        ElseIf ti IsNot Nothing AndAlso ti.Owner Is Nothing Then
                            missing.Add(fi.Name.Substring(1))
                        End If
                    Next
                    t = t.BaseType
                Loop
                For Each g In columns.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim grid = CType(Member(form, g.Split(":"c)(0)), DataGridView)
                    missing.AddRange(g.Split(":"c)(1).Split(" "c).Select(Function(n) "Column" & n).Where(Function(n) Not grid.Columns.Contains(n)).Select(Function(n) grid.Name & "." & n))
                Next
                Assert.True(missing.Count = 0, screen & ", not in place: " & String.Join(", ", missing))
            Finally
                form.Close()
            End Try
        End Using
    End Sub

    ' The company as its screens first ask for it: the financial year's start set in File options (Form10 takes it
    ' on saving), and a store, as the items guide saves one.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then
            Using New MessageBoxes
                Dim options = CType(Opened("Form10", Sub() ProgramFixture.ClickMenu(f, "ButtonItem1301")), Form10)
                options.DateTimePicker1.Value = New Date(Today.Year, 1, 1)
                options.ToolStripButton2.PerformClick()
                options.Close()
                Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
            End Using
        End If
        Return f
    End Function

    ' The form of that type name that the action opens.
    Private Shared Function Opened(screen As String, action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Application.DoEvents()
        Dim found = Application.OpenForms.Cast(Of Form)().Except(before).Where(Function(x) x.GetType().Name = screen).ToList()
        Assert.True(found.Count = 1, screen & " did not open")
        Return found(0)
    End Function

    ' Runs act once on the form of type T when it shows (a modal dialog: while the caller waits in ShowDialog).
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   act(f)
                               End Sub
        timer.Start()
    End Sub

    Private Shared Function Member(f As Form, name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f)
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' The company's rows that a select finds (@p takes the value).
    Private Shared Function Rows(sql As String, Optional p As String = "") As List(Of DataRow)
        Dim da As New SqlDataAdapter(sql, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@p", p)
        Dim ds As New DataSet
        da.Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' One row of a card's table (taa01 the number, dated today, a header row, the given "column=value"s), the other
    ' columns empty.
    Private Shared Sub AddRow(table As String, number As Integer, ParamArray values() As String)
        Dim ds As New DataSet
        Call New SqlDataAdapter("select * from " & table & " where 1 = 0", CSUD).Fill(ds)
        Dim cols = ds.Tables(0).Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName <> "serial").ToList()
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into " & table & " (" & String.Join(",", cols.Select(Function(c) c.ColumnName)) & ") values (" & String.Join(",", cols.Select(Function(c) "@" & c.ColumnName)) & ")", cn)
            For Each c In cols
                Dim v As Object = If(c.DataType Is GetType(String), "", CObj(0))
                If c.ColumnName = "taa01" Then v = number
                If c.ColumnName = "taa02" OrElse c.ColumnName = "taa04" Then v = Format(Today, "yyyy/MM/dd")
                If c.ColumnName = "taa24" Then v = "1"
                For Each cv In values.Where(Function(x) x.StartsWith(c.ColumnName & "="))
                    v = cv.Substring(c.ColumnName.Length + 1)
                Next
                cmd.Parameters.AddWithValue("@" & c.ColumnName, v)
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class
