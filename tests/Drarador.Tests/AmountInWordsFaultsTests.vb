' Amounts written in Arabic words (Module13's WriteNo through Get_String_A), as the screens show them under an amount.
<Collection("program")>
Public Class AmountInWordsFaultsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Real estate > lease contracts (Form5): a rent of 1500.105 is written with its fraction, "مئة وخمسة" (a fraction
    ' with hundreds and units but no tens matched no case and was dropped).
    <Fact>
    Public Sub ARentWithAFractionIsWrittenWithIt()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0901")
                Dim c = Application.OpenForms.OfType(Of Form5)().Single()
                c.TextBox5.Text = "1500.105"
                Assert.Contains("وخمسة", c.Label17.Text)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
