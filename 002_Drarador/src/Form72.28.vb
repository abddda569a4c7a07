' Runs the lookup pop-ups and option controls of Form72 against treetable over the CSUD
' connection. Text boxes and labels query treetable and fill a pop-up list box with acom values.
' Double-click or Enter copies the chosen value back into the text box and into a shared variable,
' and Escape cancels the choice. Check boxes, radio buttons, combo boxes and switches only copy
' their state into shared variables, mostly as "1"/"0" strings. Every handler reuses the same
' shared query variables (strSQL1, data_adapter1/2, data_set1/2, data_row, kk1/kk2), so each one
' overwrites what the last left there. Picking an image loads it into PictureBox1 and hands its
' path to Pr_photo.
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

#Region "  الاســـتـعـــلام  "
    ''' <summary>
    ''' Runs on every keystroke. If exactly one row matches the text exactly, the entry counts as
    ''' complete and ListBox8 stays hidden. Otherwise a contains-search fills ListBox8. For example,
    ''' a full acom that occurs once gives kk1 = 0 and the method stops. A fragment with no exact
    ''' match gives kk1 = -1 and falls through to the LIKE search.
    ''' </summary>
    Private Sub TextBox182_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox182.TextChanged
        Try
            ' The list is cleared before any early exit, so it never keeps items from an earlier
            ' keystroke while hidden.
            ListBox8.Items.Clear()
            Dim l_str2 As String = ""
            l_str2 = TextBox182.Text.Trim
            If l_str2 = "" Then
                ListBox8.Visible = False
                Exit Sub
            End If

            ' AND binds tighter than OR, so this reads (acom match AND aend '3' AND cchek '0') OR
            ' (acom match AND aend '3' AND cchek '1'). The acom and aend tests must stay in both
            ' halves, or the second half would return rows of any acom.
            strSQL1 = "select * from treetable where acom = @acom AND aend = '3' AND cchek = '0' or acom = @acom AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", l_str2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk1 is the last row index: 0 means exactly one row and -1 means none.
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' Only a single exact match ends the lookup. Zero or several exact matches (kk1 of -1
            ' or 1 and up) continue to the broader search.
            If kk1 = CDbl("0") Then
                ListBox8.Visible = False
                Exit Sub
            End If

            ' The pattern is built on the server from the parameter, so any acom containing the
            ' typed text matches, exact matches included. A % or _ typed by the user acts as a
            ' LIKE wildcard.
            strSQL1 = "select * from treetable where acom like '%' + @acom + '%' AND aend = '3' AND cchek = '0' OR acom like '%' + @acom + '%' AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", l_str2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1

            ' A non-negative kk1 means at least one row, so the loop runs from index 0 up to and
            ' including kk1.
            If kk1 >= CDbl("0") Then
                For i As Integer = CInt("0") To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox8.Items.Add(data_row("acom"))
                Next i
                ListBox8.Visible = True
                ' BringToFront makes the pop-up list draw over neighbouring controls on the form.
                ListBox8.BringToFront()
            Else
                ListBox8.Visible = False
                Exit Sub
            End If

        Catch ex As Exception
            ' The list is left as it was when the error occurred: it may be cleared or only partly
            ' filled.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4454")
        End Try
    End Sub

    ''' <summary>
    ''' Each list double-click handler follows one pattern: it copies the selected acom into a
    ''' shared variable and into the text box the list serves, then hides the list. Here that is
    ''' bas482 and TextBox202.
    ''' </summary>
    Private Sub ListBox50_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox50.DoubleClick
        bas482 = ListBox50.SelectedItem
        TextBox202.Text = ListBox50.SelectedItem

        ListBox50.Visible = False

    End Sub

    ''' <summary>
    ''' Same pattern for ListBox5, writing rsdis and TextBox13.
    ''' </summary>
    Private Sub ListBox5_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.DoubleClick
        rsdis = ListBox5.SelectedItem
        TextBox13.Text = ListBox5.SelectedItem

        ListBox5.Visible = False

    End Sub

    ''' <summary>
    ''' Same pattern for ListBox20, writing bas547 and TextBox210.
    ''' </summary>
    Private Sub ListBox20_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox20.DoubleClick
        bas547 = ListBox20.SelectedItem
        TextBox210.Text = ListBox20.SelectedItem

        ListBox20.Visible = False

    End Sub

    Private Sub ListBox8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox8.DoubleClick

        m_resel = ListBox8.SelectedItem
        ' Assigning TextBox182.Text raises TextBox182_TextChanged at once, which reloads ListBox8
        ' from the new text. The next line hides the list after that, so it ends hidden whatever
        ' that lookup found.
        TextBox182.Text = ListBox8.SelectedItem

        ListBox8.Visible = False

    End Sub

    ''' <summary>
    ''' Selecting the first item on focus means an Enter key pressed right away commits a real value
    ''' rather than no selection.
    ''' </summary>
    Private Sub ListBox50_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox50.Enter
        If ListBox50.Items.Count >= 1 Then
            ListBox50.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.Enter
        If ListBox5.Items.Count >= 1 Then
            ListBox5.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox20.Enter
        If ListBox20.Items.Count >= 1 Then
            ListBox20.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox8.Enter
        If ListBox8.Items.Count >= 1 Then
            ListBox8.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Chr(13) is Enter and reuses the double-click logic. The KeyPressEventArgs passes as
    ''' EventArgs because it derives from it. Chr(27) is Escape: it hides the list, clears the text
    ''' box and returns focus there, while bas482 keeps the value it last held.
    ''' </summary>
    Private Sub ListBox50_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox50.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox50_DoubleClick(sender, e)

        End If

        If e.KeyChar = Chr(27) Then
            ListBox50.Visible = False
            TextBox202.Text = ""
            TextBox202.Select() : TextBox202.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same Enter/Escape handling for ListBox5 and TextBox13.
    ''' </summary>
    Private Sub ListBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox5.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox5_DoubleClick(sender, e)

        End If

        If e.KeyChar = Chr(27) Then
            ListBox5.Visible = False
            TextBox13.Text = ""
            TextBox13.Select() : TextBox13.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same Enter/Escape handling for ListBox20 and TextBox210.
    ''' </summary>
    Private Sub ListBox20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox20.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox20_DoubleClick(sender, e)

        End If

        If e.KeyChar = Chr(27) Then
            ListBox20.Visible = False
            TextBox210.Text = ""
            TextBox210.Select() : TextBox210.Focus()
        End If
    End Sub

    Private Sub ListBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox8.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox8_DoubleClick(sender, e)

        End If

        If e.KeyChar = Chr(27) Then
            ListBox8.Visible = False
            ' Clearing TextBox182 also raises its TextChanged, which takes the empty-text branch
            ' and keeps ListBox8 hidden.
            TextBox182.Text = ""
            TextBox182.Select() : TextBox182.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists every aend '1' row whose cchek is '0' or '1', ordered by fraction, with no text
    ''' filter. With no rows kk1 is -1, so the loop body never runs, yet the empty list is still
    ''' shown.
    ''' </summary>
    Private Sub Label250_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label250.Click
        Try
            ListBox50.Items.Clear()
            strSQL1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by fraction"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = CInt("0") To kk1
                data_row = data_set1.Tables(0).Rows(i)
                ListBox50.Items.Add(data_row("acom"))
            Next i
            ListBox50.Visible = True
            ListBox50.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4450")
        End Try
    End Sub

    ''' <summary>
    ''' Same full listing as Label250 but for aend '3' rows, filling ListBox5.
    ''' </summary>
    Private Sub Label232_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label232.Click
        Try
            ListBox5.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' OR aend = '3' AND cchek = '1' order by fraction"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = CInt("0") To kk1
                data_row = data_set1.Tables(0).Rows(i)
                ListBox5.Items.Add(data_row("acom"))
            Next i
            ListBox5.Visible = True
            ListBox5.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4451")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same aend '3' query as Label232 but fills ListBox8, the list that TextBox182's
    ''' lookup also uses.
    ''' </summary>
    Private Sub Label234_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label234.Click
        Try
            ListBox8.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' OR aend = '3' AND cchek = '1' order by fraction"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = CInt("0") To kk1
                data_row = data_set1.Tables(0).Rows(i)
                ListBox8.Items.Add(data_row("acom"))
            Next i
            ListBox8.Visible = True
            ListBox8.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4452")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the trimmed combo text when the selected index changes, so a typed value that changes
    ''' no selection is not captured here.
    ''' </summary>
    Private Sub ComboBox55_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox55.SelectedIndexChanged
        bas483 = ComboBox55.Text.Trim

    End Sub

    Private Sub ComboBox56_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox56.SelectedIndexChanged
        bas484 = ComboBox56.Text.Trim

    End Sub

    Private Sub ComboBox36_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox36.SelectedIndexChanged
        bas485 = ComboBox36.Text.Trim

    End Sub

    ''' <summary>
    ''' Each check box handler writes "1" or "0" as a string. The ElseIf covers the only other
    ''' Boolean value, so every change writes one of the two.
    ''' </summary>
    Private Sub CheckBox241_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox241.CheckedChanged
        If CheckBox241.Checked = True Then
            bas486 = "1"
        ElseIf CheckBox241.Checked = False Then
            bas486 = "0"
        End If
    End Sub

    Private Sub TextBox194_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox194.TextChanged
        bas489 = TextBox194.Text.Trim
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being cleared.
    ''' Testing Checked lets only the newly checked button write. RadioButton79, 80 and 78 give
    ''' bas490 "1", "2" and "3".
    ''' </summary>
    Private Sub RadioButton79_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton79.CheckedChanged
        If RadioButton79.Checked = True Then
            bas490 = "1"
        End If
    End Sub

    Private Sub RadioButton80_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton80.CheckedChanged
        If RadioButton80.Checked = True Then
            bas490 = "2"
        End If
    End Sub

    Private Sub RadioButton78_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton78.CheckedChanged
        If RadioButton78.Checked = True Then
            bas490 = "3"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton82 and 81 set bas240 to "1" and "0" by the same rule.
    ''' </summary>
    Private Sub RadioButton82_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton82.CheckedChanged
        If RadioButton82.Checked = True Then
            bas240 = "1"
        End If
    End Sub

    Private Sub RadioButton81_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton81.CheckedChanged
        If RadioButton81.Checked = True Then
            bas240 = "0"
        End If
    End Sub

    ''' <summary>
    ''' RadioButton84, 85 and 83 set bas379 to "1", "2" and "3" by the same rule.
    ''' </summary>
    Private Sub RadioButton84_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton84.CheckedChanged
        If RadioButton84.Checked = True Then
            bas379 = "1"
        End If
    End Sub

    Private Sub RadioButton85_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton85.CheckedChanged
        If RadioButton85.Checked = True Then
            bas379 = "2"
        End If
    End Sub

    Private Sub RadioButton83_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton83.CheckedChanged
        If RadioButton83.Checked = True Then
            bas379 = "3"
        End If
    End Sub

    ''' <summary>
    ''' Both handlers of this pair test both buttons the same way, so whichever one fires leaves
    ''' reselp matching the pair. If neither button is checked, reselp is left unchanged.
    ''' </summary>
    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked = True Then
            reselp = "1"
        ElseIf RadioButton11.Checked = True Then
            reselp = "0"
        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton12.Checked = True Then
            reselp = "1"
        ElseIf RadioButton11.Checked = True Then
            reselp = "0"
        End If
    End Sub

    ''' <summary>
    ''' Same two-button rule as reselp, but rsnscub receives the Integer 1 or 0.
    ''' </summary>
    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
        If RadioButton19.Checked = True Then
            rsnscub = CInt("1")
        ElseIf RadioButton18.Checked = True Then
            rsnscub = CInt("0")
        End If
    End Sub

    Private Sub RadioButton18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
        If RadioButton19.Checked = True Then
            rsnscub = CInt("1")
        ElseIf RadioButton18.Checked = True Then
            rsnscub = CInt("0")
        End If
    End Sub

    ''' <summary>
    ''' CheckBox268, 267, 266 and 265 write bas668, bas670, bas672 and bas674 as "1"/"0".
    ''' </summary>
    Private Sub CheckBox268_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox268.CheckedChanged
        If CheckBox268.Checked = True Then
            bas668 = "1"
        ElseIf CheckBox268.Checked = False Then
            bas668 = "0"
        End If
    End Sub

    Private Sub CheckBox267_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox267.CheckedChanged
        If CheckBox267.Checked = True Then
            bas670 = "1"
        ElseIf CheckBox267.Checked = False Then
            bas670 = "0"
        End If
    End Sub

    Private Sub CheckBox266_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox266.CheckedChanged
        If CheckBox266.Checked = True Then
            bas672 = "1"
        ElseIf CheckBox266.Checked = False Then
            bas672 = "0"
        End If
    End Sub

    Private Sub CheckBox265_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox265.CheckedChanged
        If CheckBox265.Checked = True Then
            bas674 = "1"
        ElseIf CheckBox265.Checked = False Then
            bas674 = "0"
        End If
    End Sub

    ''' <summary>
    ''' CheckBox61 and CheckBox201 write rsushow and rsdshow as "1"/"0".
    ''' </summary>
    Private Sub CheckBox61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox61.CheckedChanged
        If CheckBox61.Checked = True Then
            rsushow = "1"
        ElseIf CheckBox61.Checked = False Then
            rsushow = "0"
        End If
    End Sub

    Private Sub CheckBox201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox201.CheckedChanged
        If CheckBox201.Checked = True Then
            rsdshow = "1"
        ElseIf CheckBox201.Checked = False Then
            rsdshow = "0"
        End If
    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub

    ''' <summary>
    ''' CheckBox261, 269, 260 and 262 write bas650, bas195, bas646 and bas651 as "1"/"0".
    ''' </summary>
    Private Sub CheckBox261_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox261.CheckedChanged
        If CheckBox261.Checked = True Then
            bas650 = "1"
        ElseIf CheckBox261.Checked = False Then
            bas650 = "0"
        End If
    End Sub

    Private Sub CheckBox269_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox269.CheckedChanged
        If CheckBox269.Checked = True Then
            bas195 = "1"
        ElseIf CheckBox269.Checked = False Then
            bas195 = "0"
        End If
    End Sub

    Private Sub CheckBox260_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox260.CheckedChanged
        If CheckBox260.Checked = True Then
            bas646 = "1"
        ElseIf CheckBox260.Checked = False Then
            bas646 = "0"
        End If
    End Sub

    Private Sub CheckBox262_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox262.CheckedChanged
        If CheckBox262.Checked = True Then
            bas651 = "1"
        ElseIf CheckBox262.Checked = False Then
            bas651 = "0"
        End If
    End Sub

    ''' <summary>
    ''' The switch sets bas652 to 37 when on and 67 when off. It shows or hides DataGridView7 and
    ''' Label274 together and swaps CheckBox48's caption.
    ''' </summary>
    Private Sub SwitchButton1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SwitchButton1.ValueChanged
        If SwitchButton1.Value = True Then
            bas652 = 37
            DataGridView7.Visible = True
            Label274.Visible = True
            CheckBox48.Text = "استخدام نظام رقم الطلب"
            ' The new Left right-aligns CheckBox48 with CheckBox234. For example, with CheckBox234
            ' at Left 100 and Width 200, the right edge is 300, so a CheckBox48 that is 150 wide
            ' goes to Left 150. Both branches recompute it after changing the text, so the width
            ' in effect at that point is used.
            CheckBox48.Left = CheckBox234.Left + CheckBox234.Width - CheckBox48.Width
        Else
            bas652 = 67
            DataGridView7.Visible = False
            Label274.Visible = False
            CheckBox48.Text = "استخدام نظام الدور"
            CheckBox48.Left = CheckBox234.Left + CheckBox234.Width - CheckBox48.Width

        End If
    End Sub

    ''' <summary>
    ''' bas785 holds the switch state as the Integer 1 or 0.
    ''' </summary>
    Private Sub SwitchButton2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwitchButton2.ValueChanged
        If SwitchButton2.Value = True Then
            bas785 = 1
        Else
            bas785 = 0
        End If
    End Sub

    Private Sub Label80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label80.Click

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Differs from the TextBox182 lookup in three ways: empty text returns without touching
    ''' ListBox19, the list needs at least three characters, and rows are filtered by cchek &lt;&gt;
    ''' '2' and ordered by aname.
    ''' </summary>
    Private Sub TextBox36_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox36.TextChanged
        Try
            If TextBox36.Text.Trim = "" Then
                Exit Sub
            End If

            ListBox19.Items.Clear()
            Dim l_str2 As String = ""
            l_str2 = TextBox36.Text.Trim

            ' For example, "ab" hides the list and "abc" goes on to query.
            If l_str2.Length < 3 Then
                ListBox19.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' and aend ='3' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", l_str2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' A unique exact match stops the lookup and leaves that row in data_row2.
            If kk2 = CDbl("0") Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox19.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' and aend ='3' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", l_str2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' No contains match at all hides the list.
            If kk2 < 0 Then
                ListBox19.Visible = False
                Exit Sub
            End If

            ' The one-row and many-row branches end alike: each adds every row's acom and shows
            ' the list.
            If kk2 = CDbl("0") Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox19.Items.Add(data_row2("acom"))
                ListBox19.Visible = True
                ListBox19.BringToFront()
                Exit Sub
            End If

            If kk2 > 0 Then
                For i = CInt("0") To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox19.Items.Add(data_row2("acom"))
                Next i

                ListBox19.Visible = True
                ListBox19.BringToFront()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4914")
        End Try
    End Sub

    ''' <summary>
    ''' Commits the entry when focus leaves. A unique exact match replaces the typed text with the
    ''' acom as stored and sets bas656. Otherwise a contains-search runs: no match clears the text,
    ''' and any matches are shown with focus moved into the list for a choice.
    ''' </summary>
    Private Sub TextBox36_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox36.Leave
        Try
            If TextBox36.Text.Trim = "" Then
                Exit Sub
            End If

            Dim l_str2 As String = ""
            l_str2 = TextBox36.Text.Trim
            ListBox19.Items.Clear()

            strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' and aend ='3' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", l_str2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 = CDbl("0") Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Assigning Text raises TextBox36_TextChanged. It either finds the same single
                ' exact match or has fewer than three characters, and in both cases keeps
                ' ListBox19 hidden.
                TextBox36.Text = data_row2("acom")
                bas656 = data_row2("acom")
                ListBox19.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' and aend ='3' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", l_str2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListBox19.Visible = False
                ' Clearing the text raises TextChanged, which returns at its empty check. bas656
                ' is not changed here.
                TextBox36.Text = ""
                Exit Sub
            End If

            If kk2 >= 0 Then
                For i = CInt("0") To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox19.Items.Add(data_row2("acom"))
                Next i

                ListBox19.Visible = True
                ListBox19.BringToFront()
                ' Focus moves into ListBox19, whose Enter handler selects the first item, so a
                ' following Enter key commits it.
                ListBox19.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4915")
        End Try
    End Sub

    ''' <summary>
    ''' Escape hides the list and clears the entry. Enter sends focus to ListBox19 only when it
    ''' holds items, and otherwise keeps focus in the text box.
    ''' </summary>
    Private Sub TextBox36_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox36.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox19.Visible = False
            TextBox36.Text = ""
            TextBox36.Select()
            TextBox36.Focus()
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            If ListBox19.Items.Count > 0 Then
                ListBox19.Select()
                ListBox19.Focus()
            Else
                TextBox36.Select()
                TextBox36.Focus()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub ListBox19_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox19.Enter
        If ListBox19.Items.Count >= 1 Then
            ListBox19.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other lists, Escape here only hides ListBox19 and leaves TextBox36's text as it
    ''' is.
    ''' </summary>
    Private Sub ListBox19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox19.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox19_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox19.Visible = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes the choice to TextBox36 and bas656. Assigning Text reruns the TextChanged lookup,
    ''' which may show the list again, so hiding it last leaves it closed.
    ''' </summary>
    Private Sub ListBox19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox19.DoubleClick
        Try
            Dim str1 As String
            str1 = ListBox19.SelectedItem
            TextBox36.Text = str1
            bas656 = str1

            ListBox19.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4916")
        End Try
    End Sub

    ''' <summary>
    ''' Hides ListBox19 whenever focus leaves it, so the pop-up never stays over other controls.
    ''' </summary>
    Private Sub ListBox19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox19.Leave
        Try
            Dim str1 As String
            If ListBox19.Items.Count - 1 = CDbl("0") Then
                str1 = ListBox19.Items(0)
            Else
                str1 = ListBox19.SelectedItem
            End If

            ListBox19.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4917")
        End Try
    End Sub

    ''' <summary>
    ''' If TextBox136 has text, this hands off to TextBox136_TextChanged and then focuses ListBox19.
    ''' Otherwise it lists every aend '3' row, ordered by aname. That list keeps only cchek '0',
    ''' which is narrower than the '0' or '1' lists and the &lt;&gt; '2' lookups.
    ''' </summary>
    Private Sub Label143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label143.Click
        Try
            If TextBox136.Text.Trim <> "" Then
                TextBox136_TextChanged(sender, e)
                ListBox19.Select()
                ListBox19.Focus()
                Exit Sub
            End If

            ListBox19.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = CInt("0") To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox19.Items.Add(data_row1("acom"))
            Next i
            ListBox19.Visible = True
            ListBox19.BringToFront()

            ListBox19.Select()
            ListBox19.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4918")
        End Try
    End Sub

    Private Sub ListBox19_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox19.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Image.FromFile keeps its file open until the image is disposed. The old image is disposed
    ''' only after the new one is assigned, so PictureBox1 never holds a disposed image and the
    ''' previously chosen file is released. The path is kept in pi1 and passed with "POS" to
    ''' Pr_photo.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Try
            OpenFileDialog3.InitialDirectory = "c:"
            OpenFileDialog3.FileName = ""
            OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
            OpenFileDialog3.FilterIndex = 2
            If OpenFileDialog3.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim pic As String = OpenFileDialog3.FileName
                pi1 = pic
                Dim oldImg As Image = PictureBox1.Image
                ' If the file cannot be loaded, the catch reports it and PictureBox1 keeps its old
                ' image, although pi1 already holds the new path.
                PictureBox1.Image = Image.FromFile(OpenFileDialog3.FileName)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Pr_photo(pi1, "POS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4775")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as double-clicking PictureBox1 but reports errors under its own code.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Try
            OpenFileDialog3.InitialDirectory = "c:"
            OpenFileDialog3.FileName = ""
            OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
            OpenFileDialog3.FilterIndex = 2
            If OpenFileDialog3.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim pic As String = OpenFileDialog3.FileName
                pi1 = pic
                Dim oldImg As Image = PictureBox1.Image
                PictureBox1.Image = Image.FromFile(OpenFileDialog3.FileName)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                Pr_photo(pi1, "POS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4776")
        End Try
    End Sub
#End Region

End Class
