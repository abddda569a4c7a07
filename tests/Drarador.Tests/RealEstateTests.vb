Imports System.Data.SqlClient
Imports System.Reflection

' Real estate (vacancy search, rent contracts, their terms, reminders and dues) and the support calls
' report, each job driven from Form1 as a user does it.
<Collection("program")>
Public Class RealEstateTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Pending support calls (Form173, from the support screen Form152): every call is listed, also those without a
    ' report (it read the report row of a call that has none and stopped at the first such call).
    <Fact>
    Public Sub ThePendingCallsReportListsEveryCall()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim s = CType(Opened("Form152", Sub() ProgramFixture.ClickMenu(f, "ButtonItem117")), Form152)
                        Dim c = CType(Opened("Form151", Sub() s.BubbleButton5.PerformClick()), Form151)
                        For Each caller In {"PcCaller One:0509240001", "PcCaller Two:0509240002"}
                            c.ToolStripButton1.PerformClick()
                            c.TextBox1.Text = caller.Split(":"c)(0) : c.TextBox2.Text = "PcCompany"
                            c.TextBox7.Text = caller.Split(":"c)(1) : c.ComboBox2.Text = ProgramFixture.User
                            c.ToolStripButton2.PerformClick()
                        Next
                        c.Close()
                        Dim r = CType(Opened("Form173", Sub() s.BubbleButton2.PerformClick()), Form173)
                        r.RadioButton5.Checked = True
                        r.ToolStripButton1.PerformClick()
                        Dim callers = r.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Column4").Value)).ToList()
                        Assert.Contains("PcCaller One", callers)
                        Assert.Contains("PcCaller Two", callers)
                    End Sub)
    End Sub

    ' Vacancy search (Form155): the city list holds every city of the property cards (Form88), and a search by a
    ' city finds its free rental flat (the list kept only its first city).
    <Fact>
    Public Sub AVacancySearchFindsAFreeFlatByCity()
        Dim f = program.MainForm()
        WithScreens(Sub(boxes)
                        Dim p = CType(Opened("Form88", Sub() ProgramFixture.ClickMenu(f, "ButtonItem41")), Form88)
                        For Each city In {"FvCityOne", "FvCityTwo"}
                            p.ToolStripButton1.PerformClick()
                            p.ComboBox5.Text = "FvProvince" : p.ComboBox7.Text = city : p.ComboBox8.Text = city & "Dist"
                            p.ComboBox4.Text = "شقة سكنية" : p.ComboBox11.SelectedItem = "آجار" : p.TextBox52.Text = city & "Flat"
                            p.ToolStripButton2.PerformClick()
                        Next
                        p.Close()
                        Dim v = CType(Opened("Form155", Sub() ProgramFixture.ClickMenu(f, "ButtonItem49")), Form155)
                        Assert.Contains("FvCityOne", v.ComboBox7.Items.Cast(Of Object)().Select(Function(x) CStr(x)))
                        v.ComboBox7.SelectedItem = "FvCityTwo"
                        v.ToolStripButton1.PerformClick()
                        Dim flats = v.DataGridView2.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Column10").Value)).ToList()
                        Assert.Contains("FvCityTwoFlat", flats)
                    End Sub)
    End Sub

    ' Rent contracts (Form144): one ending in two days is listed for renewal in Form108 and one just begun is not;
    ' the begun one, due 12000 with a 1000 receipt (Form127), shows 11000 due in the tenants' dues (Form161).
    <Fact>
    Public Sub ARentContractShowsItsReminderAndItsDues()
        Dim f = program.MainForm()
        Terms()
        Dim due As Object = Nothing
        WithScreens(Sub(boxes)
                        Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                        Contract(k, "RcTenant Due", "12000", Today)
                        Contract(k, "RcTenant Ending", "6000", Today.AddDays(3).AddMonths(-12))
                        k.Close()
                        Dim r = CType(Opened("Form108", Sub() ProgramFixture.ClickMenu(f, "ButtonItem25")), Form108)
                        Dim listed = r.ListView1.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(3).Text).ToList()
                        Assert.Contains("RcTenant Ending", listed)
                        Assert.DoesNotContain("RcTenant Due", listed)
                        r.Close()
                        Dim contractNo = Number("RcTenant Due")
                        Dim v = CType(Opened("Form127", Sub() ProgramFixture.ClickMenu(f, "ButtonItem78")), Form127)
                        v.TextBox8.Text = "RcTenant Due" : v.TextBox2.Text = "1000" : v.TextBox7.Text = contractNo
                        v.CheckBox1.Checked = True : v.ComboBox2.SelectedIndex = 0
                        v.ToolStripButton2.PerformClick()
                        v.Close()
                        Dim d = CType(Opened("Form161", Sub() ProgramFixture.ClickMenu(f, "ButtonItem51")), Form161)
                        d.DateTimePicker1.Value = Today.AddDays(-1) : d.DateTimePicker2.Value = Today.AddDays(1)
                        d.ToolStripButton1.PerformClick()
                        due = d.DataGridView2.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CStr(x.Cells("Column1").Value) = contractNo).Cells("Column5").Value
                    End Sub)
        Assert.Equal(11000D, CDec(due))
    End Sub

    ' Rent contract defaults (Form111, from Form144): "update the terms of earlier contracts" puts the saved terms
    ' on the rent contracts (it handled only a kind nothing opens the screen with).
    <Fact>
    Public Sub TheDefaultTermsGoOntoEarlierContracts()
        Dim f = program.MainForm()
        Terms()
        WithScreens(Sub(boxes)
                        Dim k = CType(Opened("Form144", Sub() ProgramFixture.ClickMenu(f, "ButtonItem0906")), Form144)
                        Contract(k, "TrTenant", "3000", Today)
                        Dim t = CType(Opened("Form111", Sub() k.ToolStripButton5.PerformClick()), Form111)
                        TypeCell(t.DataGridView1, 0, 0, "1")
                        TypeCell(t.DataGridView1, 0, 1, "TrNoPets")
                        t.ToolStripButton2.PerformClick()
                        t.ToolStripButton1.PerformClick()
                    End Sub)
        Dim saved = Rows("select * from drarador012 where taa01 = '" & Number("TrTenant") & "' and taa28 = N'شروط'")
        Assert.Contains(saved, Function(x) CStr(x("taa24")) = "TrNoPets")
    End Sub

    ' A new contract typed into Form144 and saved.
    Private Shared Sub Contract(k As Form144, tenant As String, amount As String, start As Date)
        k.ToolStripButton1.PerformClick()
        k.ComboBox1.Text = tenant & " file" : k.ComboBox2.Text = tenant : k.TextBox1.Text = "0509249999"
        k.TextBox19.Text = amount : k.ComboBox6.SelectedItem = "شهر" : k.TextBox18.Text = "12"
        k.DateTimePicker2.Value = start
        k.ToolStripButton2.PerformClick()
    End Sub

    Private Shared Function Number(tenant As String) As String
        Return CStr(Rows("select * from drarador012 where taa28 = N'رأس' and taa03 = '" & tenant & "' order by taa01").Last()("taa01"))
    End Function

    ' The contract terms table, made the way Form111 makes it when it is missing (a new company lacks it for now).
    Private Shared Sub Terms()
        Try
            Rows("select * from drarador013")
        Catch ex As SqlException
            Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}, t As New Form111
                t.insert_table_tt("drarador013")
            End Using
        End Try
    End Sub

    ' As a user types a value into a grid cell and leaves it.
    Private Shared Sub TypeCell(g As DataGridView, row As Integer, col As Integer, value As String)
        g.Focus()
        g.CurrentCell = g.Rows(row).Cells(col)
        g.BeginEdit(True)
        If g.EditingControl IsNot Nothing Then
            g.EditingControl.Text = value
            g.NotifyCurrentCellDirty(True)
        Else
            g.CurrentCell.Value = value
        End If
        g.EndEdit()
        Application.DoEvents()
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
