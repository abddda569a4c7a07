' Makes each button mirror a label, so keyboard users get the same effects as mouse users. Focus
' entering a button restyles a label through that label's MouseMove handler, and leaving restores
' it through a partner label's handler. Clicks delegate to a label's Click handler, which either
' closes this form and opens another or hides GroupBox11. The shared fields m_count, stor and emte
' steer these choices.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Security.Cryptography
Imports System.Resources
Imports QRCoder

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing Nothing as the mouse arguments works for the Label75, 76, 81, 82, 72 and 73 handlers
    ''' here, because they never read e.
    ''' </summary>
    Private Sub Button17_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Enter
        Label50_MouseMove(sender, Nothing)
        Label39_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leaving calls the same Label50 handler that entering calls, not a partner label's handler.
    ''' </summary>
    Private Sub Button17_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Leave
        Label50_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Enter
        Label50_MouseMove(sender, Nothing)
        Label40_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Leave
        Label50_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Button19 shares Label75's click path, so any change to Label75_Click also changes this
    ''' button.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Label75_Click(sender, e)
    End Sub

    Private Sub Button19_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Enter
        Label75_MouseMove(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Label76's handler resets Label75's font, not its own, so it undoes the bold underline set on
    ''' entry.
    ''' </summary>
    Private Sub Button19_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Leave
        Label76_MouseMove(sender, Nothing)
    End Sub

    Private Sub Label75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label75.Click
        Dim LINESET As Form72
        LINESET = New Form72
        ' Form72 is always constructed, but shown only while m_count is 0; this form closes either
        ' way.
        If m_count = 0 Then
            LINESET.Show()

        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new 14-point Font is built on every mouse move, so moving over the label repeatedly keeps
    ''' creating Font objects.
    ''' </summary>
    Private Sub Label75_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label76_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' GroupBox11 is hidden on every click, but focus returns to TextBox2 only when emte is 1. That
    ''' flag is cleared first, so a second click only hides the box.
    ''' </summary>
    Private Sub Label81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label81.Click
        GroupBox11.Visible = False
        If emte = 1 Then
            emte = 0
            TextBox2.Focus()
        End If


    End Sub

    Private Sub Label81_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label81.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label82_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Form62 is constructed before stor becomes 1, so only its code that runs from Show onward
    ''' sees the new value.
    ''' </summary>
    Private Sub Label72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label72.Click
        Dim jjj As Form62 = New Form62
        Me.Close()
        stor = 1
        jjj.Show()

    End Sub

    ''' <summary>
    ''' Label73's handler later resets this font to regular, pairing with Button1_Leave.
    ''' </summary>
    Private Sub Label72_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label72.MouseMove
        Label72.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label73_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label73.MouseMove
        Label72.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Button1 reuses Label72's navigation, including closing this form and setting stor.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label72_Click(sender, e)
    End Sub

    Private Sub Button1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Enter
        Label72_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Label73_MouseMove(sender, Nothing)

    End Sub

    ''' <summary>
    ''' Button2 reuses Label81's hide-and-refocus logic, so emte is consumed the same way.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Label81_Click(sender, e)
    End Sub

    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Label81_MouseMove(sender, Nothing)

    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Label82_MouseMove(sender, Nothing)

    End Sub
End Class
