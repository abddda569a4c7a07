Partial Public Class Form117
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the field with fewer than nine characters only shows an informational warning; the
    ''' text is kept and focus still moves on.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        If TextBox4.Text.Length < 9 Then MsgBox("يرجى التأكد من رقم الجوال ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
    End Sub

    Private Sub TextBox5_Leave(sender As Object, e As EventArgs) Handles TextBox5.Leave
        If TextBox5.Text.Length < 9 Then MsgBox("يرجى التأكد من رقم المشتري ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        If TextBox2.Text.Length < 9 Then MsgBox("يرجى التأكد من رقم البائع ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

    End Sub

    ''' <summary>
    ''' Every edit to TextBox15 reruns lap_datagridveiw1 and then refdata, in that order.
    ''' </summary>
    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        lap_datagridveiw1()
        refdata()

    End Sub

#Region "الحصول على قيمة في النظام العشري بناءً على رقم مخزن"
    ''' <summary>
    ''' Turns a stored whole number into a multiplier: with t2 = 1 it adds a percentage (5 gives
    ''' 1.05, 15 gives 1.15); with t2 = 2 it removes one (15 gives 0.85). Zero gives 1 in both
    ''' modes.
    ''' </summary>
    Function ret_per(ByVal t1 As Integer, ByVal t2 As Integer)
        Try
            Dim d As Decimal
            If t2 = 1 Then
                If t1 = 0 Then
                    d = 1
                ElseIf t1 < 10 Then
                    d = CDec("1.0" & t1)
                Else
                    d = 1 + CDec(t1) / 100

                End If
            ElseIf t2 = 2 Then
                If t1 = 0 Then
                    d = 1
                Else
                    Dim x As Decimal = (100 - t1)
                    d = x / 100
                End If
            End If
            ' Any t2 other than 1 or 2 returns 0, since d keeps its default.
            Return d
        Catch ex As Exception
            ' After the message the function falls through and returns Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4979")
        End Try
    End Function
#End Region


End Class
