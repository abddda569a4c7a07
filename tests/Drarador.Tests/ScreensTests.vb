Imports System.Reflection

<Collection("program")>
Public Class ScreensTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Forms this test does not open, each with the reason.
    Private Shared ReadOnly Skipped As New Dictionary(Of String, String) From {
        {"Form1", "the main window: the fixture opens it"},
        {"Form61", "the exit screen: it backs the company up and ends the program (End)"},
        {"Form242", "no screen opens it; it closes itself when no invoice is named (f242_mhm1, which nothing sets)"}}

    ' Every form of the program opens from the main window with a company open: it constructs, shows and becomes
    ' visible with no unhandled exception. Its Load may answer with the code's own message boxes and open dialogs,
    ' which are closed; a screen that closes itself at once says why in a message box of its own (e.g. no store yet).
    <Fact>
    Public Sub EveryScreenOpens()
        Dim main = program.MainForm()
        Dim screens = GetType(Form1).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso
            Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso Not Skipped.ContainsKey(t.Name)).
            OrderBy(Function(t) t.Name.Length).ThenBy(Function(t) t.Name).ToList()
        Assert.True(screens.Count > 150)
        Dim failures As New List(Of Exception)
        Dim onThread As Threading.ThreadExceptionEventHandler = Sub(s, e) failures.Add(e.Exception)
        AddHandler Application.ThreadException, onThread
        Try
            Using boxes As New MessageBoxes, dialogs As New Dialogs
                For Each t In screens
                    main.Activate()
                    Application.DoEvents()
                    Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                    Dim shown = False
                    Try
                        Dim f = CType(Activator.CreateInstance(t), Form)
                        AddHandler f.VisibleChanged, Sub(s, e) shown = shown OrElse f.Visible
                        dialogs.Screen = f
                        f.Show()
                        Application.DoEvents()
                    Catch ex As Exception
                        failures.Add(If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex))
                    End Try
                    For Each opened In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                        opened.Close()
                        opened.Dispose()
                    Next
                    Assert.True(failures.Count = 0, t.Name & " does not open: " & String.Join(vbLf, failures))
                    Assert.True(shown OrElse boxes.Texts.Count > 0, t.Name & " does not show and says nothing")
                    boxes.Texts.Clear()
                Next
            End Using
        Finally
            RemoveHandler Application.ThreadException, onThread
        End Try
    End Sub

    ' Every item of the main window's menus shows a text (from the resources, as the window is made).
    <Fact>
    Public Sub EveryMenuItemOfForm1HasAText()
        Using f As New Form1
            Dim blank = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
                Where(Function(m) GetType(ToolStripMenuItem).IsAssignableFrom(m.FieldType) OrElse GetType(MenuItem).IsAssignableFrom(m.FieldType)).
                Where(Function(m) String.IsNullOrWhiteSpace(CallByName(m.GetValue(f), "Text", CallType.Get))).
                Select(Function(m) m.Name.TrimStart("_"c)).ToList()
            Assert.True(blank.Count = 0, "menu items with no text: " & String.Join(", ", blank))
        End Using
    End Sub

    ''' <summary>Closes the dialogs that a screen opens modally while it loads (file, print and other forms' dialogs).</summary>
    Private Class Dialogs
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
