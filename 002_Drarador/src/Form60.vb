Public Class Form60

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Form60_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GroupBox10 holds every control, but the designer settings start it hidden.
        GroupBox10.Visible = True


    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged

    End Sub

End Class
