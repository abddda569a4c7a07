' Copies the state of this form's checked lists, combo boxes, radio buttons, check boxes and pick
' lists into shared variables, then writes groups of those settings to a database table with
' parameterized UPDATE statements. Check marks are stored as the strings "1" or "0", and combo box
' choices are stored as trimmed text. Most handlers run as soon as their control changes, but the
' checked lists are read only when CheckedListBox() is called. The Update_record methods each open
' their own connection from CSUD, write the row or rows whose uname matches, report any error in a
' message box, and always close the connection.
Imports System.Data.SqlClient
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads seven checked lists in a single pass and sets one shared variable per item to "1" if
    ''' the item is checked and "0" if not. The variable number is the item index plus a fixed base
    ''' for each list, so every item is rewritten on each call. GetItemChecked throws
    ''' ArgumentOutOfRangeException when an index is past the end of its list. For that reason
    ''' CheckedListBox1 to CheckedListBox5 must each hold at least 19 items, and CheckedListBox6 and
    ''' CheckedListBox7 at least 10, before this runs.
    ''' </summary>
    Private Sub CheckedListBox()
        ' CheckedListBox1 items 0 to 18 map to bas291 to bas309 (index + 291). For example, if
        ' item 18 is checked, bas309 becomes "1".
        If (CheckedListBox1.GetItemChecked(0) = True) Then
            bas291 = "1"
        Else
            bas291 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(1) = True) Then
            bas292 = "1"
        Else
            bas292 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(2) = True) Then
            bas293 = "1"
        Else
            bas293 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(3) = True) Then
            bas294 = "1"
        Else
            bas294 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(4) = True) Then
            bas295 = "1"
        Else
            bas295 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(5) = True) Then
            bas296 = "1"
        Else
            bas296 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(6) = True) Then
            bas297 = "1"
        Else
            bas297 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(7) = True) Then
            bas298 = "1"
        Else
            bas298 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(8) = True) Then
            bas299 = "1"
        Else
            bas299 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(9) = True) Then
            bas300 = "1"
        Else
            bas300 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(10) = True) Then
            bas301 = "1"
        Else
            bas301 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(11) = True) Then
            bas302 = "1"
        Else
            bas302 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(12) = True) Then
            bas303 = "1"
        Else
            bas303 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(13) = True) Then
            bas304 = "1"
        Else
            bas304 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(14) = True) Then
            bas305 = "1"
        Else
            bas305 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(15) = True) Then
            bas306 = "1"
        Else
            bas306 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(16) = True) Then
            bas307 = "1"
        Else
            bas307 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(17) = True) Then
            bas308 = "1"
        Else
            bas308 = "0"
        End If
        If (CheckedListBox1.GetItemChecked(18) = True) Then
            bas309 = "1"
        Else
            bas309 = "0"
        End If
        ' CheckedListBox4 items 0 to 18 map to bas454 to bas472 (index + 454). For example, item 3
        ' sets bas457.
        If (CheckedListBox4.GetItemChecked(0) = True) Then
            bas454 = "1"
        Else
            bas454 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(1) = True) Then
            bas455 = "1"
        Else
            bas455 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(2) = True) Then
            bas456 = "1"
        Else
            bas456 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(3) = True) Then
            bas457 = "1"
        Else
            bas457 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(4) = True) Then
            bas458 = "1"
        Else
            bas458 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(5) = True) Then
            bas459 = "1"
        Else
            bas459 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(6) = True) Then
            bas460 = "1"
        Else
            bas460 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(7) = True) Then
            bas461 = "1"
        Else
            bas461 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(8) = True) Then
            bas462 = "1"
        Else
            bas462 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(9) = True) Then
            bas463 = "1"
        Else
            bas463 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(10) = True) Then
            bas464 = "1"
        Else
            bas464 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(11) = True) Then
            bas465 = "1"
        Else
            bas465 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(12) = True) Then
            bas466 = "1"
        Else
            bas466 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(13) = True) Then
            bas467 = "1"
        Else
            bas467 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(14) = True) Then
            bas468 = "1"
        Else
            bas468 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(15) = True) Then
            bas469 = "1"
        Else
            bas469 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(16) = True) Then
            bas470 = "1"
        Else
            bas470 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(17) = True) Then
            bas471 = "1"
        Else
            bas471 = "0"
        End If
        If (CheckedListBox4.GetItemChecked(18) = True) Then
            bas472 = "1"
        Else
            bas472 = "0"
        End If
        ' CheckedListBox5 items 0 to 18 map to bas491 to bas509 (index + 491). For example, item 9
        ' sets bas500.
        If (CheckedListBox5.GetItemChecked(0) = True) Then
            bas491 = "1"
        Else
            bas491 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(1) = True) Then
            bas492 = "1"
        Else
            bas492 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(2) = True) Then
            bas493 = "1"
        Else
            bas493 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(3) = True) Then
            bas494 = "1"
        Else
            bas494 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(4) = True) Then
            bas495 = "1"
        Else
            bas495 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(5) = True) Then
            bas496 = "1"
        Else
            bas496 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(6) = True) Then
            bas497 = "1"
        Else
            bas497 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(7) = True) Then
            bas498 = "1"
        Else
            bas498 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(8) = True) Then
            bas499 = "1"
        Else
            bas499 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(9) = True) Then
            bas500 = "1"
        Else
            bas500 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(10) = True) Then
            bas501 = "1"
        Else
            bas501 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(11) = True) Then
            bas502 = "1"
        Else
            bas502 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(12) = True) Then
            bas503 = "1"
        Else
            bas503 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(13) = True) Then
            bas504 = "1"
        Else
            bas504 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(14) = True) Then
            bas505 = "1"
        Else
            bas505 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(15) = True) Then
            bas506 = "1"
        Else
            bas506 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(16) = True) Then
            bas507 = "1"
        Else
            bas507 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(17) = True) Then
            bas508 = "1"
        Else
            bas508 = "0"
        End If
        If (CheckedListBox5.GetItemChecked(18) = True) Then
            bas509 = "1"
        Else
            bas509 = "0"
        End If

        ' CheckedListBox2 items 0 to 18 map to bas311 to bas329 (index + 311). This range does not
        ' include bas310, so item 0 sets bas311.
        If (CheckedListBox2.GetItemChecked(0) = True) Then
            bas311 = "1"
        Else
            bas311 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(1) = True) Then
            bas312 = "1"
        Else
            bas312 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(2) = True) Then
            bas313 = "1"
        Else
            bas313 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(3) = True) Then
            bas314 = "1"
        Else
            bas314 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(4) = True) Then
            bas315 = "1"
        Else
            bas315 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(5) = True) Then
            bas316 = "1"
        Else
            bas316 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(6) = True) Then
            bas317 = "1"
        Else
            bas317 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(7) = True) Then
            bas318 = "1"
        Else
            bas318 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(8) = True) Then
            bas319 = "1"
        Else
            bas319 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(9) = True) Then
            bas320 = "1"
        Else
            bas320 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(10) = True) Then
            bas321 = "1"
        Else
            bas321 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(11) = True) Then
            bas322 = "1"
        Else
            bas322 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(12) = True) Then
            bas323 = "1"
        Else
            bas323 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(13) = True) Then
            bas324 = "1"
        Else
            bas324 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(14) = True) Then
            bas325 = "1"
        Else
            bas325 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(15) = True) Then
            bas326 = "1"
        Else
            bas326 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(16) = True) Then
            bas327 = "1"
        Else
            bas327 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(17) = True) Then
            bas328 = "1"
        Else
            bas328 = "0"
        End If
        If (CheckedListBox2.GetItemChecked(18) = True) Then
            bas329 = "1"
        Else
            bas329 = "0"
        End If
        ' CheckedListBox3 items 0 to 18 map to bas356 to bas374 (index + 356). For example, if
        ' item 4 is checked, bas360 becomes "1".
        If (CheckedListBox3.GetItemChecked(0) = True) Then
            bas356 = "1"
        Else
            bas356 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(1) = True) Then
            bas357 = "1"
        Else
            bas357 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(2) = True) Then
            bas358 = "1"
        Else
            bas358 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(3) = True) Then
            bas359 = "1"
        Else
            bas359 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(4) = True) Then
            bas360 = "1"
        Else
            bas360 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(5) = True) Then
            bas361 = "1"
        Else
            bas361 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(6) = True) Then
            bas362 = "1"
        Else
            bas362 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(7) = True) Then
            bas363 = "1"
        Else
            bas363 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(8) = True) Then
            bas364 = "1"
        Else
            bas364 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(9) = True) Then
            bas365 = "1"
        Else
            bas365 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(10) = True) Then
            bas366 = "1"
        Else
            bas366 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(11) = True) Then
            bas367 = "1"
        Else
            bas367 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(12) = True) Then
            bas368 = "1"
        Else
            bas368 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(13) = True) Then
            bas369 = "1"
        Else
            bas369 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(14) = True) Then
            bas370 = "1"
        Else
            bas370 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(15) = True) Then
            bas371 = "1"
        Else
            bas371 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(16) = True) Then
            bas372 = "1"
        Else
            bas372 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(17) = True) Then
            bas373 = "1"
        Else
            bas373 = "0"
        End If
        If (CheckedListBox3.GetItemChecked(18) = True) Then
            bas374 = "1"
        Else
            bas374 = "0"
        End If

        ' CheckedListBox6 has only ten mapped items, 0 to 9, which set bas552 to bas561 (index +
        ' 552). Any items after index 9 are ignored.
        If (CheckedListBox6.GetItemChecked(0) = True) Then
            bas552 = "1"
        Else
            bas552 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(1) = True) Then
            bas553 = "1"
        Else
            bas553 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(2) = True) Then
            bas554 = "1"
        Else
            bas554 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(3) = True) Then
            bas555 = "1"
        Else
            bas555 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(4) = True) Then
            bas556 = "1"
        Else
            bas556 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(5) = True) Then
            bas557 = "1"
        Else
            bas557 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(6) = True) Then
            bas558 = "1"
        Else
            bas558 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(7) = True) Then
            bas559 = "1"
        Else
            bas559 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(8) = True) Then
            bas560 = "1"
        Else
            bas560 = "0"
        End If
        If (CheckedListBox6.GetItemChecked(9) = True) Then
            bas561 = "1"
        Else
            bas561 = "0"
        End If

        ' CheckedListBox7 items 0 to 9 map to bas636 to bas645 (index + 636). As with list 6,
        ' items past index 9 are never read.
        If (CheckedListBox7.GetItemChecked(0) = True) Then
            bas636 = "1"
        Else
            bas636 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(1) = True) Then
            bas637 = "1"
        Else
            bas637 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(2) = True) Then
            bas638 = "1"
        Else
            bas638 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(3) = True) Then
            bas639 = "1"
        Else
            bas639 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(4) = True) Then
            bas640 = "1"
        Else
            bas640 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(5) = True) Then
            bas641 = "1"
        Else
            bas641 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(6) = True) Then
            bas642 = "1"
        Else
            bas642 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(7) = True) Then
            bas643 = "1"
        Else
            bas643 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(8) = True) Then
            bas644 = "1"
        Else
            bas644 = "0"
        End If
        If (CheckedListBox7.GetItemChecked(9) = True) Then
            bas645 = "1"
        Else
            bas645 = "0"
        End If
    End Sub
    ''' <summary>
    ''' Clicking this label closes the form. It saves nothing first, so any values not already
    ''' written by an Update_record call stay only in the shared variables.
    ''' </summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Accepts the highlighted entry of the ListBox10 pick list. It puts the entry into TextBox23,
    ''' stores it in mony, and hides the list. If nothing is selected, SelectedItem is Nothing, so
    ''' the text box becomes empty and mony receives Nothing.
    ''' </summary>
    Private Sub ListBox10_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox10.DoubleClick
        ' nfff is "1" only while TextBox23.Text is being assigned. Any handler that runs during
        ' that assignment sees "1", and the flag is back to "0" before this method returns.
        nfff = "1"
        TextBox23.Text = ListBox10.SelectedItem
        mony = ListBox10.SelectedItem
        ' Hiding the list ends the pick. The list is not cleared, so showing it again brings back
        ' the same entries.
        ListBox10.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' When the list gains focus, it selects its first entry so that pressing Enter right away
    ''' accepts it. An empty list is left without a selection, which avoids calling SetSelected with
    ''' an invalid index.
    ''' </summary>
    Private Sub ListBox10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox10.Enter
        If (ListBox10.Items.Count >= 1) Then
            ListBox10.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Lets the keyboard drive the pick list: Enter (character 13) accepts the entry, and Esc
    ''' (character 27) cancels.
    ''' </summary>
    Private Sub ListBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox10.KeyPress
        ' Enter reuses the double-click handler, so the keyboard and the mouse produce identical
        ' results, including the nfff toggle.
        If e.KeyChar = Chr(13) Then
            Call ListBox10_DoubleClick(sender, e)
        End If
        ' Esc closes the list without changing TextBox23 or mony. Focus goes back to the text box
        ' with its text selected, so the next keystroke replaces it.
        If (e.KeyChar = Chr(27)) Then 'Esc
            ListBox10.Visible = False
            TextBox23.Focus()
            TextBox23.SelectAll()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the ListBox10 pick list, but the chosen entry goes to TextBox22 and
    ''' m_fm.
    ''' </summary>
    Private Sub ListBox26_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox26.DoubleClick
        nfff = "1"
        TextBox22.Text = ListBox26.SelectedItem
        m_fm = ListBox26.SelectedItem
        ListBox26.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects the first entry on focus, for the same reason as in ListBox10_Enter.
    ''' </summary>
    Private Sub ListBox26_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox26.Enter
        If (ListBox26.Items.Count >= 1) Then
            ListBox26.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter accepts the entry through ListBox26_DoubleClick. Esc hides the list and returns focus
    ''' to TextBox22 with its text selected, leaving m_fm unchanged.
    ''' </summary>
    Private Sub ListBox26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox26.KeyPress
        If e.KeyChar = Chr(13) Then
            Call ListBox26_DoubleClick(sender, e)
        End If
        If (e.KeyChar = Chr(27)) Then 'Esc
            ListBox26.Visible = False
            TextBox22.Focus()
            TextBox22.SelectAll()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Each of the combo box handlers that follow copies the trimmed text of its box into one
    ''' shared variable. They run only on SelectedIndexChanged, so text typed into a box without
    ''' changing its selected index is not copied. Leading and trailing spaces are removed, so a
    ''' choice such as " A " is stored as "A".
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        dpayp = Me.ComboBox6.Text.Trim()
    End Sub
    ''' <summary>
    ''' Copies ComboBox5's choice into dpayw, which feeds the same kind of trimmed text value as
    ''' ComboBox6 and dpayp.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        dpayw = Me.ComboBox5.Text.Trim()
    End Sub
    Private Sub ComboBox30_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox30.SelectedIndexChanged
        bas91 = Me.ComboBox30.Text.Trim()
    End Sub
    Private Sub ComboBox28_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox28.SelectedIndexChanged
        bas92 = Me.ComboBox28.Text.Trim()
    End Sub
    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        drepayp = Me.ComboBox10.Text.Trim()
    End Sub
    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        repayw = Me.ComboBox8.Text.Trim()
    End Sub
    Private Sub ComboBox42_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox42.SelectedIndexChanged
        bas351 = Me.ComboBox42.Text.Trim()
    End Sub
    Private Sub ComboBox11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged
        selp = Me.ComboBox11.Text.Trim()
    End Sub
    Private Sub ComboBox53_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox53.SelectedIndexChanged
        bas551 = Me.ComboBox53.Text.Trim()
    End Sub
    Private Sub ComboBox63_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox63.SelectedIndexChanged
        bas772 = Me.ComboBox63.Text.Trim()
    End Sub
    Private Sub ComboBox48_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox48.SelectedIndexChanged
        bas453 = Me.ComboBox48.Text.Trim()
    End Sub
    Private Sub ComboBox34_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox34.SelectedIndexChanged
        bas187 = Me.ComboBox34.Text.Trim()
    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged
        bas35 = Me.ComboBox21.Text.Trim()
    End Sub
    Private Sub ComboBox22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox22.SelectedIndexChanged
        bas36 = Me.ComboBox22.Text.Trim()
    End Sub
    Private Sub ComboBox43_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox43.SelectedIndexChanged
        bas353 = Me.ComboBox43.Text.Trim()
    End Sub
    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox15.SelectedIndexChanged
        selw = Me.ComboBox15.Text.Trim()
    End Sub
    Private Sub ComboBox49_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox49.SelectedIndexChanged
        bas406 = Me.ComboBox49.Text.Trim()
    End Sub
    Private Sub ComboBox35_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox35.SelectedIndexChanged
        bas188 = Me.ComboBox35.Text.Trim()
    End Sub
    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        bas2 = Me.ComboBox9.Text.Trim()
    End Sub

    ''' <summary>
    ''' RadioButton24 and RadioButton25 share bas11: "0" means RadioButton24 is checked and "1"
    ''' means RadioButton25 is checked. Both handlers read the actual state of both buttons instead
    ''' of trusting the sender. Because of that, whichever event fires last during a switch leaves
    ''' the correct value. If neither button is checked, bas11 keeps its previous value.
    ''' </summary>
    Private Sub RadioButton24_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton24.CheckedChanged
        If RadioButton24.Checked = True Then
            bas11 = "0"
        ElseIf RadioButton25.Checked = True Then
            bas11 = "1"
        End If
    End Sub
    ''' <summary>
    ''' This handler has the same logic as RadioButton24_CheckedChanged, so a change to either
    ''' button recomputes bas11 from both.
    ''' </summary>
    Private Sub RadioButton25_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton25.CheckedChanged
        If RadioButton24.Checked = True Then
            bas11 = "0"
        ElseIf RadioButton25.Checked = True Then
            bas11 = "1"
        End If
    End Sub

    ''' <summary>
    ''' Each check box handler from here on stores "1" when its box is checked and "0" when it is
    ''' not, in a variable of its own. Here that variable is finshow. These variables change only on
    ''' CheckedChanged, so a box whose initial state is never toggled does not set its variable
    ''' here.
    ''' </summary>
    Private Sub CheckBox77_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox77.CheckedChanged
        If CheckBox77.Checked = True Then
            finshow = "1"
        ElseIf CheckBox77.Checked = False Then
            finshow = "0"
        End If
    End Sub
    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
        If CheckBox13.Checked = True Then
            fnscub = "1"
        ElseIf CheckBox13.Checked = False Then
            fnscub = "0"
        End If
    End Sub
    Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged
        If CheckBox14.Checked = True Then
            bas5 = "1"
        ElseIf CheckBox14.Checked = False Then
            bas5 = "0"
        End If
    End Sub
    Private Sub CheckBox16_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox16.CheckedChanged
        If CheckBox16.Checked = True Then
            bas8 = "1"
        ElseIf CheckBox16.Checked = False Then
            bas8 = "0"
        End If
    End Sub
    Private Sub CheckBox85_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox85.CheckedChanged
        If CheckBox85.Checked = True Then
            bas6 = "1"
        ElseIf CheckBox85.Checked = False Then
            bas6 = "0"
        End If
    End Sub
    Private Sub CheckBox74_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox74.CheckedChanged
        If CheckBox74.Checked = True Then
            fibashow = "1"
        ElseIf CheckBox74.Checked = False Then
            fibashow = "0"
        End If
    End Sub
    Private Sub CheckBox22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox22.CheckedChanged
        If CheckBox22.Checked = True Then
            fidnshow = "1"
        ElseIf CheckBox22.Checked = False Then
            fidnshow = "0"
        End If
    End Sub
    Private Sub CheckBox31_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox31.CheckedChanged
        If CheckBox31.Checked = True Then
            fiunshow = "1"
        ElseIf CheckBox31.Checked = False Then
            fiunshow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Writes thirteen settings to every row of table_name whose uname equals t100. The parameter
    ''' numbers skip t3, t7 and t13, and each remaining parameter is bound to the column paired with
    ''' it in the SET list. If no row matches, nothing changes and no error is raised. Any failure
    ''' is shown to the user in a message box and is not passed to the caller.
    ''' </summary>
    Sub Update_record1(table_name As String, t100 As String, t1 As String, t2 As String, t4 As Integer, t5 As String, t6 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t14 As String, t15 As String, t16 As String)
        ' oCmd is only used to hold a new connection built from the CSUD connection string. The
        ' statement itself runs through the separate command object created below.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            ' The table name is inserted directly into the SQL text, so it must be a valid table
            ' name. Every value, on the other hand, goes in through a named parameter.
            Dim t As String = "update " & table_name & " set bas2 = @t1, bmony = @t2, finshow = @t4, fnscub = @t5, bas3 = @t6, bas5 = @t8, bas6 = @t9, bas8 = @t10, bas11 = @t11, m_fm = @t12, fibashow = @t14, fiunshow = @t15, fidnshow = @t16 where uname = @t100"
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(t, oCmd.Connection)
            ' A Nothing argument is sent as an empty string, so the columns receive "" and not a
            ' null or a missing-parameter error.
            command.Parameters.AddWithValue("@t1", If(t1, ""))
            command.Parameters.AddWithValue("@t2", If(t2, ""))
            ' The integer t4 is converted with CStr before it is bound, so finshow receives text.
            ' For example, 1 becomes "1".
            command.Parameters.AddWithValue("@t4", CStr(t4))
            command.Parameters.AddWithValue("@t5", If(t5, ""))
            command.Parameters.AddWithValue("@t6", If(t6, ""))
            command.Parameters.AddWithValue("@t8", If(t8, ""))
            command.Parameters.AddWithValue("@t9", If(t9, ""))
            command.Parameters.AddWithValue("@t10", If(t10, ""))
            command.Parameters.AddWithValue("@t11", If(t11, ""))
            command.Parameters.AddWithValue("@t12", If(t12, ""))
            command.Parameters.AddWithValue("@t14", If(t14, ""))
            command.Parameters.AddWithValue("@t15", If(t15, ""))
            command.Parameters.AddWithValue("@t16", If(t16, ""))
            command.Parameters.AddWithValue("@t100", If(t100, ""))
            ' The number of affected rows returned here is not checked, so updating zero rows
            ' looks the same as a successful update.
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' An error from opening the connection or running the statement is reported with the
            ' tag A1330, and the method returns normally. Callers cannot tell from the method
            ' itself that the update failed.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A1330")
        Finally
            ' The connection is closed on both success and failure. Calling Close on a connection
            ' that never opened does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub Update_record2(table_name As String, t100 As String, t1 As String, t2 As String, t3 As String, t4 As Integer, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String,
                       t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String,
                       t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String,
                       t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            ' Each column is paired with @tN, and N is the position of its value in the values
            ' array plus one. Inserting a column in the middle means renumbering every later
            ' placeholder and value together.
            Dim t As String = "update " & table_name & " set payp = @t1, payw = @t2, paybox = @t3, " & _
                "bbar = @t4, bas3 = @t5, bnumshow = @t6, bdis = @t7, " & _
                "bnshow = @t8, bnscub = @t9, bas44 = @t10, bas10 = @t11, " & _
                "bas9 = @t12, bas12 = @t13, m_buy = @t14, m_fdis_b = @t15, " & _
                "fipshow = @t16, bas7 = @t17, m_tran_b = @t18, bbashow = @t19, " & _
                "bpshow = @t20, bdshow = @t21, bunshow = @t22, bdnshow = @t23, " & _
                "bushow = @t24, bsshow = @t25, pmony = @t26, bas64 = @t27, " & _
                "bas65 = @t28, bas66 = @t29, bas67 = @t30, bas68 = @t31, " & _
                "bas69 = @t32, bas70 = @t33, bas71 = @t34, bas72 = @t35, " & _
                "bas73 = @t36, bas74 = @t37, bas75 = @t38, bas76 = @t39, " & _
                "bas77 = @t40, bas78 = @t41, bas79 = @t42, bas80 = @t43, " & _
                "bas81 = @t44, bas82 = @t45, bas83 = @t46, bas87 = @t47, " & _
                "bas88 = @t48, sbshow = @t49, bas4 = @t50, bond_note = @t51, " & _
                "bas134 = @t52, bas135 = @t53, bas37 = @t54, bas45 = @t55, bas47 = @t56" & _
                " where uname = @t100"
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(t, oCmd.Connection)
            ' t4 is the only non-string argument. It is converted with CStr at position 3, so it
            ' binds to @t4 and reaches bbar as text; for example, 0 becomes "0".
            Dim values() As String = {t1, t2, t3, CStr(t4), t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15,
                                      t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                      t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45,
                                      t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56}
            ' Index i is bound as "@t" & (i + 1). For example, values(0) binds to @t1 (payp), and
            ' values(55) binds to @t56 (bas47). Any Nothing element is sent as "".
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            ' The uname key is bound outside the loop because its placeholder, @t100, lies outside
            ' the 1 to 56 numbering.
            command.Parameters.AddWithValue("@t100", If(t100, ""))
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' As in Update_record1, the error is only shown to the user, here with the tag A1334,
            ' and the caller continues as if the update succeeded.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A1334")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Sets only bas138 for the rows of table_name whose uname equals t100. A Nothing value becomes
    ''' "". The connection lifetime and error handling match the other update methods, with the tag
    ''' A2803.
    ''' </summary>
    Sub Update_record8(table_name As String, t100 As String, t1 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            ' Only the table name is inserted into the SQL text; both the new value and the key
            ' are passed as parameters.
            Dim t As String = "update " & table_name & " set bas138 = @t1 where uname = @t100"
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(t, oCmd.Connection)
            command.Parameters.AddWithValue("@t1", If(t1, ""))
            command.Parameters.AddWithValue("@t100", If(t100, ""))
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2803")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
