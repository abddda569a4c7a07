Imports System.Data.SqlClient

' The new database panel's currency boxes, the users and permissions screen and the file import's file list, each driven
' from Form1.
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

    Private Shared Function Rows(sql As String) As List(Of DataRow)
        Dim ds As New DataSet
        Call New SqlDataAdapter(sql, CSUD).Fill(ds)
        Return ds.Tables(0).Rows.Cast(Of DataRow)().ToList()
    End Function
End Class
