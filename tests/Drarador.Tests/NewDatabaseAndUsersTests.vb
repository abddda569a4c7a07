Imports System.Data.SqlClient

' The new database panel's currency boxes, the users and permissions screen and the file import's file list and copies,
' each driven from Form1.
<Collection("program")>
Public Class NewDatabaseAndUsersTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' New database panel (File > New database): the Omani rial picked by its code or by its name fills the other box
    ' (OMR had no branch in either handler, so the box kept the previous currency).
    <Fact>
    Public Sub TheOmaniRialFillsTheOtherCurrencyBox()
        Dim f = program.MainForm()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0102")
                f.ComboBox7.SelectedItem = "AED"
                f.ComboBox7.SelectedItem = "OMR"
                Assert.Equal("ريال عماني", f.ComboBox3.Text)
                f.ComboBox3.SelectedItem = "درهم اماراتي"
                f.ComboBox3.SelectedItem = "ريال عماني"
                Assert.Equal("OMR", f.ComboBox7.Text)
            Finally
                ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
            End Try
        End Using
        Assert.Equal(ProgramFixture.Company, data_base_name)
    End Sub

    ' Users and permissions (Form212): a deleted user leaves no settings row in basics2, which the save of a new user
    ' of that name adds again (the delete took user_gaid, basics and basics1 only).
    <Fact>
    Public Sub ADeletedUserLeavesNoSettingsRow()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem1303")
                Application.DoEvents()
                Dim u = Application.OpenForms.OfType(Of Form212)().Single()
                u.ToolStripButton1.PerformClick()
                u.TextBox1.Text = "SwDeleted" : u.TextBox2.Text = "4321" : u.TextBox3.Text = "4321"
                u.ToolStripButton2.PerformClick()
                Assert.Single(Rows("select * from basics2 where uname = 'SwDeleted'"))
                Dim item = u.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text.Trim = "SwDeleted")
                item.Selected = True
                Application.DoEvents()
                Assert.Equal("SwDeleted", u.TextBox1.Text.Trim)
                u.ToolStripButton3.PerformClick()
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
        Assert.Empty(Rows("select * from user_gaid where uname = 'SwDeleted'"))
        Assert.Empty(Rows("select * from basics2 where uname = 'SwDeleted'"))
    End Sub

    ' Users and permissions (Form212): a new user's settings row keeps the fourth setting (bas4, as Form72's CheckBox71
    ' sets it) in its own column (the fifth setting, bas5, was stored there).
    <Fact>
    Public Sub ANewUserKeepsTheFourthSetting()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Dim was = {bas4, bas5}
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem1303")
                Application.DoEvents()
                Dim u = Application.OpenForms.OfType(Of Form212)().Single()
                bas4 = "1" : bas5 = "0"
                u.ToolStripButton1.PerformClick()
                u.TextBox1.Text = "SwFourth" : u.TextBox2.Text = "4321" : u.TextBox3.Text = "4321"
                u.ToolStripButton2.PerformClick()
            Finally
                ProgramFixture.CloseOpened(before)
                bas4 = was(0) : bas5 = was(1)
            End Try
        End Using
        Dim row = Rows("select * from basics where uname = 'SwFourth'").Single()
        Assert.Equal("1", CStr(row("bas4")))
        Assert.Equal("0", CStr(row("bas5")))
    End Sub

    ' Users and permissions (Form212): a user's sales delivery orders report (CheckBox125) is kept apart from the
    ' currencies' definition (CheckBox300), which wrote the same column after it, and an edited user keeps the point of
    ' sale sales analysis report (CheckBox304) as ticked (the edit wrote the value left from the last save).
    <Fact>
    Public Sub AUserKeepsTheDeliveryOrdersReportAndThePointOfSaleAnalysis()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem1303")
                Application.DoEvents()
                Dim u = Application.OpenForms.OfType(Of Form212)().Single()
                Dim reload = Sub()
                                 u.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text.Trim = ProgramFixture.User).Selected = True
                                 Application.DoEvents()
                                 u.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text.Trim = "SwReports").Selected = True
                                 Application.DoEvents()
                             End Sub
                u.ToolStripButton1.PerformClick()
                u.TextBox1.Text = "SwReports" : u.TextBox2.Text = "4321" : u.TextBox3.Text = "4321"
                u.CheckBox125.Checked = False : u.CheckBox300.Checked = True : u.CheckBox304.Checked = True
                u.ToolStripButton2.PerformClick()
                reload()
                Assert.Equal({False, True}, {u.CheckBox125.Checked, u.CheckBox300.Checked})
                u.CheckBox125.Checked = True : u.CheckBox300.Checked = False : u.CheckBox304.Checked = False
                u.ToolStripButton2.PerformClick()
                reload()
                Assert.Equal({True, False, False}, {u.CheckBox125.Checked, u.CheckBox300.Checked, u.CheckBox304.Checked})
            Finally
                ProgramFixture.CloseOpened(before)
                For Each t In {"user_gaid", "basics", "basics1", "basics2"}
                    Exec("delete from " & t & " where uname = 'SwReports'")
                Next
            End Try
        End Using
    End Sub

    ' New database panel (File > New database): the first user's settings row keeps the fourth setting (bas4) in its
    ' own column, as a new user's does in Form212 (the fifth setting, bas5, was stored there).
    <Fact>
    Public Sub ANewDatabasesFirstUserKeepsTheFourthSetting()
        Dim f = program.MainForm()
        Dim was = {bas4, bas5}
        Dim made As List(Of DataRow) = Nothing
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0102")
                f.TextBox3.Text = "testco43" : f.TextBox8.Text = "Fourth Setting Co"
                f.TextBox14.Text = "admin43" : f.TextBox13.Text = "4343"
                bas4 = "1" : bas5 = "0"
                ProgramFixture.Click(f, "ButtonX2")
                made = Rows("select * from basics where uname = 'admin43'")
            Finally
                bas4 = was(0) : bas5 = was(1)
                ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
            End Try
        End Using
        Assert.Equal(ProgramFixture.Company, data_base_name)
        Assert.Equal("1", CStr(made.Single()("bas4")))
        Assert.Equal("0", CStr(made.Single()("bas5")))
    End Sub

    ' File import (Form57): another customer's code typed into the search box (TextBox1) lists none of that customer's
    ' files for a user held to his own codes, as the list on opening shows none (the search listed every file of the code).
    <Fact>
    Public Sub TheImportSearchListsNoFileOfAnotherCustomersCode()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using c As New SqlConnection(CSDD), add As New SqlCommand("insert into data_base (dname, comp, dba10) values ('zz57file', 'ZZ57 company', 'ZZ5701')", c)
            c.Open() : add.ExecuteNonQuery()
        End Using
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem125")
                Application.DoEvents()
                Dim import = Application.OpenForms.OfType(Of Form57)().Single()
                import.TextBox1.Text = "ZZ5701"
                Assert.Equal(0, import.ListView1.Items.Count)
            Finally
                ProgramFixture.CloseOpened(before)
                Using c As New SqlConnection(CSDD), remove As New SqlCommand("delete from data_base where dba10 = 'ZZ5701'", c)
                    c.Open() : remove.ExecuteNonQuery()
                End Using
            End Try
        End Using
    End Sub

    ' File import (Form57), addresses (RadioButton3) taken from the company itself: an address keeps its taa41 to taa47
    ' (they took taa01 to taa07).
    <Fact>
    Public Sub AnImportedAddressKeepsItsColumns()
        Dim f = program.MainForm()
        AddRow("drarador027", "taa01=B88 address", "taa41=B88 forty-one", "taa47=B88 forty-seven")
        Import(f, ProgramFixture.Company, Sub(i) i.RadioButton3.Checked = True)
        Dim row = Rows("select * from drarador027 where taa01 = 'B88 address'").Single()
        Assert.Equal({"B88 forty-one", "B88 forty-seven"}, {CStr(row("taa41")), CStr(row("taa47"))})
    End Sub

    ' File import (Form57), point of sale invoices (RadioButton26) from one branch on (RadioButton31, ComboBox5) over
    ' the whole period, without deleting (RadioButton24): only those invoices are copied (every invoice was).
    <Fact>
    Public Sub AnImportOfPointOfSaleInvoicesKeepsToTheBranch()
        Dim f = program.MainForm()
        AddRow("drarador026", "taa01=ي B88 two")
        AddRow("bill2", "bnumber=88001", "bill31=1", "bill40=ي B88 two", "a_out=0", "a_in=0", "orderz=0")
        AddRow("bill2", "bnumber=88002", "bill31=1", "bill40=ي B88 one", "a_out=0", "a_in=0", "orderz=0")
        Dim copied, kept As Integer
        Try
            Import(f, ProgramFixture.Company, Sub(i)
                                                  i.RadioButton26.Checked = True : i.RadioButton24.Checked = True : i.RadioButton31.Checked = True
                                                  i.ComboBox5.SelectedIndex = i.ComboBox5.FindStringExact("ي B88 two")
                                              End Sub)
        Finally
            Exec("delete from drarador026 where taa01 = N'ي B88 two'")
            copied = Rows("select * from bill2 where bnumber = '88001'").Count : kept = Rows("select * from bill2 where bnumber = '88002'").Count
            Exec("delete from bill2 where bnumber in ('88001', '88002')")
        End Try
        Assert.Equal(2, copied)
        Assert.Equal(1, kept)
    End Sub

    ' File import (Form57), employees (RadioButton4) and customer manager cards (RadioButton35) taken from the company
    ' itself: a row with an empty (NULL) field is copied with the field empty, and no row is lost (the NULL stopped the
    ' copy after the table had been emptied).
    <Fact>
    Public Sub ImportedEmployeesAndCustomerCardsKeepRowsWithEmptyFields()
        Dim f = program.MainForm()
        AddRow("employee", "enumber=B88 employee", "ename=B88 named")
        Exec("update employee set agent = NULL, taa05 = NULL where enumber = 'B88 employee'")
        AddRow("drarador49", "taa01=88", "taa02=B88 card", "taa03=B88 card")
        Exec("update drarador49 set taa05 = NULL where taa02 = 'B88 card'")
        Dim employees = Rows("select * from employee").Count, cards = Rows("select * from drarador49").Count
        Import(f, ProgramFixture.Company, Sub(i) i.RadioButton4.Checked = True)
        Import(f, ProgramFixture.Company, Sub(i) i.RadioButton35.Checked = True)
        Assert.Equal(employees, Rows("select * from employee").Count)
        Assert.Equal("", CStr(Rows("select * from employee where enumber = 'B88 employee'").Single()("agent")))
        Assert.Equal(cards, Rows("select * from drarador49").Count)
        Assert.Equal("", CStr(Rows("select * from drarador49 where taa02 = 'B88 card'").Single()("taa05")))
    End Sub

    ' File import (Form57), payment vouchers (RadioButton12) taken from the company itself: a voucher line with an empty
    ' (NULL) field is copied with the field empty, and no line is lost (the NULL stopped the copy after bond3 was emptied).
    <Fact>
    Public Sub AnImportOfVouchersKeepsLinesWithEmptyFields()
        Dim f = program.MainForm()
        AddRow("bond3", "bnumber=88601", "acount=B88 account", "declaration=B88 voucher")
        Exec("update bond3 set bnote = NULL where declaration = 'B88 voucher'")
        Dim lines = Rows("select * from bond3").Count
        Try
            Import(f, ProgramFixture.Company, Sub(i) i.RadioButton12.Checked = True)
            Assert.Equal(lines, Rows("select * from bond3").Count)
            Assert.Equal("", CStr(Rows("select * from bond3 where declaration = 'B88 voucher'").Single()("bnote")))
        Finally
            Exec("delete from bond3 where declaration = 'B88 voucher'")
        End Try
    End Sub

    ' File import (Form57), users and permissions (RadioButton15): from the company itself, a settings row with an
    ' empty (NULL) field is copied with the field empty; from a company file whose tables lack the uname column, each
    ' table's copy stops on its first row and is rolled back. Either way the company keeps its users and settings (the
    ' tables were emptied first and stayed so).
    <Fact>
    Public Sub AnImportOfUsersKeepsTheUsers()
        Dim f = program.MainForm()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0102")
                f.TextBox3.Text = "testco88" : f.TextBox8.Text = "Users Source Co"
                f.TextBox14.Text = "admin88" : f.TextBox13.Text = "8888"
                ProgramFixture.Click(f, "ButtonX2")
            Finally
                ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
            End Try
        End Using
        Dim tables = {"basics", "basics1", "basics2", "user_gaid"}
        For Each t In tables
            Exec("alter table " & t & " drop column uname", "testco88")
        Next
        Dim counts = tables.Select(Function(t) Rows("select * from " & t).Count).ToList()
        Exec("update basics2 set bas1100 = NULL where uname = 'admin'")
        Import(f, ProgramFixture.Company, Sub(i) i.RadioButton15.Checked = True)
        Assert.Equal(counts, tables.Select(Function(t) Rows("select * from " & t).Count).ToList())
        Assert.Equal("", CStr(Rows("select * from basics2 where uname = 'admin'").Single()("bas1100")))
        Import(f, "testco88", Sub(i) i.RadioButton15.Checked = True)
        Assert.Equal(counts, tables.Select(Function(t) Rows("select * from " & t).Count).ToList())
        Assert.Single(Rows("select * from user_gaid where uname = 'admin'"))
    End Sub

    ' File import (Form57): the file picked as the source, the options set, ButtonX1 clicked and its question answered
    ' Yes.
    Private Shared Sub Import(f As Form1, file As String, choose As Action(Of Form57))
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.Yes}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem125")
                Dim import = Application.OpenForms.OfType(Of Form57)().Single()
                import.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = file).Selected = True
                Application.DoEvents()
                choose(import)
                ProgramFixture.Click(import, "ButtonX1")
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub

    ' One row of the table: the columns given as "name=value", the others empty.
    Private Shared Sub AddRow(table As String, ParamArray values() As String)
        Dim ds As New DataSet
        Call New SqlDataAdapter("select * from " & table & " where 1 = 0", CSUD).Fill(ds)
        Dim cols = ds.Tables(0).Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).Where(Function(c) c <> "serial").ToList()
        Using cn As New SqlConnection(CSUD), cmd As New SqlCommand("insert into " & table & " (" & String.Join(",", cols) & ") values (" & String.Join(",", cols.Select(Function(c) "@" & c)) & ")", cn)
            For Each c In cols
                Dim v = values.FirstOrDefault(Function(x) x.StartsWith(c & "="))
                cmd.Parameters.AddWithValue("@" & c, If(v Is Nothing, "", v.Substring(c.Length + 1)))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Sub Exec(sql As String, Optional database As String = ProgramFixture.Company)
        Using c As New SqlConnection(New SqlConnectionStringBuilder(CSUD) With {.InitialCatalog = database}.ConnectionString), cmd As New SqlCommand(sql, c)
            c.Open() : cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function
End Class
