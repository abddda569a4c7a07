' Issue 21, second pass: the controls a user acts on that the first pass left with an empty text name their job on
' the screens opened from Form1's menus (the transfer's search modes and date filter and its grid's store and unit
' columns, the balance and journal vouchers' confirmation buttons and panels).
<Collection("program")>
Public Class CaptionsFillB21cTests
    Implements IDisposable
    Private ReadOnly program As ProgramFixture
    Private ReadOnly before As List(Of Form)

    Public Sub New(program As ProgramFixture)
        Me.program = program
        program.MainForm()
        before = Application.OpenForms.Cast(Of Form)().ToList()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using New MessageBoxes
            ProgramFixture.CloseOpened(before)
        End Using
    End Sub

    <Theory>
    <InlineData("ButtonItem0407", "Form66", "RadioButton6 RadioButton7 RadioButton8 CheckBox1 Column15 Column4 Column11 ToolStripLabel2")>
    <InlineData("ButtonItem0306", "Form14", "Button5 Button7 Button1 Button3 GroupBox7 GroupBox8 GroupBox10 Label44")>
    <InlineData("ButtonItem0305", "Form9", "Button17 GroupBox1 GroupBox6 GroupBox7 GroupBox9 GroupBox11")>
    Public Sub TheScreensControlsNameTheirJobs(menu As String, screen As String, parts As String)
        Dim f As Form
        Using New MessageBoxes
            Dim was = Application.OpenForms.Cast(Of Form)().ToList()
            ProgramFixture.ClickMenu(program.MainForm(), menu)
            Application.DoEvents()
            f = Application.OpenForms.Cast(Of Form)().Except(was).Single(Function(x) x.GetType().Name = screen)
        End Using
        Dim empty As New List(Of String)
        For Each name In parts.Split(" "c)
            Dim part = f.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or
                                                   Reflection.BindingFlags.Public).GetValue(f)
            Dim shown = If(TypeOf part Is DataGridViewColumn, CType(part, DataGridViewColumn).HeaderText,
                           CStr(part.GetType().GetProperty("Text", GetType(String)).GetValue(part)))
            If String.IsNullOrWhiteSpace(shown) OrElse shown = name Then empty.Add(name)
        Next
        Assert.True(empty.Count = 0, screen & " shows no caption on: " & String.Join(", ", empty))
        ' The three search modes say three different things.
        If screen = "Form66" Then
            Assert.Equal(3, {"RadioButton6", "RadioButton7", "RadioButton8"}.Select(
                Function(n) CType(f.Controls.Find(n, True).Single(), RadioButton).Text).Distinct().Count())
        End If
    End Sub
End Class
