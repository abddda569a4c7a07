' Recalculates a sales form's totals from its text boxes: a base figure into Label2, a net amount
' into Label26, tax into Label25, the gross into TextBox41 and the amount due into TextBox17, then
' a card balance and a points figure. The tax rate is chosen by comparing the picker's date with
' shared date thresholds, and tax is forced to zero for two ComboBox21 choices. The fields tut_01
' and tut_on keep the writes to controls from starting nested recalculations.
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rate chosen by date in the tax branch; if no date test matches, the value from an earlier
    ''' run is reused.
    ''' </summary>
    Dim Pvat As String
    Dim tut_01 As Integer
    Dim tut_on As Boolean

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label

    Private Sub Tut()
        Dim per As Decimal
        ' Setting control text below raises TextChanged; while tut_01 is 2 a nested call
        ' returns at once instead of recalculating again. Outside a run (tut_on), as after
        ' Refdata set tut_01 to 2, the call only clears it. Finally always sets it back to 1,
        ' even after an error.
        If tut_01 = 2 Then
            If Not tut_on Then tut_01 = 1
            Exit Sub
        End If
        Try
            tut_01 = 2
            tut_on = True
            If RadioButton1.Checked = True Then
                per = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                per = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    ' The net is worked out here the same way Label26 is set further down.
                    Dim net As Double = CDbl((Val(Label22.Text) - Val(TextBox40.Text)).ToString(countn))
                    ' Example: Label22 110, TextBox40 10, TextBox18 4, TextBox6 0 gives net 100
                    ' and per = 100 - 25 + 10 + 0 = 85.
                    per = net - (net / Val(TextBox18.Text)) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else
                    ' A zero or negative divisor is written back as "0" and the division is
                    ' skipped.
                    TextBox18.Text = "0"
                    per = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If
            End If
            If per = 0 Then
                Label2.Text = 0
            Else
                per = CDbl(per.ToString(countn))
                Label2.Text = per
            End If


            'textbox6 ه المسموحات
            'textbox17 ه القيمة المستحقة
            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
            Label26.Text = CDbl(Val(Label26.Text).ToString(countn))
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then

                ' For these two choices TextBox40 and tax become zero, so Label26 equals Label22;
                ' the shared lines further down then compute TextBox41 and TextBox17 again in the
                ' same way.
                TextBox40.Text = 0
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0
                text_41 = 2

                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            ElseIf bas738 = "" Or bas738 = "1" Then

            ElseIf bas653 = "1" Then
                Dim d2 As Decimal

                Dim [to] As String
                [to] = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' Both sides are "yyyy/MM/dd" strings, so comparing them as text follows date
                ' order, and the first threshold not yet passed picks the rate.
                If [to] <= bas719 Then
                    Pvat = bas654
                ElseIf [to] <= bas722 Then
                    Pvat = bas720
                ElseIf [to] <= bas725 Then
                    Pvat = bas723
                ElseIf [to] <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726
                End If
                ' Example: Label26 200 and Pvat "15" give d2 = 30.
                d2 = (Val(Label26.Text) * CDbl(Pvat)) / 100
                ' When decm02 gives 5, d2 goes through decm01 instead of the countn format
                ' rounding.
                If CInt(decm02(d2)) = 5 Then
                    d2 = decm01(d2)
                Else
                    d2 = CDbl(d2.ToString(Module1.countn))
                End If
                Label25.Text = d2
            ElseIf bas653 = "0" Then
                Label25.Text = 0
            End If

            text_41 = 2

            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

            doo_103 = 2
            TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)


            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                ' Only for card payments: the four payment boxes are added, and a positive excess
                ' over the amount due is shown with a leading "+" and Label93. For example, 120
                ' paid against 100 due shows "+20".
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

                If Val(Label91.Text) > 0 Then
                    Dim d As Decimal
                    d = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)
                    d = CDbl(d.ToString(Module1.countn))
                    Label92.Text = d
                    If d > 0 Then
                        Label93.Visible = True

                        Label92.Text = "+" & d

                    ElseIf d <= 0 Then
                        Label93.Visible = False
                    End If
                End If

            End If

            ' Points are the amount due times per_point1, so 100 due at 0.01 gives 1.
            If per_point1 <> 0 Then
                Label84.Text = Val(TextBox17.Text.Trim) * per_point1
            Else
                Label84.Text = "0"
            End If

        Catch ex As Exception
            ' Any error is shown in a message box rather than rethrown, and Finally still resets
            ' both guard fields.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        Finally
            tut_01 = 1
            tut_on = False
        End Try
    End Sub
End Class
