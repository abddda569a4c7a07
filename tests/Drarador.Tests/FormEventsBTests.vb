Imports System.Data.SqlClient
Imports System.Reflection

' Issue 14, group B: each screen opened as the program opens it (its menu item) and one of the events it had no
' handler for driven through it. Form132 is never opened by the program and Form215's CellContentClick does
' nothing (as in its report siblings), so neither has a test here.
<Collection("program")>
Public Class FormEventsBTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The sales invoice screen the invoice options choose (bas750, then bas653 and bas785, as Form10 saves them),
    ' the journal voucher and the output invoice: Load sets the title (Process5_Exited for the invoices), and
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
            bas750 = "0" : bas653 = "0" : bas785 = "0"
        End Try
    End Sub

    ' Dates and small screens: the day-back button of the stock movement report (Form205), the company on the
    ' report of Form189 (its Load), the new-record button of the service card (Form123), Escape in the seller
    ' list of Form218, the quick-entry choice of the items directory (Form231).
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

    ' The purchase invoice (Form115, Label40) and the sales return (Form143, Escape in the item list ListView1)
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

    ' The price quote (Form167): its reminder button opens the reminder card (Form78) for a quote. The customer
    ' return (Form176): typing the extra discount (TextBox40) recomputes the net (Tut).
    <Fact>
    Public Sub TheQuoteOpensAReminderAndTheReturnTakesItsDiscount()
        Dim f = Company()
        WithScreens(Sub()
                        Dim q167 = CType(Opened("Form167", Sub() ProgramFixture.ClickMenu(f, "ButtonItem54")), Form167)
                        Opened("Form78", Sub() q167.ToolStripButton11.PerformClick())
                        Assert.Equal("عرض سعر", tzkeer8)

                        Dim r176 = CType(Opened("Form176", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0403")), Form176)
                        r176.RadioButton1.Checked = True
                        r176.Label22.Text = "100" : r176.TextBox6.Text = "0"
                        r176.TextBox40.Text = "15"
                        Assert.Equal("85", r176.Label26.Text)
                        Assert.Equal("15", r176.Label2.Text)
                    End Sub)
    End Sub

    ' The support dashboard (Form152) opens the maintenance card (Form151); a phone service is free.
    <Fact>
    Public Sub AMaintenanceCardPricesAPhoneServiceFree()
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

    ' Form117 (the expense invoice): a typed expense (TextBox8) is added into the total.
    <Fact>
    Public Sub AnExpenseAddsToTheTotal()
        Dim f = Company()
        WithScreens(Sub()
                        Dim e117 = CType(Opened("Form117", Sub() ProgramFixture.ClickMenu(f, "ButtonItem108")), Form117)
                        Dim total = Val(e117.Label35.Text)
                        e117.TextBox8.Text = CStr(Val(e117.TextBox8.Text) + 40)
                        Assert.Equal(total + 40, Val(e117.Label35.Text))
                    End Sub)
    End Sub

    ' The company with a store, as the items guide saves one, and a sales account made in the chart of accounts
    ' (Form113). The invoices close at Load while the company has no store or their accounts are not linked.
    Private Function Company() As Form1
        Dim f = program.MainForm()
        If Rows("select * from stores1").Count = 0 Then Call New Form62().insert_record1("stores1", "1", "المستودع الرئيسي", "", "1", "Main store", "", "")
        If Rows("select * from treetable where anumber = '3'").Count = 0 Then
            WithScreens(Sub()
                            Dim a = CType(Opened("Form113", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0201")), Form113)
                            a.TextBox1.Text = "3" : a.TextBox2.Text = "المبيعات" : a.ComboBox1.Text = "متاجرة"
                            a.ToolStripButton2.PerformClick()
                        End Sub)
        End If
        Return f
    End Function

    ' Runs the steps with the invoice options' accounts (sales, discount, transport, receivables, cash box, the
    ' output invoice's credit account) linked to the sales account, as the invoice options set them, and unlinked
    ' again after.
    Private Shared Sub WithAccounts(steps As Action)
        Dim acc = CStr(Rows("select * from treetable where anumber = '3'").Single()("acom"))
        m_sel = acc : m_sdis_s = acc : m_tran_s = acc : d_payment = acc : selbox = acc : bas656 = acc
        Try
            steps()
        Finally
            m_sel = "" : m_sdis_s = "" : m_tran_s = "" : d_payment = "" : selbox = "" : bas656 = ""
        End Try
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    ' Runs the steps with the message boxes answered OK, then closes every screen they left open.
    Private Shared Sub WithScreens(steps As Action)
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                steps()
            Finally
                For Each x In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                    x.Close()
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

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ' The user log's rows, oldest first.
    Private Shared Function Log() As List(Of DataRow)
        Return Rows("select * from libraa21 order by serial")
    End Function
End Class
