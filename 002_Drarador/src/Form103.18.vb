' Recalculates the amounts shown on the form from its text boxes, radio buttons and combo boxes: a
' total in Label2, a net amount in Label26, a tax amount in Label25, the totals in TextBox41 and
' TextBox17, a card difference in Label92 and a points value in Label84. The fields tut_01 and
' tut_on keep Tut from re-entering itself while it writes control text. The fields text_41 and
' doo_103 are set to 2 just before TextBox41 and TextBox17 are written.
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pvat keeps its value between calls, so if no date band below matches, the rate from an
    ''' earlier run is used again.
    ''' </summary>
    Dim Pvat As String

    Dim doo_103 As Integer
    Dim per_point1 As Decimal
    Dim tut_01 As Integer
    Dim tut_on As Boolean
    Dim text_41 As Integer

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton

    Private Sub Tut()
        Dim A18 As Decimal
        ' Setting control text below raises TextChanged; while tut_01 is 2 a nested call
        ' returns at once instead of recalculating again. Outside a run (tut_on), as after
        ' Refdata set tut_01 to 2, the call only clears it.
        If tut_01 = 2 Then
            If Not tut_on Then tut_01 = 1
            Exit Sub
        End If
        Try
            tut_01 = 2
            tut_on = True

            If RadioButton1.Checked = True Then
                A18 = Val(TextBox40.Text.Trim()) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                A18 = Val(TextBox40.Text.Trim()) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    ' The net is worked out here the same way Label26 is set further down. For
                    ' example, 100 - 100/4 = 75, plus TextBox40 and TextBox6.
                    Dim net As Double = CDbl((Val(Label22.Text) - Val(TextBox40.Text.Trim())).ToString(Module1.countn))
                    A18 = net - (net / Val(TextBox18.Text)) + Val(TextBox40.Text.Trim()) + Val(TextBox6.Text)
                Else
                    ' A divisor that is zero or negative is reset to "0", and the total falls back
                    ' to TextBox40 plus TextBox6, which avoids a division by zero.
                    TextBox18.Text = "0"
                    A18 = Val(TextBox40.Text.Trim()) + Val(TextBox6.Text)
                End If
            End If

            ' If no radio button is checked, A18 stays 0 and Label2 shows 0.
            If A18 = 0 Then
                Label2.Text = 0
            Else
                A18 = CDbl(A18.ToString(Module1.countn))
                Label2.Text = A18
            End If

            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim())
            Label26.Text = CDbl(Val(Label26.Text).ToString(Module1.countn))

            ' For these two ComboBox21 values, TextBox40 and the tax are forced to 0. The totals
            ' written here are written again after the If with the same values.
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                TextBox40.Text = 0
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim())
                Label25.Text = 0
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            ElseIf Module1.bas738 = "" Or Module1.bas738 = "1" Then

            ElseIf Module1.bas653 = "1" Then
                Dim k5 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' These are string comparisons, which work because the zero-padded year-first
                ' format sorts in date order. The first band whose bound is not earlier than the
                ' date sets the rate.
                If k5 <= Module1.bas719 Then
                    Pvat = Module1.bas654
                ElseIf k5 <= Module1.bas722 Then
                    Pvat = Module1.bas720
                ElseIf k5 <= Module1.bas725 Then
                    Pvat = Module1.bas723
                ElseIf k5 <> Module1.bas728 Or datese_vat = Module1.bas728 Then
                    Pvat = Module1.bas726
                End If
                Dim A17 As Decimal
                A17 = Val(Label26.Text) * CDbl(Pvat) / 100
                ' When decm02 of the tax returns 5, the value from decm01 is used; otherwise the
                ' tax is rounded with the countn format.
                If CInt(Module1.decm02(CStr(A17))) = 5 Then
                    A17 = Module1.decm01(CStr(A17))
                Else
                    A17 = CDbl(A17.ToString(Module1.countn))
                End If

                Label25.Text = A17

            ElseIf Module1.bas653 = "0" Then
                Label25.Text = 0
            End If

            text_41 = 2
            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
            doo_103 = 2
            TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

            ' For card payments, Label92 shows the four payment boxes minus TextBox17. For
            ' example, payments of 120 against 100 show "+20" with Label93 visible.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                Label91.Text = Val(TextBox22.Text.Trim()) + Val(TextBox25.Text.Trim()) + Val(TextBox27.Text.Trim()) + Val(TextBox29.Text.Trim())
                If Val(Label91.Text) > 0 Then
                    Dim paddw1 As Decimal
                    paddw1 = Val(Label91.Text.Trim()) - Val(TextBox17.Text.Trim())
                    paddw1 = CDbl(paddw1.ToString(Module1.countn))

                    Label92.Text = paddw1
                    If paddw1 > 0 Then
                        Label93.Visible = True
                        Label92.Text = "+" + CType(paddw1, String)
                    ElseIf paddw1 <= 0 Then
                        Label93.Visible = False
                    End If
                End If
            End If

            ' For example, 200 × 0.05 gives 10 points.
            If per_point1 <> 0 Then
                Label84.Text = Val(TextBox17.Text.Trim()) * per_point1
            Else
                Label84.Text = "0"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        Finally
            ' The flags are reset in Finally so that, even after an error, the next call
            ' recalculates instead of only clearing tut_01.
            tut_01 = 1
            tut_on = False
        End Try
    End Sub

End Class
