<Collection("program")>
Public Class MenuTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' One item of each menu group of Form1 (File, Modules, Directories, Vouchers, Invoices, Industry, Account reports,
    ' Stores, Services, Control panel, Help) and the screen it opens. Support and Language open no screen; Tools is hidden.
    <Theory>
    <InlineData("ButtonItem0105", "Form81")>
    <InlineData("ButtonItem24", "Form95")>
    <InlineData("ButtonItem0201", "Form113")>
    <InlineData("ButtonItem0301", "Form120")>
    <InlineData("ButtonItem0405", "Form115")>
    <InlineData("ButtonItem0205", "Form48")>
    <InlineData("ButtonItem0704", "Form116")>
    <InlineData("ButtonItem0601", "Form39")>
    <InlineData("ButtonItem1201", "Form17")>
    <InlineData("ButtonItem95", "Form52")>
    <InlineData("ButtonItem1503", "Form60")>
    Public Sub AMenuItemOpensItsScreen(item As String, screen As String)
        Dim f = program.MainForm()
        Using boxes As New MessageBoxes
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            ProgramFixture.ClickMenu(f, item)
            Dim opened = Application.OpenForms.Cast(Of Form)().Except(before).ToList()
            Try
                Assert.True(opened.Any(Function(x) x.GetType().Name = screen), screen & " did not open: " & String.Join(" | ", boxes.Texts))
            Finally
                For Each x As Form In opened
                    x.Close()
                Next
            End Try
        End Using
    End Sub
End Class
