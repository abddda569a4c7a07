Imports System.Data.SqlClient
Imports System.Reflection

' Each screen opened as the program opens it (its menu item) and one of the events it had no
' handler for driven through it. Form132 is never opened by the program and Form215's CellContentClick does
' nothing (as in its report siblings), so neither has a test here.
<Collection("program")>
Public Class FormEventsBTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The sales invoice screen the invoice options choose (bas750, then bas653 and bas785, as Form10 saves them),
    ' the journal voucher and the goods-out invoice: Load sets the title (Process5_Exited for the invoices), and
    ' FormClosing writes the exit row to the user log libraa21.
    <Theory>
    <InlineData("ButtonItem0402", "0", "0", "0", "Form263", "فاتورة مبيعات ")>
    <InlineData("ButtonItem0402", "1", "0", "0", "form253", "فاتورة مبيعات ")>
    <InlineData("ButtonItem0402", "0", "1", "1", "Form251", "فاتورة مبيعات ")>
    <InlineData("ButtonItem0402", "0", "1", "0", "Form103", "فاتورة مبيعات ")>
    <InlineData("ButtonItem0301", "0", "0", "0", "Form120", "سند قيد ")>
    <InlineData("ButtonItem102", "0", "0", "0", "Form217", "فاتورة اخراج ")>
    Public Sub AScreenTakesItsTitleOnLoadAndLogsItsExit(item As String, b750 As String, b653 As String, b785 As String, screen As String, title As String)
        Dim f = Company()
        Dim was = {bas750, bas653, bas785}
        bas750 = b750 : bas653 = b653 : bas785 = b785
        Try
            WithAccounts(Sub() WithScreens(Sub()
                            Dim s = Opened(screen, Sub() ProgramFixture.ClickMenu(f, item))
                            Assert.Equal(title & comp_name, s.Text)
                            Dim before = Log().Count
                            s.Close()
                            Dim rows = Log()
                            Assert.Equal(before + 1, rows.Count)
                            Assert.Contains("خروج", rows.Last().ItemArray.Select(Function(v) v.ToString()))
                        End Sub))
        Finally
            bas750 = was(0) : bas653 = was(1) : bas785 = was(2)
        End Try
    End Sub

    ' Reports and directories: the day-back button of the items' profit and loss (Form205), the company and store
    ' choice on the detailed daily sales report (Form189, its Load), the new-record button of the employees
    ' directory (Form123), Escape in the account list of the customer fees screen (Form218), RadioButton7 of the
    ' items directory (Form231) disabling the group boxes it rules out.
    <Fact>
    Public Sub SmallScreensAnswerTheirEvents()
        Dim f = Company()
        WithScreens(Sub()
                        Dim r205 = CType(Opened("Form205", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0613")), Form205)
                        Dim day = r205.DateTimePicker1.Value.Date
                        r205.Button2.PerformClick()
                        Assert.Equal(day.AddDays(-1), r205.DateTimePicker1.Value.Date)
                        Assert.Equal(day.AddDays(-1), r205.DateTimePicker2.Value.Date)

                        Dim r189 = CType(Opened("Form189", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0611")), Form189)
                        Assert.Equal(comp_name, r189.ToolStripLabel1.Text)
                        Assert.Equal("كل المستودعات", r189.ComboBox1.Text)

                        Dim c123 = CType(Opened("Form123", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0203")), Form123)
                        c123.TextBox1.Text = "خدمة"
                        c123.RadioButton1.Checked = False
                        c123.ToolStripButton1.PerformClick()
                        Assert.Equal("", c123.TextBox1.Text)
                        Assert.True(c123.RadioButton1.Checked)

                        Dim o218 = CType(Opened("Form218", Sub() ProgramFixture.ClickMenu(f, "ButtonItem111")), Form218)
                        o218.ListBox2.Visible = True
                        Raise(o218.ListBox2, "OnKeyPress", New KeyPressEventArgs(ChrW(27)))
                        Assert.False(o218.ListBox2.Visible)

                        Dim d231 = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                        d231.RadioButton7.Checked = False
                        d231.GroupBox1.Enabled = True
                        d231.RadioButton7.Checked = True
                        Assert.False(d231.GroupBox1.Enabled)
                    End Sub)
    End Sub

    ' The purchase invoice (Form115, Label40) and the sales order (Form143, Escape in the item list ListView1)
    ' close the item search panel and clear its search text.
    <Fact>
    Public Sub TheItemSearchPanelClosesOnItsLabelAndOnEscape()
        Dim f = Company()
        WithScreens(Sub()
                        Dim p115 = CType(Opened("Form115", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0405")), Form115)
                        p115.Panel3.Visible = True : p115.TextBox10.Text = "قلم"
                        Raise(p115.Label40, "OnClick", EventArgs.Empty)
                        Assert.False(p115.Panel3.Visible)
                        Assert.Equal("", p115.TextBox10.Text)

                        Dim r143 As Form143 = Nothing
                        WithAccounts(Sub() r143 = CType(Opened("Form143", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0409")), Form143))
                        r143.Panel3.Visible = True : r143.TextBox10.Text = "قلم"
                        Raise(r143.ListView1, "OnKeyPress", New KeyPressEventArgs(ChrW(27)))
                        Assert.False(r143.Panel3.Visible)
                        Assert.Equal("", r143.TextBox10.Text)
                    End Sub)
    End Sub

    ' The price quote (Form167): its reminder button opens the reminder card (Form78) for a quote. The sales
    ' return (Form176): typing the extra discount (TextBox40) recomputes the net (Tut).
    <Fact>
    Public Sub TheQuoteOpensAReminderAndTheReturnTakesItsDiscount()
        Dim f = Company()
        WithAccounts(Sub() WithScreens(Sub()
                        Dim q167 = CType(Opened("Form167", Sub() ProgramFixture.ClickMenu(f, "ButtonItem54")), Form167)
                        Opened("Form78", Sub() q167.ToolStripButton11.PerformClick())
                        Assert.Equal("عرض سعر", tzkeer8)

                        Dim r176 = CType(Opened("Form176", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0403")), Form176)
                        r176.RadioButton1.Checked = True
                        r176.Label22.Text = "100" : r176.TextBox6.Text = "0"
                        r176.TextBox40.Text = "15"
                        Assert.Equal("85", r176.Label26.Text)
                        Assert.Equal("15", r176.Label2.Text)
                        Assert.False(r176.IsDisposed)
                    End Sub))
    End Sub

    ' A price quote's line saves to billt1 and a sales return's to bill3: insert_record11 and Insert_record170
    ' pass the tables' 215 columns.
    <Theory>
    <InlineData("ButtonItem54", "Form167", "billt1")>
    <InlineData("ButtonItem0403", "Form176", "bill3")>
    Public Sub AnInvoiceSavesItsLine(item As String, screen As String, table As String)
        Dim f = Company()
        Dim before = Rows("select * from " & table).Count
        WithAccounts(Sub() WithScreens(Sub(boxes)
                                           Dim inv = Opened(screen, Sub() ProgramFixture.ClickMenu(f, item))
                                           Dim grid = CType(Member(inv, "DataGridView1"), DataGridView)
                                           Assert.True(grid.Rows.Count > 0, String.Join(" | ", boxes.Texts))
                                           Dim line = grid.Rows(0)
                                           line.Cells("Column1").Value = "100" : line.Cells("Column2").Value = "قلم" : line.Cells("Column3").Value = "3"
                                           line.Cells("Column7").Value = "2.5" : line.Cells("Column9").Value = "7.5"
                                           boxes.Texts.Clear()
                                           CType(Member(inv, "ToolStripButton2"), ToolStripButton).PerformClick()
                                           Application.DoEvents()
                                           Assert.True(before + 1 = Rows("select * from " & table).Count, String.Join(" | ", boxes.Texts))
                                       End Sub))
    End Sub

    ' The support dashboard (Form152) opens a support call (Form151); a call by phone is a free service.
    <Fact>
    Public Sub APhoneSupportCallIsFree()
        Dim f = Company()
        WithScreens(Sub()
                        Dim board = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim card = CType(Opened("Form151", Sub() board.BubbleButton5.PerformClick()), Form151)
                        card.ComboBox4.SelectedIndex = 1
                        card.Label35.Text = ""
                        card.ComboBox4.SelectedIndex = 0
                        Assert.Equal("خدمة مجانية", card.Label35.Text)
                    End Sub)
    End Sub

    ' The service transactions review (Form117): a typed fee (TextBox8) is added into the total.
    <Fact>
    Public Sub AFeeAddsToTheTotal()
        Dim f = Company()
        WithScreens(Sub()
                        Dim e117 = CType(Opened("Form117", Sub() ProgramFixture.ClickMenu(f, "ButtonItem108")), Form117)
                        Dim total = Val(e117.Label35.Text)
                        e117.TextBox8.Text = CStr(Val(e117.TextBox8.Text) + 40)
                        Assert.Equal(total + 40, Val(e117.Label35.Text))
                    End Sub)
    End Sub

    ' The company as MissingFormsTests first makes it (the financial year's start saved in File options, a store as
    ' the items guide saves one), the closing-stock and sales accounts made in the chart of accounts (Form113) and
    ' an item (100, a pen at 2.5) made in the items directory (Form231). The invoices close at Load while the
    ' company has no store or their accounts are not linked.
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
        If Rows("select * from treetable where anumber = '3'").Count = 0 Then
            WithScreens(Sub()
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            For Each acc In {"1004:بضاعة آخر مدة", "3:المبيعات"}
                                a.ToolStripButton1.PerformClick()
                                a.TextBox1.Text = acc.Split(":"c)(0) : a.TextBox2.Text = acc.Split(":"c)(1) : a.ComboBox1.Text = "متاجرة"
                                a.ToolStripButton2.PerformClick()
                            Next
                        End Sub)
        End If
        If Rows("select * from treetable1 where mnumber = '100'").Count = 0 Then
            WithScreens(Sub()
                            Dim d = CType(Opened("Form231", Sub() ProgramFixture.ClickMenu(f, "ButtonItem119")), Form231)
                            d.TabControl1.SelectedTab = d.TabPage3
                            Application.DoEvents()
                            d.ToolStripButton1.PerformClick()
                            d.TextBox19.Text = "100" : d.TextBox18.Text = "قلم" : d.TextBox6.Text = "2.5"
                            d.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    ' Runs the steps with the invoice options' accounts (sales, discount, transport, receivables, cash box, the
    ' goods-out invoice's credit account, the return's trading accounts) linked to the sales account, as the invoice
    ' options set them, and the quote's options that a new company's user has empty (bas334, bas338) at 0, and as
    ' they were again after.
    Private Shared Sub WithAccounts(steps As Action)
        Dim acc = CStr(Rows("select * from treetable where anumber = '3'").Single()("acom"))
        Dim was = {m_sel, m_sdis_s, m_tran_s, d_payment, selbox, bas656, bas410, bas411, bas412, bas413, bas334, bas338}
        m_sel = acc : m_sdis_s = acc : m_tran_s = acc : d_payment = acc : selbox = acc : bas656 = acc
        bas410 = acc : bas411 = acc : bas412 = acc : bas413 = acc : bas334 = "0" : bas338 = "0"
        Try
            steps()
        Finally
            m_sel = was(0) : m_sdis_s = was(1) : m_tran_s = was(2) : d_payment = was(3) : selbox = was(4) : bas656 = was(5)
            bas410 = was(6) : bas411 = was(7) : bas412 = was(8) : bas413 = was(9) : bas334 = was(10) : bas338 = was(11)
        End Try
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
                For Each x In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                    x.Close()
                    If Not x.IsDisposed Then x.Dispose()
                Next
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

    Private Shared Function Member(f As Form, name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f)
    End Function

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' The user log's rows, oldest first.
    Private Shared Function Log() As List(Of DataRow)
        Return Rows("select * from libraa21 order by serial")
    End Function
End Class
