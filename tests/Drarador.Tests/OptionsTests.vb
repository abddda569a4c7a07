Imports System.Reflection

' Control panel > invoice options (Form72): an option ticked and saved is shown ticked when the screen is opened again.
<Collection("program")>
Public Class OptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The item-code option (CheckBox8, bas138, read by the transfer and opening-stock invoices) and the print language
    ' (RadioButton56 English / RadioButton57 Arabic, bas336): ticked, saved (Label7), the screen closed and opened again.
    <Fact>
    Public Sub AnOptionSetInTheInvoiceOptionsIsKept()
        Dim f = program.MainForm()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Using boxes As New MessageBoxes With {.Reply = DialogResult.OK}
            Try
                SaveOptions(f, True)
                Dim again = Options(f)
                Assert.True(Ctl(Of CheckBox)(again, "CheckBox8").Checked, "CheckBox8 not shown ticked")
                Assert.True(Ctl(Of RadioButton)(again, "RadioButton56").Checked, "RadioButton56 not shown chosen")
                again.Close()
            Finally
                SaveOptions(f, False)
                ProgramFixture.CloseOpened(before)
            End Try
            Assert.True(boxes.Texts.Contains("لقد تم حفظ التعديلات الحالية بنجاح"), String.Join(" // ", boxes.Texts))
        End Using
    End Sub

    ''' <summary>Opens the invoice options, sets the two options, saves them (Label7) and closes the screen.</summary>
    Private Shared Sub SaveOptions(f As Form, english As Boolean)
        Dim screen = Options(f)
        Try
            Ctl(Of CheckBox)(screen, "CheckBox8").Checked = english
            Ctl(Of RadioButton)(screen, If(english, "RadioButton56", "RadioButton57")).Checked = True
            ' The save asks for the material-issue credit account first.
            Dim credit = Ctl(Of TextBox)(screen, "TextBox36")
            If credit.Text.Trim = "" Then credit.Text = "بضاعة أول مدة  -1007"
            Dim save = Ctl(Of Label)(screen, "Label7")
            save.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(save, {EventArgs.Empty})
        Finally
            screen.Close()
        End Try
    End Sub

    Private Shared Function Options(f As Form) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        ProgramFixture.ClickMenu(f, "ButtonItem1302")
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().Except(before).Single(Function(x) x.GetType().Name = "Form72")
    End Function

    Private Shared Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function
End Class
