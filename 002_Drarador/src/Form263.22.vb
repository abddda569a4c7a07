Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim tut_01 As Int32
    Dim tut_on As Boolean
    ''' <summary>
    ''' Recalculates due, remaining, card balance and points. tut_01 = 2 marks a run in progress, so
    ''' a re-entrant call exits at once. Outside a run (tut_on), as after Refdata set tut_01 to 2,
    ''' the call only clears it.
    ''' </summary>
    Private Sub Tut()
        Dim r As Decimal
        If tut_01 = 2 Then
            If Not tut_on Then tut_01 = 1
            Exit Sub
        End If
        Try
            tut_01 = 2
            tut_on = True
            If RadioButton1.Checked = True Then
                r = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                r = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0D Then
                    ' The due is worked out here the same way Label26 is set below. For example,
                    ' with 100 due and TextBox18 = 4, this gives 100 - 25 = 75, plus TextBox40 and
                    ' TextBox6.
                    Dim net As Double = CDbl((Val(Label22.Text) - Val(TextBox40.Text.Trim)).ToString(countn))
                    r = net - (net / Val(TextBox18.Text)) + Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                Else
                    ' A zero or negative divisor is reset to "0" instead of being divided by.
                    TextBox18.Text = "0"
                    r = Val(TextBox40.Text.Trim) + Val(TextBox6.Text)
                End If

            End If
            If r = 0 Then
                Label2.Text = 0
            Else
                r = CDbl(r.ToString(countn))
                Label2.Text = r
            End If

            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
            Label26.Text = CDbl(Val(Label26.Text).ToString(countn))
            TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)

            text_41 = 2
            doo_103 = 2
            TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)
                If Val(Label91.Text) > 0D Then
                    ' A positive difference means overpayment: cards totalling 120 against 100
                    ' remaining show "+20" and make Label93 visible.
                    Dim ee As Decimal = Val(Label91.Text.Trim) - (Val(TextBox17.Text.Trim))
                    ee = CDbl(ee.ToString(countn))
                    Label92.Text = ee
                    If ee > 0D Then
                        Label93.Visible = True
                        Label92.Text = "+" & ee
                    ElseIf ee <= 0D Then
                        Label93.Visible = False
                    End If
                End If
            End If
            If Not per_point1 = 0 Then
                ' Points scale with the remaining amount, for example 50 × 0.1 = 5.
                Label84.Text = Val(TextBox17.Text.Trim) * per_point1
            Else
                Label84.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        Finally
            ' This runs even after an error, so the guard never stays locked.
            tut_01 = 1
            tut_on = False
        End Try
    End Sub
End Class
