Imports System.IO

<Collection("program")>
Public Class CompanyTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    <Fact>
    Public Sub CreatingACompanyAndLoggingInOpensTheMenus()
        Dim f = program.MainForm()
        Assert.True(File.Exists(Path.Combine(program.DataFolder, ProgramFixture.Company & ".sqlite")))
        Assert.Equal(ProgramFixture.Company, data_base_name)
        Assert.Equal(ProgramFixture.User, user_name)
        For Each name As String In {"ButtonItem02", "ButtonItem03", "ButtonItem04", "ButtonItem06", "ButtonItem07", "ButtonItem12", "ButtonItem13"}
            Assert.True(ProgramFixture.MenuPath(f, name).Last().Enabled, name)
        Next
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        Dim f = program.MainForm()
        Using boxes As New MessageBoxes
            ProgramFixture.ClickMenu(f, "ButtonItem0101")
            ProgramFixture.LogIn(f, ProgramFixture.User, "wrong")
            Assert.Contains("Please check the user name or the password", boxes.Texts)
            Assert.False(ProgramFixture.MenuPath(f, "ButtonItem02").Last().Enabled)
            ' Logging in again with the right password enables the menus, leaving the shared main
            ' form logged in for the collection's other tests.
            ProgramFixture.LogIn(f, ProgramFixture.User, ProgramFixture.Password)
            Assert.True(ProgramFixture.MenuPath(f, "ButtonItem02").Last().Enabled)
        End Using
    End Sub
End Class
