' Drives two clickable option labels and several pop-up panels on the form. Label84 and Label85
' behave like hover links: every hover or focus path first calls Label86_MouseMove to reset both
' to the plain font, then applies the hover font to the one in question, so at most one appears
' highlighted. Choosing either option hides GroupBox12 and either shows GroupBox2 or returns to an
' empty TextBox2. Clicks on fixed groups of labels close ListBox2 or ListBox3.
Partial Public Class Form14
    Inherits System.Windows.Forms.Form

#Region "Custom Class FieldInfo"
    ''' <summary>
    ''' Plain per-field settings record; the constructor copies each argument into its matching
    ''' field without checks, so null strings are stored as given.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment
        Public Sub New(ByVal db_name As String, ByVal display_name As String,
          ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean,
          ByVal field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class
#End Region
    ''' <summary>
    ''' Both fonts are built once and assigned by reference, so repeated mouse moves create no new
    ''' Font objects.
    ''' </summary>
    Private ReadOnly optionPlainFont As New Font("Traditional Arabic", 14, FontStyle.Regular)
    Private ReadOnly optionHoverFont As New Font("Traditional Arabic", 14, FontStyle.Regular Or FontStyle.Underline Or FontStyle.Bold)
    ''' <summary>
    ''' Passing Nothing as the mouse arguments is harmless because Label86_MouseMove never reads
    ''' them; the net effect is that focusing Button22 highlights Label85.
    ''' </summary>
    Private Sub Button22_Enter(sender As Object, e As EventArgs) Handles Button22.Enter
        Label86_MouseMove(sender, Nothing)
        Label85_MouseMove(sender, Nothing)
    End Sub
    ''' <summary>
    ''' Leaving Button22 removes the highlight from both labels.
    ''' </summary>
    Private Sub Button22_Leave(sender As Object, e As EventArgs) Handles Button22.Leave
        Label86_MouseMove(sender, Nothing)

    End Sub
    '----------------------لاداره الحسابات بسرعه-------------------

    Private Sub Label84_Click(sender As Object, e As EventArgs) Handles Label84.Click
        Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        GroupBox2.Visible = True
        TextBox4.Text = TextBox3.Text

    End Sub
    Private Sub Label85_Click(sender As Object, e As EventArgs) Handles Label85.Click
        Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        ' Resets acount_exist1 to 0 and empties TextBox2 before focusing it, so entry starts again
        ' from a blank box.
        acount_exist1 = 0
        TextBox2.Text = ""
        TextBox2.Focus()

    End Sub
    Private Sub Label84_MouseMove(sender As Object, e As MouseEventArgs) Handles Label84.MouseMove
        ' The reset must come first; in the other order the plain font would immediately overwrite
        ' the hover font.
        Label86_MouseMove(sender, e)
        Label84.Font = optionHoverFont

    End Sub
    Private Sub Label85_MouseMove(sender As Object, e As MouseEventArgs) Handles Label85.MouseMove
        Label86_MouseMove(sender, e)
        Label85.Font = optionHoverFont

    End Sub
    Private Sub Label86_MouseMove(sender As Object, e As MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = optionPlainFont
        Label85.Font = optionPlainFont

    End Sub
    ''' <summary>
    ''' One handler serves all sixteen listed labels: a click on any of them empties and hides
    ''' ListBox2.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label23.Click, Label17.Click, Label18.Click, Label19.Click, Label12.Click, Label11.Click, Label10.Click, Label9.Click, Label8.Click, Label6.Click, Label5.Click, Label4.Click, Label3.Click, Label207.Click, Label78.Click, Label79.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False

    End Sub
    ''' <summary>
    ''' Shared by seven labels; a click on any of them empties and hides ListBox3.
    ''' </summary>
    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label31.Click, Label32.Click, Label37.Click, Label38.Click, Label2.Click, Label33.Click, Label83.Click
        ListBox3.Items.Clear()
        ListBox3.Visible = False


    End Sub
    Private Sub MenuItem8_Click(sender As Object, e As EventArgs) Handles MenuItem8.Click
        ' Reuses Label40's click handler, passing the menu item on as sender.
        Label40_Click(sender, e)

    End Sub
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False

    End Sub
    ''' <summary>
    ''' Each click opens another non-modal Form59, and earlier ones stay open.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim fm As New Form59
        fm.Show()

    End Sub
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, data_row_view As DataRowView)
End Class
