<Collection("program")>
Public Class VoucherCaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Vouchers > journal entry vouchers: the grid's columns that the code fills (equivalent amount, cost centre, reference,
    ' account name, invoice type, tax amount) and the save-as-draft button say what they hold and do, not nothing.
    <Fact>
    Public Sub JournalVoucherColumnsAndDraftButtonHaveCaptions()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using New MessageBoxes
            Try
                ProgramFixture.ClickMenu(f, "ButtonItem0301")
                Dim voucher = Application.OpenForms.Cast(Of Form)().Single(Function(x) x.GetType().Name = "Form120")
                Dim grid = CType(voucher.Controls.Find("DataGridView1", True).Single(), DataGridView)
                Dim blank = {"Column4", "Column6", "Column12", "Column15", "Column16", "Column17"}.
                    Where(Function(c) String.IsNullOrWhiteSpace(grid.Columns(c).HeaderText)).ToList()
                Assert.True(blank.Count = 0, "columns without a header: " & String.Join(", ", blank))
                Dim draft = ProgramFixture.MenuPath(voucher, "ToolStripButton11").Last()
                Assert.Equal("حفظ كمسودة", draft.Text)
            Finally
                ProgramFixture.CloseOpened(before)
            End Try
        End Using
    End Sub
End Class
