' When Escape is pressed in any of the three text boxes, the form is reset: all three boxes and
' Label14 are emptied, and ListView1, ListView2 and ListBox2 are hidden. Each handler does the
' same steps in the same order, so changing the reset means editing all three.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Data.SqlClient.SqlException
Imports System.Drawing.Imaging
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Metro
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports ZXing.Aztec
Imports AxSHDocVw

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Escape triggers the reset; e.Handled is never set, so other keys reach the box
    ''' normally.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Escape) Then
                TextBox1.Text = ""

                TextBox2.Text = ""

                TextBox3.Text = ""

                ' The lists are hidden, not cleared, so their items stay until other code changes
                ' them.
                ListView2.Visible = False

                ListView1.Visible = False

                ListBox2.Visible = False

                Label14.Text = ""
            End If
        Catch ex As Exception
            ' If a step throws, the steps after it are skipped and the message is shown with this
            ' fixed caption.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2168")

        End Try
    End Sub

    ''' <summary>
    ''' Same reset as the TextBox1 handler.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Escape) Then
                TextBox1.Text = ""

                TextBox2.Text = ""

                TextBox3.Text = ""

                ListView2.Visible = False

                ListView1.Visible = False

                ListBox2.Visible = False

                Label14.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2168")

        End Try
    End Sub


    ''' <summary>
    ''' Same reset again, for TextBox2.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Escape) Then
                TextBox1.Text = ""

                TextBox2.Text = ""

                TextBox3.Text = ""

                ListView2.Visible = False

                ListView1.Visible = False

                ListBox2.Visible = False

                Label14.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2168")

        End Try
    End Sub

End Class
