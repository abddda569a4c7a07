Imports System.Reflection

<Collection("program")>
Public Class CaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The screens whose captions are written (every screen whose layout or resources were written since the first
    ' commit, except the main window, which the fixture opens).
    Private Shared ReadOnly Captioned As String() = {
        "Form4", "Form10", "Form13", "Form39", "Form43", "Form77", "Form79", "Form80", "Form81", "Form103",
        "Form113", "Form115", "Form130", "Form143", "Form144", "Form149", "Form151", "Form152", "Form167", "Form176",
        "Form177", "Form184", "Form217", "Form241", "Form251", "form253", "Form263", "Form74", "Form148",
        "Form8", "Form6", "Form9", "Form14", "Form20", "Form98", "Form120", "Form67", "Form101", "Form138", "Form66", "Form16", "Form96",
        "Form153", "Form35", "Form233", "Form116", "Form17", "Form15", "Form19", "Form189",
        "Form205", "Form165", "Form256", "Form128", "Form146", "Form244", "Form213", "Form218",
        "Form240", "Form117", "Form215", "Form106", "Form227", "Form12", "Form3", "Form90", "Form89", "Form87", "Form56", "Form48", "Form62", "Form231",
        "Form37", "Form123", "Form132", "Form140", "Form209", "Form33", "Form214", "Form104", "Form211"}

    ' A screen opened as the screens test opens it shows, on no button, label, box, tool-strip or menu item, tab or
    ' grid column, the control's own name ("ToolStripButton2", "Label14", "Column4") as its text.
    <Fact>
    Public Sub NoScreenShowsItsControlsNames()
        Dim main = program.MainForm()
        Dim named As New List(Of String)
        Using boxes As New MessageBoxes, dialogs As New ModalCloser
            For Each name In Captioned
                Dim t = GetType(Form1).Assembly.GetTypes().Single(Function(x) x.Name = name)
                main.Activate()
                Application.DoEvents()
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Dim f = CType(Activator.CreateInstance(t), Form)
                dialogs.Screen = f
                f.Show()
                Application.DoEvents()
                For Each field In t.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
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
