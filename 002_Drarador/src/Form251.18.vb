' Recalculates the form's amounts from its text boxes, labels and option controls: a base total in
' Label2, the net in Label26, a date-dependent tax in Label25, the gross in TextBox41, then
' amounts after subtracting TextBox50 and TextBox51 in Label73 and TextBox17. For card payments it
' also shows the difference between the amount paid and the amount due, and it computes points in
' Label84. The tut_01 field, set to 2 while the method runs and back to 1 in Finally, makes any
' call made during a run return at once.
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton

    Dim Pvat As String
    Dim tut_01 As Integer

    Private Sub Tut()
        Dim total As Decimal
        Try
            ' Returns at once while a run is in progress; Finally resets tut_01 to 1 even after an
            ' error or Exit Sub, so later calls are not blocked.
            If tut_01 = 2 Then
                Exit Sub
            End If
            tut_01 = 2
            ' Blank boxes are set to 0 because CDbl, used further down, throws on an empty string.
            If TextBox50.Text.Trim = "" Then
                TextBox50.Text = 0
            End If

            If TextBox51.Text.Trim = "" Then
                TextBox51.Text = 0
            End If

            '-----------------------------
            If RadioButton1.Checked = True Then
                ' RadioButton1 and RadioButton3 give the same total; if none of the three radio
                ' buttons is checked, total stays 0 and Label2 shows 0.
                total = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked = True Then
                total = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton4.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    ' The net is worked out here the same way Label26 is set below. Example:
                    ' 100 - 100/4 = 75, plus TextBox40 and TextBox6.
                    Dim net As Double = CDbl((Val(Label22.Text) - Val(TextBox40.Text)).ToString(countn))
                    total = net - (net / Val(TextBox18.Text)) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else
                    ' A zero or negative divisor is reset to "0" so no division happens, and the
                    ' total falls back to the plain sum.
                    TextBox18.Text = "0"
                    total = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If
            End If
            '--------------------------------
            If total = 0 Then
                Label2.Text = 0
            ElseIf total <> 0 Then
                total = CDbl(total.ToString(countn))
                Label2.Text = total
            End If
            '-----
            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
            Label26.Text = CDbl(Val(Label26.Text).ToString(countn))

            ' For these two ComboBox21 values the tax is 0 and TextBox40 is cleared; the TextBox17
            ' value set here is replaced further down by Label73 minus TextBox51.
            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                TextBox40.Text = 0
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            ElseIf bas738 = "" Or bas738 = "1" Then
            ElseIf bas653 = "1" Then
                Dim datee2 As String
                datee2 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' Dates are compared as strings, which follows date order only because the format
                ' is zero-padded year/month/day; the first threshold not yet passed picks the
                ' rate, and if no branch matches, Pvat keeps its previous value.
                If datee2 <= bas719 Then
                    Pvat = bas654
                ElseIf datee2 <= bas722 Then
                    Pvat = bas720
                ElseIf datee2 <= bas725 Then
                    Pvat = bas723
                ElseIf datee2 <> bas728 Or datese_vat = bas728 Then
                    Pvat = bas726
                End If
                Dim st As Decimal
                ' Tax is the net times the rate over 100, e.g. net 200 at rate 15 gives 30.
                st = Val(Label26.Text) * Pvat / 100
                If CInt(decm02(CStr(st))) = 5 Then
                    st = CDec(decm01(CStr(st)))
                Else
                    st = CDbl(st.ToString(countn))
                End If
                Label25.Text = st
            ElseIf bas653 = "0" Then
                Label25.Text = 0
            End If
            text_41 = 2
            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)


            '----

            doo_103 = 2
            ' The gross minus TextBox50, then minus TextBox51, e.g. 230 - 10 - 20 = 200.
            Label73.Text = Val(CDbl(TextBox41.Text.Trim)) - Val(CDbl(TextBox50.Text.Trim))
            TextBox17.Text = Val(CDbl(Label73.Text.Trim)) - Val(CDbl(TextBox51.Text.Trim))
            '-------------------------

            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                ' The four payment boxes are summed and compared with the amount due, e.g. 250
                ' paid against 230 due shows "+20" and makes Label93 visible.
                Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)
                If Val(Label91.Text) > 0 Then
                    Dim dis3 As Decimal
                    dis3 = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)
                    dis3 = CDbl(dis3.ToString(countn))
                    Label92.Text = dis3
                    If dis3 > 0 Then
                        Label93.Visible = True
                        Label92.Text = "+" & dis3
                    ElseIf dis3 <= 0 Then
                        Label93.Visible = False
                    End If
                End If
            End If

            '------------------------------
            If per_point1 <> 0 Then
                ' Points are the amount in TextBox17 times per_point1.
                Label84.Text = Val(TextBox17.Text.Trim) * per_point1
            Else
                Label84.Text = "0"
            End If
            ' The same two subtractions are repeated after the points step; Exit Sub still runs
            ' Finally.
            Label73.Text = Val(CDbl(TextBox41.Text.Trim)) - Val(CDbl(TextBox50.Text.Trim))
            TextBox17.Text = Val(CDbl(Label73.Text.Trim)) - Val(CDbl(TextBox51.Text.Trim))
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        Finally
            tut_01 = 1
        End Try
    End Sub

End Class
