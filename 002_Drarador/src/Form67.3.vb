' Keeps a payment form's card amounts, totals and lookup popups in step, reading data from SQL
' Server tables through parameterized queries. Changes to Label13, the amount text boxes and the
' card combo boxes feed a total label and a difference label, and SwitchButton1 decides whether
' those results are copied onward. Two search boxes fill pop-up list views from libraa08 by
' partial match, and the popup's keys and double-click close it by clearing the search box, which
' re-runs the search handler and empties the list. Changing the date reloads the grid, writes a
' per-row value picked by date range, then runs tut followed by qr01 or qr02. Query results and
' working values sit in fields declared outside these methods and shared with them.
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seeds the first card amount from Label13 only while the switch is on and the other three
    ''' amounts are all zero, so a total already split across cards is never overwritten.
    ''' </summary>
    Private Sub Label13_TextChanged(sender As Object, e As EventArgs) Handles Label13.TextChanged
        If SwitchButton1.Value = True Then
            If Val(TextBox25.Text.Trim) = 0 And Val(TextBox27.Text.Trim) = 0 And Val(TextBox29.Text.Trim) = 0 Then
                ' CDbl throws on non-numeric label text, and with no Try here the exception leaves
                ' the handler; setting TextBox22 raises its TextChanged, which recomputes the
                ' totals.
                TextBox22.Text = Val(CDbl(Label13.Text))
            End If
        End If
    End Sub
    Private Sub Label11_TextChanged(sender As Object, e As EventArgs) Handles Label11.TextChanged
        ' Setting the picker to the current time raises DateTimePicker1_ValueChanged whenever the
        ' value actually changes, so the grid values are reloaded for today's date.
        If Stattt = "N" Then
            DateTimePicker1.Value = Now
        End If
    End Sub
    ''' <summary>
    ''' Despite its name this handler is attached to Label11's TextChanged, so it runs on the same
    ''' event as the handler above.
    ''' </summary>
    Private Sub Label10_TextChanged(sender As Object, e As EventArgs) Handles Label11.TextChanged
        If Stattt = "N" Then
            ' The "h:mm tt" format gives a 12-hour time with no leading zero, for example "3:07
            ' PM".
            Label30.Text = Format(Now, "h:mm tt")
        End If
    End Sub
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Try
            Dim mnnn As String
            Dim nodata As String
            ' Lap_datagridveiw1 reloads the grid before cr11 and cr12 are read, so both counters
            ' are taken after that call.
            Call Lap_datagridveiw1()
            ' A negative cr11 is treated as an empty grid: both labels are zeroed and neither the
            ' per-row lookup nor tut and the qr calls run.
            If cr11 < 0 Then
                Label22.Text = 0
                Label23.Text = 0
                Exit Sub
            End If
            For u = 0 To cr12
                mnnn = DataGridView1.Rows(u).Cells("Column1").Value
                strSQL25 = "select * from treetable1 where mnumber = @mnnn or trem10 = @mnnn or trem11 = @mnnn"
                data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                ' If maps a Nothing cell value to an empty string, so the parameter is always
                ' given a value.
                data_adapter25.SelectCommand.Parameters.AddWithValue("@mnnn", If(mnnn, ""))
                data_set25 = New DataSet()
                data_adapter25.Fill(data_set25)
                ' kk25 is the last row index, so it equals 0 only when exactly one row matched;
                ' grid rows with no match or several matches keep their old Column16 value.
                kk25 = data_set25.Tables(0).Rows.Count - 1
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    ' In yyyy/MM/dd form dates compare as text in calendar order, and the chain
                    ' below takes the first threshold the picked date does not exceed.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        nodata = Val(data_row25.Item("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        nodata = Val(data_row25.Item("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        nodata = Val(data_row25.Item("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        nodata = Val(data_row25.Item("trem70"))
                    End If
                    ' nodata holds the Val result converted to text, so a non-numeric or empty
                    ' column is written as "0".
                    DataGridView1.Rows(u).Cells("Column16").Value = nodata
                End If
            Next
            Call tut()
            ' qr02 runs only when bas764 is exactly the text "0"; any other value, including an
            ' empty one, runs qr01.
            If bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5099")
        End Try
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' Hides the panel without resetting anything inside it.
        GroupPanel2.Visible = False
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged
        Try
            Dim bty_line As Integer = 1
            Dim noo As String
            ListView2.Items.Clear()
            noo = TextBox11.Text.Trim
            ' Fewer than five characters hides the popup without querying; because Or evaluates
            ' both sides, the Length check runs even on empty text, which is harmless since Trim
            ' never returns Nothing.
            If noo = "" Or noo.Length < 5 Then
                ListView2.Items.Clear()
                ListView2.Visible = False
                Exit Sub
            End If
            ' A single leading zero is dropped before searching, so "05512" searches for "5512"
            ' and still matches stored values written without the zero.
            If noo.Substring(0, 1) = "0" Then
                noo = noo.Substring(1, noo.Length - 1)
            End If
            ' The parameter is joined into the LIKE pattern on the server, so the typed text is
            ' matched as a substring of either taa05 or taa04.
            strSQL3 = "select * from libraa08 where taa05 like '%' + @noo + '%' or taa04 like '%' + @noo + '%' "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@noo", noo)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ' Columns are laid out as taa01, taa05, taa04; the key and double-click
                    ' handlers read them back by these positions.
                    Item = ListView2.Items.Add(data_row3.Item("taa01"))
                    Item.SubItems.Add(data_row3.Item("taa05"))
                    Item.SubItems.Add(data_row3.Item("taa04"))
                Next
                Try
                    For nu = 0 To ListView2.Items.Count - 1
                        ' Rows alternate AliceBlue and Ivory, starting with AliceBlue on the first
                        ' row.
                        If bty_line = 1 Then
                            ListView2.Items(nu).BackColor = Color.AliceBlue
                            bty_line = 2
                        ElseIf bty_line = 2 Then
                            ListView2.Items(nu).BackColor = Color.Ivory
                            bty_line = 1
                        End If
                    Next
                    bty_line = 1
                Catch ex As Exception
                End Try
                ListView2.Visible = True
                ListView2.BringToFront()
            Else
                ListView2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5012")
        End Try
    End Sub
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        ' Selecting the first row on entry gives the Enter key a selection to read without the
        ' user clicking first.
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        Try
            Dim brr As String
            ' Chr(27) is Escape and Chr(13) is Enter; clearing TextBox11 re-runs its TextChanged
            ' handler, which empties and hides the list.
            If e.KeyChar = Chr(27) Then
                ListView2.Visible = False
                TextBox11.Text = ""
            ElseIf e.KeyChar = Chr(13) Then
                ' With several rows selected, only the last one's first column is kept in brr.
                For Each itemy As ListViewItem In ListView2.SelectedItems
                    brr = itemy.SubItems(0).Text.Trim
                Next
                ' Both branches hide the list and clear the search box, so the selected code's
                ' value does not change the result.
                If Val(brr) > 1 Then
                    ListView2.Visible = False
                    TextBox11.Text = ""
                Else
                    ListView2.Visible = False
                    TextBox11.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5014")
        End Try
    End Sub
    Private Sub ListView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView2.MouseDoubleClick
        Try
            Dim baxr, brr, brr0 As String
            ' If several rows are selected, the values from the last one win.
            For Each itemx As ListViewItem In ListView2.SelectedItems
                baxr = itemx.SubItems(0).Text.Trim
                brr = itemx.SubItems(1).Text.Trim
                brr0 = itemx.SubItems(2).Text.Trim
            Next
            boi = "o"
            ' Looks the chosen row up again by exact taa05 and keeps the last matching row in the
            ' shared data_row3 for other code to read; boi is set to "o" before the lookup.
            strSQL3 = "select * from libraa08 where taa05 = @brr "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@brr", If(brr, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
            End If
            ' Clearing TextBox11 re-enters its TextChanged handler, which clears the list because
            ' the text is now shorter than five characters.
            TextBox11.Text = ""
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5015")
        End Try
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        Try
            Dim bty_line As Integer = 1
            Dim noob As String
            ListView1.Items.Clear()
            ' The search text is read from TextBox8, not from TextBox14 whose change triggers this
            ' handler, and unlike TextBox11 there is no minimum length.
            noob = TextBox8.Text.Trim
            If noob = "" Then
                ListView1.Items.Clear()
                ListView1.Visible = False
                Exit Sub
            End If
            ' A text of just "0" becomes empty here, the pattern turns into '%%', and every row
            ' with a non-null taa05 or taa04 is listed.
            If noob.Substring(0, 1) = "0" Then
                noob = noob.Substring(1, noob.Length - 1)
            End If
            strSQL3 = "select * from libraa08 where taa05 like '%' + @noob + '%' or taa04 like '%' + @noob + '%' "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@noob", noob)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    Item = ListView1.Items.Add(data_row3.Item("taa01"))
                    Item.SubItems.Add(data_row3.Item("taa05"))
                    Item.SubItems.Add(data_row3.Item("taa04"))
                Next
                Try
                    For nu = 0 To ListView1.Items.Count - 1
                        If bty_line = 1 Then
                            ListView1.Items(nu).BackColor = Color.AliceBlue
                            bty_line = 2
                        ElseIf bty_line = 2 Then
                            ListView1.Items(nu).BackColor = Color.Ivory
                            bty_line = 1
                        End If
                    Next
                    bty_line = 1
                Catch ex As Exception
                End Try
                ListView1.Visible = True
                ListView1.BringToFront()
            Else
                ListView1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4687")
        End Try
    End Sub

    Private Sub TextBox14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox14.KeyPress
        ' Escape clears TextBox14 and hides ListView2; the list that TextBox14's handler fills is
        ' ListView1.
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox14.Text = ""
        End If
    End Sub

    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        Try
            ' Each of the three handlers copies the chosen text into the other control so both
            ' show the same selection, then derives box_N from it.
            ToolStripComboBox6.Text = ComboBox18.Text
            ' The text passes through Modify_table three times, each call taking the previous
            ' call's output.
            box_N = Modify_table(ToolStripComboBox6.Text)
            box_N = Modify_table(box_N)
            box_N = Modify_table(box_N)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5112")
        End Try
    End Sub
    Private Sub ToolStripComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox6.SelectedIndexChanged
        Try
            ComboBox18.Text = ToolStripComboBox6.Text
            box_N = Modify_table(ToolStripComboBox6.Text)
            box_N = Modify_table(box_N)
            box_N = Modify_table(box_N)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5112")
        End Try
    End Sub
    Private Sub ToolStripComboBox6_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox6.Click
        Try
            ComboBox18.Text = ToolStripComboBox6.Text
            box_N = Modify_table(ToolStripComboBox6.Text)
            box_N = Modify_table(box_N)
            box_N = Modify_table(box_N)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5112")
        End Try
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        Dim nkk As String
        nkk = ComboBox12.Text.Trim
        ' An empty selection clears the card's names, resets its amount to "0" and clears
        ' TextBox9, then stops before querying.
        If nkk = "" Then
            ar_card1 = ""
            en_card1 = ""
            TextBox22.Text = "0"
            TextBox9.Text = ""
            Exit Sub
        End If
        ' The card is matched by either taa03 or taa04, so either stored name finds it; with no
        ' Try here, a failing query leaves the handler with an exception.
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            ' When several rows match, the last one returned is used.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ar_card1 = data_row2.Item("taa03")
            en_card1 = data_row2.Item("taa04")
            per_bank1 = Val(data_row2.Item("taa05"))
            card_acc1 = data_row2.Item("taa06")
            per_acc1 = data_row2.Item("taa07")
            Top_acc1 = Val(data_row2.Item("taa08"))
            ' The card account and commission account each go through Modify_table three times in
            ' a row, as with box_N.
            bank1_acc = Modify_table(card_acc1)
            bank1_acc = Modify_table(bank1_acc)
            bank1_acc = Modify_table(bank1_acc)
            bank1_Commission = Modify_table(per_acc1)
            bank1_Commission = Modify_table(bank1_Commission)
            bank1_Commission = Modify_table(bank1_Commission)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as ComboBox12, storing into the second card's fields and clearing TextBox24 when
    ''' empty; unlike the first card, per_bank2 is stored without Val.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged
        Dim nkk As String
        nkk = ComboBox16.Text.Trim
        If nkk = "" Then
            ar_card2 = ""
            en_card2 = ""
            TextBox25.Text = "0"
            TextBox24.Text = ""
            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox16.Text)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ar_card2 = data_row2.Item("taa03")
            en_card2 = data_row2.Item("taa04")
            per_bank2 = data_row2.Item("taa05")
            card_acc2 = data_row2.Item("taa06")
            per_acc2 = data_row2.Item("taa07")
            Top_acc2 = Val(data_row2.Item("taa08"))
            bank2_acc = Modify_table(card_acc2)
            bank2_acc = Modify_table(bank2_acc)
            bank2_acc = Modify_table(bank2_acc)
            bank2_Commission = Modify_table(per_acc2)
            bank2_Commission = Modify_table(bank2_Commission)
            bank2_Commission = Modify_table(bank2_Commission)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as ComboBox16, for the third card, clearing TextBox26 when empty.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        Dim nkk As String
        nkk = ComboBox17.Text.Trim
        If nkk = "" Then
            ar_card3 = ""
            en_card3 = ""
            TextBox27.Text = "0"
            TextBox26.Text = ""
            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox17.Text)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ar_card3 = data_row2.Item("taa03")
            en_card3 = data_row2.Item("taa04")
            per_bank3 = data_row2.Item("taa05")
            card_acc3 = data_row2.Item("taa06")
            per_acc3 = data_row2.Item("taa07")
            Top_acc3 = Val(data_row2.Item("taa08"))
            bank3_acc = Modify_table(card_acc3)
            bank3_acc = Modify_table(bank3_acc)
            bank3_acc = Modify_table(bank3_acc)
            bank3_Commission = Modify_table(per_acc3)
            bank3_Commission = Modify_table(bank3_Commission)
            bank3_Commission = Modify_table(bank3_Commission)
        End If
    End Sub

    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        Try
            ' An amount whose card combo box is empty is forced to 0 so it cannot count toward the
            ' total; changing a sibling's text also runs that box's TextChanged handler, which
            ' recomputes the same totals.
            If ComboBox12.Text.Trim = "" Then TextBox22.Text = 0
            If ComboBox16.Text.Trim = "" Then TextBox25.Text = 0
            If ComboBox17.Text.Trim = "" Then TextBox27.Text = 0
            If ComboBox18.Text.Trim = "" Then TextBox29.Text = 0
            ' The total is written with the invariant culture so the decimal separator is always a
            ' period, which Val reads back correctly in the next line.
            Label91.Text = (Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' The difference is total minus Label13: amounts 100 and 50 against a Label13 of 120
            ' give 150 and 30.
            Label92.Text = (Val(Label91.Text) - Val(Label13.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' Only when the switch is on do the total and difference reach TextBox5 and Label20;
            ' failures in this handler are dropped silently.
            If SwitchButton1.Value = True Then
                TextBox5.Text = Val(Label91.Text)
                Label20.Text = Val(Label92.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same recalculation as TextBox22_TextChanged, so editing either amount box gives the same
    ''' totals.
    ''' </summary>
    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged
        Try
            If ComboBox12.Text.Trim = "" Then TextBox22.Text = 0
            If ComboBox16.Text.Trim = "" Then TextBox25.Text = 0
            If ComboBox17.Text.Trim = "" Then TextBox27.Text = 0
            If ComboBox18.Text.Trim = "" Then TextBox29.Text = 0
            Label91.Text = (Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Label92.Text = (Val(Label91.Text) - Val(Label13.Text)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            If SwitchButton1.Value = True Then
                TextBox5.Text = Val(Label91.Text)
                Label20.Text = Val(Label92.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
