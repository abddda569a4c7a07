''' <summary>
''' Splash screen that My.MyApplication shows while Form1 loads. It shows the product name and the
''' version of this build.
''' </summary>
Public Class Form73

    Private Sub Form73_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub
End Class
