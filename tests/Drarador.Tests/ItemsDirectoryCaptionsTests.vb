Imports System.Globalization
Imports System.Threading

<Collection("program")>
Public Class ItemsDirectoryCaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The items directory opened from Form1's menu names the item kinds it saves as mchek 1, 4, 5 and 6 and the
    ' pricing it saves as 0/1, in Arabic in the Arabic mode ("de", as the language menu stores it) and in English in
    ' the default mode.
    <Fact>
    Public Sub TheItemKindsAndPricingAreNamedInBothLanguages()
        Dim f = program.MainForm()
        Dim ui = Thread.CurrentThread.CurrentUICulture
        Using New MessageBoxes
            For Each mode In {"de", "En"}
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Thread.CurrentThread.CurrentUICulture = New CultureInfo(mode)
                Try
                    ProgramFixture.ClickMenu(f, "ButtonItem0202")
                    Application.DoEvents()
                    Dim d = Application.OpenForms.Cast(Of Form)().Except(before).OfType(Of Form62)().Single()
                    Dim ar = (mode = "de")
                    Assert.Equal(If(ar, "مادة تجارية", "Trading item"), d.RadioButton1.Text)
                    Assert.Equal(If(ar, "مادة مجمعة", "Assembled"), d.RadioButton2.Text)
                    Assert.Equal(If(ar, "مادة خدمية", "Service item"), d.RadioButton3.Text)
                    Assert.Equal(If(ar, "ذات مكونات", "Components"), d.RadioButton6.Text)
                    Assert.Equal(If(ar, "سعر ثابت", "Fixed price"), d.RadioButton4.Text)
                    Assert.Equal(If(ar, "نسبة على الكلفة", "% on cost"), d.RadioButton5.Text)
                    Assert.Equal(If(ar, "الكمية", "Quantity"), d.Column15.HeaderText)
                Finally
                    Thread.CurrentThread.CurrentUICulture = ui
                    ProgramFixture.CloseOpened(before)
                End Try
            Next
        End Using
    End Sub
End Class
