Imports System.Data.SqlClient
Imports System.Reflection

' The real-estate, maintenance and CRM screens: the membership points lookup, the SMS templates, the maintenance
' contract search, the support dashboard, the sale contract's Hijri date and the cheque layout card, each driven from
' Form1 as a user does.
<Collection("program")>
Public Class CrmAndContractsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' A membership card (Form198) is found in the points statement (Form201) by its mobile typed with the leading 0.
    <Fact>
    Public Sub TheMembershipPointsFindAMemberByTheMobileAsTyped()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim m = CType(Opened("Form198", Sub() ProgramFixture.ClickMenu(f, "ButtonItem99")), Form198)
                        m.TextBox1.Text = "SwMember" : m.TextBox31.Text = "0509241357"
                        m.ToolStripButton2.PerformClick()
                        Dim p = CType(Opened("Form201", Sub() ProgramFixture.ClickMenu(f, "ButtonItem75")), Form201)
                        p.TextBox1.Text = "0509241357"
                        Assert.Equal("SwMember", p.Label2.Text)
                    End Sub)
    End Sub

    ' The membership points (Form201) find a member typed key by key whose mobile starts with another member's whole
    ' mobile (the shorter one was picked as soon as it was typed, and the box cleared).
    <Fact>
    Public Sub TheMembershipPointsFindAMemberWhoseMobileStartsWithAnothers()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        For Each card In {({"SwShortMobile", "0509246810"}), ({"SwLongMobile", "05092468107"})}
                            Dim m = CType(Opened("Form198", Sub() ProgramFixture.ClickMenu(f, "ButtonItem99")), Form198)
                            m.TextBox1.Text = card(0) : m.TextBox31.Text = card(1)
                            m.ToolStripButton2.PerformClick()
                            m.Close()
                        Next
                        Dim p = CType(Opened("Form201", Sub() ProgramFixture.ClickMenu(f, "ButtonItem75")), Form201)
                        For Each key In "05092468107"
                            p.TextBox1.Text &= key
                        Next
                        Assert.Equal("SwLongMobile", p.Label2.Text)
                    End Sub)
    End Sub

    ' A maintenance contract (Form209) started on the 31st for one month ends on the last day of February, a day that
    ' exists (it ended on 2025/02/30).
    <Fact>
    Public Sub AMaintenanceContractFromTheLastDayOfAMonthEndsOnADayThatExists()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form210", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4")), Form210)
                        Dim c = CType(Opened("Form209", Sub() Raise(s.DataGridView1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))), Form209)
                        c.ToolStripButton1.PerformClick()
                        c.DomainUpDown2.Text = "01"
                        c.DateTimePicker1.Value = New Date(2025, 1, 31)
                        Assert.Equal("2025/02/28", c.Label13.Text)
                    End Sub)
    End Sub

    ' SMS templates (Form21, from the address book's SMS screen): a deleted template leaves the list.
    <Fact>
    Public Sub ADeletedSmsTemplateLeavesTheList()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form138", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0204")), Form138)
                        Dim s = CType(Opened("Form139", Sub() a.ToolStripButton5.PerformClick()), Form139)
                        Dim t = CType(Opened("Form21", Sub() s.ToolStripButton3.PerformClick()), Form21)
                        t.ToolStripButton1.PerformClick()
                        t.TextBox1.Text = "SwTemplate gone"
                        t.ToolStripButton2.PerformClick()
                        t.ListView1.Items.Cast(Of ListViewItem)().Single(Function(x) x.SubItems(1).Text = "SwTemplate gone").Selected = True
                        t.ToolStripButton3.PerformClick()
                        Assert.DoesNotContain("SwTemplate gone", t.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(1).Text))
                    End Sub)
    End Sub

    ' The SMS screen (Form139, from the address book): a card is listed once after the load-all button is pressed twice
    ' (the list was not cleared, so each customer was listed, and texted, twice).
    <Fact>
    Public Sub TheSmsListHoldsACardOnceAfterTwoLoads()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim a = CType(Opened("Form138", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0204")), Form138)
                        a.ToolStripButton4.PerformClick()
                        a.TextBox7.Text = "SwSmsCard"
                        Raise(a.TextBox7, "OnLeave", EventArgs.Empty)
                        a.TextBox1.Text = "0509241359" : a.ComboBox1.Text = "SwSmsGroup"
                        a.ToolStripButton3.PerformClick()
                        Dim s = CType(Opened("Form139", Sub() a.ToolStripButton5.PerformClick()), Form139)
                        s.RadioButton2.Checked = True
                        Dim loadAll = CType(s.Controls.Find("Button1", True)(0), Button)
                        loadAll.PerformClick()
                        loadAll.PerformClick()
                        Assert.Single(s.ListView1.Items.Cast(Of ListViewItem)().Where(Function(x) x.Text = "SwSmsCard"))
                    End Sub)
    End Sub

    ' A maintenance contract card (Form209) with one staff line is listed once by the text search of Form210.
    <Fact>
    Public Sub TheMaintenanceSearchListsAContractOnce()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form210", Sub() ProgramFixture.ClickMenu(f, "ButtonItem4")), Form210)
                        Dim c = CType(Opened("Form209", Sub() Raise(s.DataGridView1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))), Form209)
                        c.ToolStripButton1.PerformClick()
                        c.TextBox1.Text = "SwPerson" : c.TextBox2.Text = "SwMaintCo" : c.ComboBox3.Text = "KSA" : c.ComboBox4.Text = "Jeddah"
                        c.DataGridView1.Rows(0).Cells("Column2").Value = "SwEngineer"
                        c.ToolStripButton2.PerformClick()
                        c.Close()
                        s.TextBox1.Text = "SwMaintCo"
                        Dim found = s.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(x) CStr(x.Cells("Column6").Value) = "SwMaintCo").ToList()
                        Assert.Equal({"SwPerson"}, found.Select(Function(x) CStr(x.Cells("Column5").Value)))
                    End Sub)
    End Sub

    ' Support dashboard (Form152): as it opens, its list button lists the saved calls (the request-type filter was
    ' empty, so it looked for calls of type "").
    <Fact>
    Public Sub TheSupportDashboardListsTheCallsAsOpened()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim c = CType(Opened("Form151", Sub() s.BubbleButton5.PerformClick()), Form151)
                        c.ToolStripButton1.PerformClick()
                        c.TextBox1.Text = "SwCaller" : c.TextBox2.Text = "SwCallerCo"
                        c.TextBox7.Text = "0509241358" : c.ComboBox2.Text = ProgramFixture.User
                        c.ToolStripButton2.PerformClick()
                        c.Close()
                        s.ButtonX1.PerformClick()
                        Assert.Contains(s.ListView1.Items.Cast(Of ListViewItem)(), Function(x) x.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Any(Function(y) y.Text = "SwCallerCo"))
                    End Sub)
    End Sub

    ' Sale contract (Form149): a contract date shows its Hijri date beside it (the count had no start: A3366).
    <Fact>
    Public Sub ASaleContractShowsTheHijriDateOfItsDate()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim k = CType(Opened("Form149", Sub() ProgramFixture.ClickMenu(f, "ButtonItem33")), Form149)
                        k.DateTimePicker3.Value = #12/25/2026#
                        Assert.Empty(boxes.Texts)
                        Assert.Equal("1448/07/16", k.Label24.Text)
                    End Sub)
    End Sub

    ' Cheque layout card (Form184, from Form1's Cheques menu item, whose menu the start hides): a saved card's name is
    ' offered in the card-name list (it was filled from taa04, the printer label's column, and held one blank item).
    <Fact>
    Public Sub TheChequeLayoutListOffersTheSavedCardsName()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form184", Sub() ProgramFixture.MenuPath(f, "ButtonItem27").Last().PerformClick()), Form184)
                        c.ComboBox1.Text = "SwLayout"
                        c.ToolStripButton2.PerformClick()
                        Assert.Contains("SwLayout", c.ComboBox1.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
                    End Sub)
    End Sub

    ' Support call (Form211, whose save first checks the SMS account on a server that is not here): an edit whose
    ' insert fails keeps the call as it was and shows no success message (the old row was deleted and lost).
    <Fact>
    Public Sub ASupportCallWhoseEditCannotBeWrittenIsKept()
        program.MainForm()
        WithScreens(Sub(boxes)
                        Dim c = CType(Opened("Form211", Sub() Call New Form211().Show()), Form211)
                        Try
                            c.TextBox1.Text = "SwCallKept"
                            c.saave()
                            Dim n = CInt(Rows("select * from drarador46 where taa04 = 'SwCallKept'").Single()("taa01"))
                            boxes.Texts.Clear()
                            Execute("alter table drarador46 add g4extra varchar(10)")
                            Try
                                c.TextBox1.Text = "SwCallEdited"
                                c.updatee(n)
                            Finally
                                Execute("alter table drarador46 drop column g4extra")
                            End Try
                            Assert.Equal("SwCallKept", CStr(Rows("select * from drarador46 where taa01 = " & n).Single()("taa04")))
                            Assert.DoesNotContain("تم تعديل البطاقة بنجاح", boxes.Texts)
                        Finally
                            Execute("delete from drarador46 where taa04 in ('SwCallKept', 'SwCallEdited')")
                        End Try
                    End Sub)
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function

    Private Shared Sub Execute(sql As String)
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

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
