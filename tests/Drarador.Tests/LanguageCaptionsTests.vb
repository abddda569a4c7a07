Imports System.Globalization
Imports System.Threading

<Collection("program")>
Public Class LanguageCaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' In the Arabic mode (the UI language "de" that the language menu stores, as My.MyApplication sets it at start)
    ' the employees directory opened from Form1's menu reads Arabic (its Arabic satellite resources); in the default
    ' English mode it reads English.
    <Fact>
    Public Sub TheEmployeesDirectoryReadsArabicInTheArabicMode()
        Dim f = program.MainForm()
        Dim ui = Thread.CurrentThread.CurrentUICulture
        Using New MessageBoxes
            For Each mode In {"de", "En"}
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Thread.CurrentThread.CurrentUICulture = New CultureInfo(mode)
                Try
                    ProgramFixture.ClickMenu(f, "ButtonItem0203")
                    Application.DoEvents()
                    Dim d = Application.OpenForms.Cast(Of Form)().Except(before).OfType(Of Form123)().Single()
                    Assert.Equal(If(mode = "de", "دليل الموظفين", "Employees directory"), d.Text)
                    Assert.Equal(If(mode = "de", "القسم", "Department"), d.TabPage2.Text)
                Finally
                    Thread.CurrentThread.CurrentUICulture = ui
                    ProgramFixture.CloseOpened(before)
                End Try
            Next
        End Using
    End Sub
End Class
