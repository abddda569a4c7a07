Imports System.Reflection

<Collection("program")>
Public Class CaptionsTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' Controls whose own name the program's designers give as their text (they stay).
    Private Shared ReadOnly NamesShownByDesign As String() = {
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
        named = named.Except(NamesShownByDesign).ToList()
        Assert.True(named.Count = 0, "texts that are the control's name: " & String.Join(", ", named))
    End Sub

    ' Labels that stand beside an input box with nothing in the code to name it: the box saves a column that only the
    ' options load and save (Form10 TextBox22 bas789) or that no other screen names (Form209 TextBox7,
    ' TextBox9, TextBox12, DomainUpDown2: taa23, taa25, taa17, taa05; Form256 TextBox4: taa06; Form117
    ' the transaction's details TextBox1-TextBox7, TextBox11, ComboBox5-ComboBox8: taa04-taa15, taa20; Form213 TextBox4,
    ' TextBox6: taa09, taa07; Form146 the two dates, TextBox3, TextBox4), a box no code reads (Form256 TextBox7,
    ' TextBox9), the box has its label on its other side (Form209 Label27, Form256 Label28,
    ' Form146 Label2), or the code writes a value in it (Form209 Label15, Form256 Label7,
    ' Label27, Form117 Label29, Label31, Label35, Form213 Label29, Label35, Label52, Label56, Label62, Form165 Label30,
    ' Form146 Label24, Label38, Label216). Form89: its other boxes save drarador004 columns that no other code reads
    ' (taa26-taa30, taa37-taa77; taa77 is only numbered from 1001). Form87: its boxes save cc1 columns that no code names; the sibling
    ' real-estate card Form88 names only the instalment boxes the code uses alike, and gives Label107 and Label118 to
    ' other fields; the save names nothing when it turns Label3, Label4, Label5 red for an empty ComboBox3, ComboBox4,
    ' TextBox1.
    Private Shared ReadOnly UnknownCaptions As String() = {
        "Form10.Label36", "Form209.Label8", "Form209.Label9",
        "Form209.Label15", "Form209.Label27",
        "Form256.Label6", "Form256.Label7", "Form256.Label23", "Form256.Label27", "Form256.Label28",
        "Form256.Label29", "Form256.Label30", "Form117.Label4", "Form117.Label6", "Form117.Label7",
        "Form117.Label8", "Form117.Label9", "Form117.Label11", "Form117.Label12", "Form117.Label13",
        "Form117.Label29",
        "Form117.Label31", "Form117.Label35", "Form213.Label22", "Form213.Label24", "Form213.Label29",
        "Form213.Label35", "Form213.Label52", "Form213.Label56", "Form213.Label62", "Form165.Label30",
        "Form146.Label2", "Form146.Label4", "Form146.Label15", "Form146.Label16", "Form146.Label24",
        "Form146.Label32", "Form146.Label38", "Form146.Label216",
        "Form89.Label20", "Form89.Label27", "Form89.Label28", "Form89.Label29", "Form89.Label36", "Form89.Label37", "Form89.Label39", "Form89.Label41", "Form89.Label42",
        "Form89.Label43", "Form89.Label44", "Form89.Label45", "Form89.Label46", "Form89.Label47", "Form89.Label48",
        "Form89.Label49", "Form89.Label50", "Form89.Label53", "Form89.Label54", "Form89.Label55",
        "Form89.Label56", "Form89.Label57", "Form89.Label58", "Form89.Label59", "Form89.Label60", "Form89.Label61",
        "Form89.Label62", "Form89.Label64", "Form89.Label65", "Form89.Label66", "Form89.Label67", "Form89.Label68",
        "Form89.Label69", "Form89.Label70", "Form89.Label73", "Form89.Label75",
        "Form89.Label76", "Form89.Label77", "Form89.Label78",
        "Form87.Label1", "Form87.Label2", "Form87.Label3", "Form87.Label4", "Form87.Label5", "Form87.Label16",
        "Form87.Label17", "Form87.Label18", "Form87.Label19", "Form87.Label20", "Form87.Label21", "Form87.Label23",
        "Form87.Label24", "Form87.Label25", "Form87.Label26", "Form87.Label27", "Form87.Label28", "Form87.Label29",
        "Form87.Label30", "Form87.Label31", "Form87.Label32", "Form87.Label33", "Form87.Label34", "Form87.Label35",
        "Form87.Label36", "Form87.Label38", "Form87.Label39", "Form87.Label40", "Form87.Label42", "Form87.Label43",
        "Form87.Label44", "Form87.Label45", "Form87.Label46", "Form87.Label50", "Form87.Label52", "Form87.Label57",
        "Form87.Label59", "Form87.Label60", "Form87.Label61", "Form87.Label62", "Form87.Label63", "Form87.Label64",
        "Form87.Label65", "Form87.Label66", "Form87.Label67", "Form87.Label68", "Form87.Label69", "Form87.Label70",
        "Form87.Label71", "Form87.Label72", "Form87.Label75", "Form87.Label76", "Form87.Label77", "Form87.Label78",
        "Form87.Label79", "Form87.Label80", "Form87.Label81", "Form87.Label82", "Form87.Label83", "Form87.Label84",
        "Form87.Label85", "Form87.Label86", "Form87.Label87", "Form87.Label88", "Form87.Label89", "Form87.Label90",
        "Form87.Label91", "Form87.Label92", "Form87.Label93", "Form87.Label95", "Form87.Label96", "Form87.Label97",
        "Form87.Label98", "Form87.Label100", "Form87.Label101", "Form87.Label102", "Form87.Label103",
        "Form87.Label104", "Form87.Label105", "Form87.Label106", "Form87.Label107", "Form87.Label109",
        "Form87.Label110", "Form87.Label118"}

    ' The file options, the cheque layout card, the maintenance contract card and report, the payment order,
    ' the service transaction, the total sales journal, the manufacturing order, the instalment card and the card
    ' name each input box by a label beside it: no visible label right beside a text, list, date or number box is empty.
    <Fact>
    Public Sub EveryInputBoxHasItsCaption()
        program.MainForm()
        Dim empty As New List(Of String)
        Using boxes As New MessageBoxes, dialogs As New ModalCloser
            For Each t In {GetType(Form10), GetType(Form184), GetType(Form209), GetType(Form256), GetType(Form117),
                           GetType(Form213), GetType(Form165), GetType(Form146), GetType(Form89), GetType(Form87)}
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Dim f = CType(Activator.CreateInstance(t), Form)
                dialogs.Screen = f
                f.Show()
                Application.DoEvents()
                For Each l In All(f).OfType(Of Label)().Where(Function(x) x.Visible AndAlso x.Text = "")
                    If l.Parent.Controls.Cast(Of Control)().Any(Function(c) c.Visible AndAlso (TypeOf c Is TextBoxBase OrElse
                            TypeOf c Is ComboBox OrElse TypeOf c Is DateTimePicker OrElse TypeOf c Is UpDownBase) AndAlso
                            Beside(l, c)) Then empty.Add(t.Name & "." & l.Name)
                Next
                ProgramFixture.CloseOpened(before)
            Next
        End Using
        empty = empty.Except(UnknownCaptions).ToList()
        Assert.True(empty.Count = 0, "empty labels beside input boxes: " & String.Join(", ", empty))
    End Sub

    ' The file options' stock account box, which the save insists on, has its caption beside it.
    <Fact>
    Public Sub StockAccountBoxHasItsCaption()
        program.MainForm()
        Using boxes As New MessageBoxes, f As New Form10, dialogs As New ModalCloser With {.Screen = f}
            f.Show()
            Application.DoEvents()
            Assert.Contains(f.Controls.OfType(Of Label)(), Function(l) l.Visible AndAlso
                l.Text = "حساب البضاعة والمخزون طرف الميزانية" AndAlso Beside(l, f.TextBox3))
        End Using
    End Sub

    ' The instalment card's and the file options' main boxes have a caption beside them, and each "عرض
    ' الحسابات" stands beside the box whose account list it opens (BOX/LABEL).
    <Fact>
    Public Sub MainBoxesHaveTheirCaptions()
        program.MainForm()
        Dim bare As New List(Of String)
        Using boxes As New MessageBoxes, dialogs As New ModalCloser
            For Each s In {(GetType(Form89), "TextBox4/Label40 TextBox20 DateTimePicker4 DateTimePicker1 ComboBox11 TextBox22 " &
                            "TextBox14 TextBox13 TextBox12 TextBox10 TextBox9"),
                           (GetType(Form10), "TextBox4/Label5 TextBox8/Label11 TextBox3/Label10 TextBox4 TextBox8 ComboBox3 " &
                            "ComboBox1 TextBox2 TextBox6 TextBox7 TextBox1 DateTimePicker1")}
                Dim before = Application.OpenForms.Cast(Of Form)().ToList()
                Dim f = CType(Activator.CreateInstance(s.Item1), Form)
                dialogs.Screen = f
                f.Show()
                Application.DoEvents()
                For Each n In s.Item2.Split(" "c)
                    Dim p = n.Split("/"c), c = f.Controls(p(0))
                    If Not f.Controls.OfType(Of Label)().Any(Function(l) l.Visible AndAlso l.Text <> "" AndAlso
                            (p.Length = 1 OrElse l.Name = p(1)) AndAlso Beside(l, c)) Then bare.Add(s.Item1.Name & "." & n)
                Next
                ProgramFixture.CloseOpened(before)
            Next
        End Using
        Assert.True(bare.Count = 0, "boxes with no caption beside them: " & String.Join(", ", bare))
    End Sub

    Private Shared Function Beside(l As Control, c As Control) As Boolean
        Return Math.Abs((c.Top + c.Height / 2) - (l.Top + l.Height / 2)) < 12 AndAlso
            Math.Max(c.Left - l.Right, l.Left - c.Right) <= 10
    End Function

    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandchild In All(child)
                Yield grandchild
            Next
        Next
    End Function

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
