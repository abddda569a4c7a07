Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes Label2, the net amount Label26, the tax Label25 and the totals TextBox41 and
    ''' TextBox17 from the form's fields, setting tut_01 to 2 while it runs.
    ''' </summary>
    Private Sub Tut()
        Try
            Dim x As Decimal
            ' Returns at once when tut_01 is already 2, so a nested call made while this one is
            ' running does nothing.
            If tut_01 <> 2 Then
                tut_01 = 2
            Else
                Exit Sub
            End If

            If RadioButton1.Checked Then
                x = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked Then
                x = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked Then
                ' Removes a TextBox18 share of the current net, e.g. Label26 100 and TextBox18 4
                ' give 100 - 25 = 75 before the additions; a value of zero or less is reset to "0"
                ' to avoid dividing by zero.
                If Val(TextBox18.Text) > 0 Then
                    x = Val(Label26.Text) - (Val(Label26.Text) / Val(TextBox18.Text)) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else
                    TextBox18.Text = "0"
                    x = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If
            End If

            If x = 0 Then
                Label2.Text = 0
            Else
                ' Formatting with countn and converting back rounds x to that format.
                x = CDbl(x.ToString(countn))
                Label2.Text = x
            End If

            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
            Label26.Text = CDbl(Val(Label26.Text).ToString(countn))
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                TextBox40.Text = 0
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0

                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            ElseIf ComboBox21.Text = "مبيعات ضريبية" Then
                If bas738 = "" Or bas738 = "1" Then
                Else
                    If bas653 = "1" Then
                        Dim p As Decimal
                        Dim t As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' The date is compared as a "yyyy/MM/dd" string, so text order matches
                        ' date order; if no branch matches, Pvat keeps its earlier value.
                        If t <= bas719 Then
                            Pvat = bas654
                        ElseIf t <= bas722 Then
                            Pvat = bas720
                        ElseIf t <= bas725 Then
                            Pvat = bas723
                        ElseIf t <> bas728 Or datese_vat = bas728 Then
                            Pvat = bas726
                        End If
                        ' Tax is a percentage of the net, e.g. 200 at a rate of 15 gives 30.
                        p = Val(Label26.Text) * Pvat / 100
                        If CInt(decm02(p)) = 5 Then
                            p = decm01(p)
                        Else
                            p = CDbl(p.ToString(countn))
                        End If
                        Label25.Text = p
                    ElseIf bas653 = "0" Then
                        Label25.Text = 0
                    End If
                End If
            End If
            text_41 = 2
            ' The gross is net plus tax, and TextBox17 takes TextBox6 back out of it.
            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
            TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        Finally
            ' Runs on every exit, including the early return.
            tut_01 = 1
        End Try
    End Sub
End Class
