<Collection("program")>
Public Class FiscalYearTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' A new company has its fiscal year start (the new-database panel's date, kept in basics), and the screens that
    ' start from it open on it without an error: the monthly sales analysis, the documents list. (The trial balance,
    ' Form153, reads it too, then sends a new company to the file options for its stock accounts first.)
    <Theory>
    <InlineData("ButtonItem88", "Form15")>
    <InlineData("ButtonItem126", "Form106")>
    Public Sub AScreenStartsFromTheCompanysFiscalYear(item As String, screen As String)
        Dim f = program.MainForm()
        Using boxes As New MessageBoxes
            Dim before = Application.OpenForms.Cast(Of Form)().ToList()
            Try
                ProgramFixture.ClickMenu(f, item)
                Dim form = Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = screen)
                Dim picker = CType(form.Controls.Find("DateTimePicker1", True).Single(), DateTimePicker)
                Assert.Equal(Date.ParseExact(ffdate, "yyyy/MM/dd", Nothing), picker.Value.Date)
                Assert.True(boxes.Texts.Count = 0, String.Join(" | ", boxes.Texts))
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
