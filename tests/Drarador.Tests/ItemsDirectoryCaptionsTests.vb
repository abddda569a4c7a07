Imports System.Globalization
Imports System.Threading

<Collection("program")>
Public Class ItemsDirectoryCaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Both items directories (Form62 and its twin Form231) opened from Form1's menu name the item kinds they save as
    ' mchek 1, 4, 5 and 6 and the pricing they save as 0/1, in Arabic in the Arabic mode ("de", as the language menu
    ' stores it) and in English in the default mode.
    <Fact>
    Public Sub TheItemKindsAndPricingAreNamedInBothLanguages()
        Dim f = program.MainForm()
        Dim ui = Thread.CurrentThread.CurrentUICulture
        Using New MessageBoxes
            For Each screen In {"ButtonItem0202|Form62", "ButtonItem119|Form231"}
                For Each mode In {"de", "En"}
                    Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                    Thread.CurrentThread.CurrentUICulture = New CultureInfo(mode)
                    Try
                        ProgramFixture.ClickMenu(f, screen.Split("|"c)(0))
                        Application.DoEvents()
                        Dim d = Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.Name = screen.Split("|"c)(1))
                        Dim part = Function(n As String) d.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(d)
                        Dim ar = (mode = "de")
                        Assert.Equal(If(ar, "مادة تجارية", "Trading item"), part("RadioButton1").Text)
                        Assert.Equal(If(ar, "مادة مجمعة", "Assembled"), part("RadioButton2").Text)
                        Assert.Equal(If(ar, "مادة خدمية", "Service item"), part("RadioButton3").Text)
                        Assert.Equal(If(ar, "ذات مكونات", "Components"), part("RadioButton6").Text)
                        Assert.Equal(If(ar, "سعر ثابت", "Fixed price"), part("RadioButton4").Text)
                        Assert.Equal(If(ar, "نسبة على الكلفة", "% on cost"), part("RadioButton5").Text)
                        Assert.Equal(If(ar, "الكمية", "Quantity"), part("Column15").HeaderText)
                    Finally
                        Thread.CurrentThread.CurrentUICulture = ui
                        ProgramFixture.CloseOpened(before)
                    End Try
                Next
            Next
        End Using
    End Sub
End Class
