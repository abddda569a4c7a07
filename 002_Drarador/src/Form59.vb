''' <summary>
''' Contact window that the demo-limit warning ("تحذير", Button51 "الاتصال بنا") and Form1's demo
''' notice open. It only shows where to reach the vendor; it changes nothing about the demo limit.
''' </summary>
Public Class Form59

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel2.LinkClicked
        Try
            ' The same browser call as the vendor-site items of Form1.
            Process.Start("iexplore.exe", CType(sender, LinkLabel).Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7241")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
