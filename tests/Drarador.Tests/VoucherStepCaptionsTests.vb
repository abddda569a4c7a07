Imports System.Reflection

' The payment voucher's (Form6) step labels each read the name of another step (the one that steps on read
' "الأخير", the one that steps back "التالي"); each is found here by its caption and must take the step it names.
<Collection("program")>
Public Class VoucherStepCaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    Private Shared Iterator Function AllControls(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild As Control In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function

    <Fact>
    Public Sub PaymentVoucherStepsAsItsLabelsRead()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(program.MainForm(), "ButtonItem0304")
                Dim f = Application.OpenForms.OfType(Of Form6)().Last()
                Dim clickOn = Sub(caption As String)
                                  Dim c = AllControls(f).OfType(Of Label)().Single(Function(x) x.Text = caption)
                                  GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
                                  Application.DoEvents()
                              End Sub
                f.TextBox1.Text = "700"
                clickOn("التالي")
                Assert.Equal("701", f.TextBox1.Text)
                clickOn("السابق")
                Assert.Equal("700", f.TextBox1.Text)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
