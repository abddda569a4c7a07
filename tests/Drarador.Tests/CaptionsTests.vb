Imports System.Reflection

<Collection("program")>
Public Class CaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Texts that the first commit's own designers give (they stay).
    Private Shared ReadOnly FirstCommitTexts As String() = {
        "Form168.Button1", "Form186.Button1", "Form24.Button3", "Form24.Button4", "Form247.Label110", "Form25.Button1",
        "Form25.Button2", "Form38.Button1", "Form38.Button2", "Form88.Button1"}

    ' Every screen opened as the screens test opens it shows, on no button, label, box, tool-strip or menu item, tab or
    ' grid column, the control's own name ("ToolStripButton2", "Label14", "Column4") as its text.
    <Fact>
    Public Sub NoScreenShowsItsControlsNames()
        Dim main = program.MainForm()
        Dim named As New List(Of String)
        Using boxes As New MessageBoxes, dialogs As New ModalCloser
            For Each t In GetType(Form1).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso
                    Not x.IsAbstract AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso
                    Not {"Form1", "Form61", "Form242"}.Contains(x.Name))
                Dim name = t.Name
                main.Activate()
                Application.DoEvents()
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Dim f = CType(Activator.CreateInstance(t), Form)
                dialogs.Screen = f
                Dim fields = t.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
                Try
                    f.Show()
                Catch ex As ObjectDisposedException
                    fields = {} ' the screen closed itself while loading, as the screens test allows
                End Try
                Application.DoEvents()
                For Each field In fields
                    Dim part = field.GetValue(f)
                    If part Is Nothing Then Continue For
                    Dim shown As String = Nothing
                    If TypeOf part Is DataGridViewColumn Then
                        shown = CType(part, DataGridViewColumn).HeaderText
                    ElseIf TypeOf part Is Control OrElse TypeOf part Is ToolStripItem OrElse TypeOf part Is ColumnHeader OrElse
                        part.GetType().Namespace = "DevComponents.DotNetBar" Then
                        Dim p = part.GetType().GetProperty("Text", GetType(String))
                        If p IsNot Nothing Then shown = CStr(p.GetValue(part))
                    End If
                    Dim partName = CStr(part.GetType().GetProperty("Name", GetType(String))?.GetValue(part))
                    ' A form's title is its own; a tool strip, panel or tab control shows no text of its own. A list
                    ' column that no one named shows "ColumnHeader".
                    If part.GetType().Name = "ColumnHeader" AndAlso shown = "ColumnHeader" Then named.Add(name & "." & partName)
                    If Not String.IsNullOrEmpty(shown) AndAlso shown = partName AndAlso Not TypeOf part Is Form AndAlso
                        Not TypeOf part Is ToolStrip AndAlso Not (TypeOf part Is Panel AndAlso Not TypeOf part Is TabPage) AndAlso
                        Not TypeOf part Is TabControl Then
                        named.Add(name & "." & partName)
                    End If
                Next
                For Each opened In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                    opened.Close()
                    opened.Dispose()
                Next
            Next
        End Using
        named = named.Except(FirstCommitTexts).ToList()
        Assert.True(named.Count = 0, "texts that are the control's name: " & String.Join(", ", named))
    End Sub

    ''' <summary>Closes the dialogs that a screen opens modally while it loads (as the screens test does).</summary>
    Private Class ModalCloser
        Implements IDisposable

        Public Screen As Form
        Private ReadOnly timer As New Timer With {.Interval = 50}

        Public Sub New()
            AddHandler timer.Tick, AddressOf Answer
            timer.Start()
        End Sub

        Private Sub Answer(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f.Modal AndAlso f IsNot Screen AndAlso f.GetType().Name <> "MessageBoxForm" Then
                    f.DialogResult = DialogResult.Cancel
                    f.Close()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Stop()
            timer.Dispose()
        End Sub
    End Class
End Class
