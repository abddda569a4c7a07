' On form close, shows Panel18 only when ttranim equals "rr", then calls Lod_vale1 with user_name.
Imports System.Data.SqlClient
Imports System.Net.Mail

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    Private Sub Form72_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ttranim = "rr" Then
            Panel18.Visible = True
        Else
            Panel18.Visible = False
        End If
        ' Runs on every close, after the panel is shown or hidden.
        Lod_vale1(user_name)
    End Sub

End Class
