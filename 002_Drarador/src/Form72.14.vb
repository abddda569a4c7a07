' Event handlers that turn this form's controls into flag and code values held in shared
' variables, plus two lookups that fill pick lists from the database. Each check box writes "1" or
' "0". Each radio group writes the code of whichever button in the group is checked. Each price
' combo box maps its caption to a numeric code counting up from 0 in caption order. Two label
' clicks run the same treetable query against CSUD, list the acom column in a list box, then
' return focus to a text box with the caret at the end.
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ListBox7 from treetable and shows it over the other controls, leaving the caret in
    ''' TextBox7 so typing can continue while the list is open.
    ''' </summary>
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        ListBox7.Items.Clear()
        ' AND binds tighter than OR, so this reads as (aend = '1' AND cchek = '0') OR (aend = '1'
        ' AND cchek = '1'). Only rows with aend '1' and a cchek of exactly '0' or '1' come back,
        ' sorted by aname.
        query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
        data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet()
        ' Fill loads the rows into Tables(0) of a fresh DataSet, so each click replaces the
        ' previous result rather than adding to it.
        data_adapter1.Fill(data_set1)

        ' k is the last row index. With 3 rows it is 2 and the loop runs for rows 0, 1 and 2. With
        ' no rows it is -1, the loop body never runs, and the list box is left empty and not made
        ' visible or brought to front.
        k = data_set1.Tables(0).Rows.Count - 1
        ListBox7.Items.Clear()
        ' The string "0" is converted to a number by implicit conversion to give the loop start.
        For l = "0" To k
            data_row = data_set1.Tables(0).Rows(l)
            ' Items are added in aname order, so item n in the list box is row n of Tables(0).
            ListBox7.Items.Add(data_row("acom"))
            ' Visibility and z-order are set inside the loop, so they change only when at least
            ' one row exists.
            ListBox7.Visible = True
            ListBox7.BringToFront()
        Next
        ' Focus goes back to the text box and the caret is moved to the end of its text with
        ' nothing selected, so the click does not overwrite what the user typed.
        TextBox7.Focus()
        TextBox7.SelectionStart = TextBox7.Text.Length
        ' "0" is converted to the integer 0 by implicit conversion.
        TextBox7.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' Same query and steps as Label19_Click, but for ListBox36 and TextBox77. A change to the
    ''' filter or the displayed column should be made in both handlers to keep the two lists alike.
    ''' </summary>
    Private Sub Label70_Click(sender As Object, e As EventArgs) Handles Label70.Click
        ListBox36.Items.Clear()
        query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
        data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet()
        data_adapter1.Fill(data_set1)
        k = data_set1.Tables(0).Rows.Count - 1
        ListBox36.Items.Clear()
        For l = "0" To k
            data_row = data_set1.Tables(0).Rows(l)
            ListBox36.Items.Add(data_row("acom"))
            ListBox36.Visible = True
            ListBox36.BringToFront()
        Next
        TextBox77.Focus()
        TextBox77.SelectionStart = TextBox77.Text.Length
        TextBox77.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' RadioButton7 and RadioButton6 share this exact test, so bas12 ends up "1" or "0" according
    ''' to the final checked state, whichever handler fires. If neither button is checked, bas12
    ''' keeps its previous value.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton7.Checked Then
            bas12 = "1"
        ElseIf RadioButton6.Checked Then
            bas12 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Mirror of RadioButton7_CheckedChanged; both must stay identical for the pair to agree.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton7.Checked Then
            bas12 = "1"
        ElseIf RadioButton6.Checked Then
            bas12 = "0"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton44 gives "1" and RadioButton43 gives "0" for bas104. The same body sits in both
    ''' handlers, and with neither checked the value is left unchanged.
    ''' </summary>
    Private Sub RadioButton44_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton44.CheckedChanged
        If RadioButton44.Checked Then
            bas104 = "1"
        ElseIf RadioButton43.Checked Then
            bas104 = "0"
        End If
    End Sub

    Private Sub RadioButton43_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton43.CheckedChanged
        If RadioButton44.Checked Then
            bas104 = "1"
        ElseIf RadioButton43.Checked Then
            bas104 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Three-way group: RadioButton4 gives "0", RadioButton5 gives "1" and RadioButton3 gives "2"
    ''' for bdis. The test order 4, 5, 3 decides the winner if more than one were checked. All three
    ''' handlers repeat the test so any change event recomputes the same result.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            bdis = "0"
        ElseIf RadioButton5.Checked Then
            bdis = "1"
        ElseIf RadioButton3.Checked Then
            bdis = "2"
        End If
    End Sub

    ''' <summary>
    ''' Same three-way test as RadioButton4_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton4.Checked Then
            bdis = "0"
        ElseIf RadioButton5.Checked Then
            bdis = "1"
        ElseIf RadioButton3.Checked Then
            bdis = "2"
        End If
    End Sub

    ''' <summary>
    ''' Same three-way test as RadioButton4_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton4.Checked Then
            bdis = "0"
        ElseIf RadioButton5.Checked Then
            bdis = "1"
        ElseIf RadioButton3.Checked Then
            bdis = "2"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton41, RadioButton42 and RadioButton40 map to "0", "1" and "2" in bas100. The same
    ''' body appears in all three handlers; with none checked, bas100 is left as it was.
    ''' </summary>
    Private Sub RadioButton41_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton41.CheckedChanged
        If RadioButton41.Checked Then
            bas100 = "0"
        ElseIf RadioButton42.Checked Then
            bas100 = "1"
        ElseIf RadioButton40.Checked Then
            bas100 = "2"
        End If
    End Sub

    Private Sub RadioButton42_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton42.CheckedChanged
        If RadioButton41.Checked Then
            bas100 = "0"
        ElseIf RadioButton42.Checked Then
            bas100 = "1"
        ElseIf RadioButton40.Checked Then
            bas100 = "2"
        End If
    End Sub

    Private Sub RadioButton40_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton40.CheckedChanged
        If RadioButton41.Checked Then
            bas100 = "0"
        ElseIf RadioButton42.Checked Then
            bas100 = "1"
        ElseIf RadioButton40.Checked Then
            bas100 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Check box pattern used below: checked gives "1", unchecked gives "0". The ElseIf Not test is
    ''' true whenever the first test fails, so every change sets the flag.
    ''' </summary>
    Private Sub CheckBox73_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox73.CheckedChanged
        If CheckBox73.Checked Then
            bbar = "1"
        ElseIf Not CheckBox73.Checked Then
            bbar = "0"
        End If
    End Sub

    ''' <summary>
    ''' bnscub follows CheckBox7 with the same "1"/"0" rule.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox7.Checked Then
            bnscub = "1"
        ElseIf Not CheckBox7.Checked Then
            bnscub = "0"
        End If
    End Sub

    Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
        If CheckBox9.Checked Then
            bas10 = "1"
        ElseIf Not CheckBox9.Checked Then
            bas10 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bas94 follows CheckBox128.
    ''' </summary>
    Private Sub CheckBox128_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox128.CheckedChanged
        If CheckBox128.Checked Then
            bas94 = "1"
        ElseIf Not CheckBox128.Checked Then
            bas94 = "0"
        End If
    End Sub

    Private Sub CheckBox29_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox29.CheckedChanged
        If CheckBox29.Checked Then
            bas101 = "1"
        ElseIf Not CheckBox29.Checked Then
            bas101 = "0"
        End If
    End Sub

    Private Sub CheckBox27_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox27.CheckedChanged
        If CheckBox27.Checked Then
            bas103 = "1"
        ElseIf Not CheckBox27.Checked Then
            bas103 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bunshow follows CheckBox25.
    ''' </summary>
    Private Sub CheckBox25_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox25.CheckedChanged
        If CheckBox25.Checked Then
            bunshow = "1"
        ElseIf Not CheckBox25.Checked Then
            bunshow = "0"
        End If
    End Sub

    Private Sub CheckBox133_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox133.CheckedChanged
        If CheckBox133.Checked Then
            bas108 = "1"
        ElseIf Not CheckBox133.Checked Then
            bas108 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bbashow follows CheckBox28.
    ''' </summary>
    Private Sub CheckBox28_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox28.CheckedChanged
        If CheckBox28.Checked Then
            bbashow = "1"
        ElseIf Not CheckBox28.Checked Then
            bbashow = "0"
        End If
    End Sub

    Private Sub CheckBox134_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox134.CheckedChanged
        If CheckBox134.Checked Then
            bas105 = "1"
        ElseIf Not CheckBox134.Checked Then
            bas105 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bdshow follows CheckBox26.
    ''' </summary>
    Private Sub CheckBox26_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox26.CheckedChanged
        If CheckBox26.Checked Then
            bdshow = "1"
        ElseIf Not CheckBox26.Checked Then
            bdshow = "0"
        End If
    End Sub

    Private Sub CheckBox132_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox132.CheckedChanged
        If CheckBox132.Checked Then
            bas107 = "1"
        ElseIf Not CheckBox132.Checked Then
            bas107 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bushow follows CheckBox23.
    ''' </summary>
    Private Sub CheckBox23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox23.CheckedChanged
        If CheckBox23.Checked Then
            bushow = "1"
        ElseIf Not CheckBox23.Checked Then
            bushow = "0"
        End If
    End Sub

    Private Sub CheckBox131_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox131.CheckedChanged
        If CheckBox131.Checked Then
            bas109 = "1"
        ElseIf Not CheckBox131.Checked Then
            bas109 = "0"
        End If
    End Sub

    ''' <summary>
    ''' bsshow follows CheckBox11.
    ''' </summary>
    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        If CheckBox11.Checked Then
            bsshow = "1"
        ElseIf Not CheckBox11.Checked Then
            bsshow = "0"
        End If
    End Sub

    Private Sub CheckBox129_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox129.CheckedChanged
        If CheckBox129.Checked Then
            bas110 = "1"
        ElseIf Not CheckBox129.Checked Then
            bas110 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Maps the trimmed caption to a code from 0 to 10 in the order of the captions below. For
    ''' example, the fifth caption gives 4. Text matching no caption leaves pmonym unchanged.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        ' Trimming lets captions with stray leading or trailing spaces still match. ComboBox12,
        ' 47, 41, 33, 16 and 18 compare untrimmed text.
        pom1 = ComboBox17.Text.Trim
        If pom1 = "مستهلك" Then
            pmonym = "0"
        ElseIf pom1 = "مفرق" Then
            pmonym = "1"
        ElseIf pom1 = "تصدير" Then
            pmonym = "2"
        ElseIf pom1 = "موزع" Then
            pmonym = "3"
        ElseIf pom1 = "1/2جملة" Then
            ' From this caption on, the code is assigned as a number rather than a quoted string,
            ' as in the other price combo boxes except ComboBox18.
            pmonym = 4
        ElseIf pom1 = "جملة" Then
            pmonym = 5
        ElseIf pom1 = "آخر بيع" Then
            pmonym = 6
        ElseIf pom1 = "السعر الوسطي" Then
            pmonym = 7
        ElseIf pom1 = "آخر شراء" Then
            pmonym = 8
        ElseIf pom1 = "سعرآخر بيع للزبون" Then
            pmonym = 9
        ElseIf pom1 = "سعر البونص" Then
            pmonym = 10
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, the trimmed caption itself is kept in pmonytt as well as being
    ''' mapped to bas95, using the same 0 to 10 codes as ComboBox17.
    ''' </summary>
    Private Sub ComboBox29_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox29.SelectedIndexChanged
        pmonytt = ComboBox29.Text.Trim
        If pmonytt = "مستهلك" Then
            bas95 = "0"
        ElseIf pmonytt = "مفرق" Then
            bas95 = "1"
        ElseIf pmonytt = "تصدير" Then
            bas95 = "2"
        ElseIf pmonytt = "موزع" Then
            bas95 = "3"
        ElseIf pmonytt = "1/2جملة" Then
            bas95 = 4
        ElseIf pmonytt = "جملة" Then
            bas95 = 5
        ElseIf pmonytt = "آخر بيع" Then
            bas95 = 6
        ElseIf pmonytt = "السعر الوسطي" Then
            bas95 = 7
        ElseIf pmonytt = "آخر شراء" Then
            bas95 = 8
        ElseIf pmonytt = "سعرآخر بيع للزبون" Then
            bas95 = 9
        ElseIf pmonytt = "سعر البونص" Then
            bas95 = 10
        End If
    End Sub

    ''' <summary>
    ''' Untrimmed comparison with codes 0 to 9 only. There is no branch for the caption that maps to
    ''' 10 in ComboBox17, so that text leaves smony unchanged.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        pom1 = ComboBox12.Text
        If pom1 = "مستهلك" Then
            smony = "0"
        ElseIf pom1 = "مفرق" Then
            smony = "1"
        ElseIf pom1 = "تصدير" Then
            smony = "2"
        ElseIf pom1 = "موزع" Then
            smony = "3"
        ElseIf pom1 = "1/2جملة" Then
            smony = 4
        ElseIf pom1 = "جملة" Then
            smony = 5
        ElseIf pom1 = "آخر بيع" Then
            smony = 6
        ElseIf pom1 = "السعر الوسطي" Then
            smony = 7
        ElseIf pom1 = "آخر شراء" Then
            smony = 8
        ElseIf pom1 = "سعرآخر بيع للزبون" Then
            smony = 9
        End If
    End Sub

    ''' <summary>
    ''' Same 0 to 9 mapping as ComboBox12, reading the caption into rpom1r and the code into bas433.
    ''' </summary>
    Private Sub ComboBox47_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox47.SelectedIndexChanged
        rpom1r = ComboBox47.Text

        If rpom1r = "مستهلك" Then
            bas433 = "0"
        ElseIf rpom1r = "مفرق" Then
            bas433 = "1"
        ElseIf rpom1r = "تصدير" Then
            bas433 = "2"
        ElseIf rpom1r = "موزع" Then
            bas433 = "3"
        ElseIf rpom1r = "1/2جملة" Then
            bas433 = 4
        ElseIf rpom1r = "جملة" Then
            bas433 = 5
        ElseIf rpom1r = "آخر بيع" Then
            bas433 = 6
        ElseIf rpom1r = "السعر الوسطي" Then
            bas433 = 7
        ElseIf rpom1r = "آخر شراء" Then
            bas433 = 8
        ElseIf rpom1r = "سعرآخر بيع للزبون" Then
            bas433 = 9
        End If
    End Sub

    ''' <summary>
    ''' Same 0 to 9 mapping, into bas355 via pom41.
    ''' </summary>
    Private Sub ComboBox41_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox41.SelectedIndexChanged
        pom41 = ComboBox41.Text
        If pom41 = "مستهلك" Then
            bas355 = "0"
        ElseIf pom41 = "مفرق" Then
            bas355 = "1"
        ElseIf pom41 = "تصدير" Then
            bas355 = "2"
        ElseIf pom41 = "موزع" Then
            bas355 = "3"
        ElseIf pom41 = "1/2جملة" Then
            bas355 = 4
        ElseIf pom41 = "جملة" Then
            bas355 = 5
        ElseIf pom41 = "آخر بيع" Then
            bas355 = 6
        ElseIf pom41 = "السعر الوسطي" Then
            bas355 = 7
        ElseIf pom41 = "آخر شراء" Then
            bas355 = 8
        ElseIf pom41 = "سعرآخر بيع للزبون" Then
            bas355 = 9
        End If
    End Sub

    ''' <summary>
    ''' Same 0 to 9 mapping, into bas160 via pomn1.
    ''' </summary>
    Private Sub ComboBox33_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox33.SelectedIndexChanged
        pomn1 = ComboBox33.Text
        If pomn1 = "مستهلك" Then
            bas160 = "0"
        ElseIf pomn1 = "مفرق" Then
            bas160 = "1"
        ElseIf pomn1 = "تصدير" Then
            bas160 = "2"
        ElseIf pomn1 = "موزع" Then
            bas160 = "3"
        ElseIf pomn1 = "1/2جملة" Then
            bas160 = 4
        ElseIf pomn1 = "جملة" Then
            bas160 = 5
        ElseIf pomn1 = "آخر بيع" Then
            bas160 = 6
        ElseIf pomn1 = "السعر الوسطي" Then
            bas160 = 7
        ElseIf pomn1 = "آخر شراء" Then
            bas160 = 8
        ElseIf pomn1 = "سعرآخر بيع للزبون" Then
            bas160 = 9
        End If
    End Sub

    ''' <summary>
    ''' pom1 is shared scratch text with the ComboBox17, ComboBox12 and ComboBox18 handlers. It
    ''' holds only the last caption read by any of them. Codes run 0 to 10 into pmony.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged
        pom1 = ComboBox16.Text
        If pom1 = "مستهلك" Then
            pmony = "0"
        ElseIf pom1 = "مفرق" Then
            pmony = "1"
        ElseIf pom1 = "تصدير" Then
            pmony = "2"
        ElseIf pom1 = "موزع" Then
            pmony = "3"
        ElseIf pom1 = "1/2جملة" Then
            pmony = 4
        ElseIf pom1 = "جملة" Then
            pmony = 5
        ElseIf pom1 = "آخر بيع" Then
            pmony = 6
        ElseIf pom1 = "السعر الوسطي" Then
            pmony = 7
        ElseIf pom1 = "آخر شراء" Then
            pmony = 8
        ElseIf pom1 = "سعرآخر بيع للزبون" Then
            pmony = 9
        ElseIf pom1 = "سعر البونص" Then
            pmony = 10
        End If
    End Sub

    ''' <summary>
    ''' Codes 0 to 10 into bas3. Here every code, including 4 to 10, is assigned as a quoted string.
    ''' </summary>
    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        pom1 = ComboBox18.Text
        If pom1 = "مستهلك" Then
            bas3 = "0"
        ElseIf pom1 = "مفرق" Then
            bas3 = "1"
        ElseIf pom1 = "تصدير" Then
            bas3 = "2"
        ElseIf pom1 = "موزع" Then
            bas3 = "3"
        ElseIf pom1 = "1/2جملة" Then
            bas3 = "4"
        ElseIf pom1 = "جملة" Then
            bas3 = "5"
        ElseIf pom1 = "آخر بيع" Then
            bas3 = "6"
        ElseIf pom1 = "السعر الوسطي" Then
            bas3 = "7"
        ElseIf pom1 = "آخر شراء" Then
            bas3 = "8"
        ElseIf pom1 = "سعرآخر بيع للزبون" Then
            bas3 = "9"
        ElseIf pom1 = "سعر البونص" Then
            bas3 = "10"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton10 gives "1" and RadioButton9 gives "0" for bas23. The body is duplicated in both
    ''' handlers so either event yields the same value.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked Then
            bas23 = "1"
        ElseIf RadioButton9.Checked Then
            bas23 = "0"
        End If
    End Sub

    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton10.Checked Then
            bas23 = "1"
        ElseIf RadioButton9.Checked Then
            bas23 = "0"
        End If
    End Sub

    ''' <summary>
    ''' fibname follows CheckBox20 as "1"/"0".
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox20.CheckedChanged
        If CheckBox20.Checked Then
            fibname = "1"
        ElseIf Not CheckBox20.Checked Then
            fibname = "0"
        End If
    End Sub

    ''' <summary>
    ''' rb_not follows CheckBox15 as "1"/"0".
    ''' </summary>
    Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox15.CheckedChanged
        If CheckBox15.Checked Then
            rb_not = "1"
        ElseIf Not CheckBox15.Checked Then
            rb_not = "0"
        End If
    End Sub

    ''' <summary>
    ''' rbbar follows CheckBox72, a separate flag from bbar, which CheckBox73 sets.
    ''' </summary>
    Private Sub CheckBox72_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox72.CheckedChanged
        If CheckBox72.Checked Then
            rbbar = "1"
        ElseIf Not CheckBox72.Checked Then
            rbbar = "0"
        End If
    End Sub

    ''' <summary>
    ''' rbnscub follows CheckBox5, a separate flag from bnscub, which CheckBox7 sets.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked Then
            rbnscub = "1"
        ElseIf Not CheckBox5.Checked Then
            rbnscub = "0"
        End If
    End Sub
End Class
