' Stores > detailed daily sales (Form189): its tool strip's third button closes the report, as the same button of
' its twin, the items' profit and loss (Form205), does.
<Collection("program")>
Public Class DetailedSalesJournalCloseTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    <Fact>
    Public Sub TheDetailedSalesJournalClosesFromItsToolStrip()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0611")
                Dim r = Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = "Form189")
                Dim close = r.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).
                    Single(Function(i) i.Name = "ToolStripButton3")
                Assert.Equal("إغلاق", close.Text)
                close.PerformClick()
                Application.DoEvents()
                Assert.True(r.IsDisposed OrElse Not Application.OpenForms.Cast(Of Form)().Contains(r), "the report stays open")
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
