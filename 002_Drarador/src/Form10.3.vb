' Lets the user find treetable entries by typing part of their acom value, keeps the currency name
' and unit combo boxes in step, sets shared decimal-format strings, and writes one tax rate to
' every qualifying treetable1 row. Each lookup puts its query in the shared strSQL2, fills a new
' DataSet through data_adapter2 on CSUD, stores the last row index in kk2 and then shows or hides
' a list box, so each handler overwrites the previous result. Key handlers chain text box, list
' Enter and double-click handlers, so Enter moves into a list and a second Enter copies the chosen
' item back.
Imports System.Data.SqlClient
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below can attach to ListBox4 and the other
    ''' list boxes declared here.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Adapter, DataSet and row kept apart from the shared lookup variables, so the Button1–Button4
    ''' bulk updates do not disturb whatever a lookup last loaded.
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set3 As DataSet
    Dim data_row3 As DataRow

    Dim strSQL3 As String

    ''' <summary>
    ''' Last row index of data_set3, which is -1 when the query returns nothing, so the update loops
    ''' then run zero times.
    ''' </summary>
    Dim kk3 As Integer
    ''' <summary>
    ''' Autocomplete for TextBox4 over aend='3' entries not marked cchek=2: first an exact acom
    ''' match, then a substring match whose acom values fill ListBox4.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Try
            Dim com4 As String = TextBox4.Text.Trim
            ListBox4.Items.Clear()
            ' Empty or whitespace-only text hides the list, so clearing the box (as Escape does)
            ' also closes the drop-down.
            If com4 = "" Then
                ListBox4.Visible = False
                Return
            Else
                If com4 <> "" Then
                    strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='3' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", com4)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' kk2 is 0 only when exactly one row matches exactly (Rows.Count 1 gives 0),
                    ' so the entry is already complete and the list stays hidden. Zero or several
                    ' exact matches fall through to the substring search.
                    If kk2 = 0 Then
                        ListBox4.Visible = False
                        Return
                    End If
                    ' The parameter is joined to the wildcards inside SQL rather than in the
                    ' string, so the typed text stays a parameter value; typing "12" lists every
                    ' acom containing "12", sorted by aname.
                    strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='3' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", com4)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 0 Then
                        If kk2 >= 0 Then
                            For i As Integer = 0 To kk2
                                data_row2 = data_set2.Tables(0).Rows(i)
                                ListBox4.Items.Add(data_row2("acom"))
                            Next
                            ListBox4.Visible = True
                            ListBox4.BringToFront()
                        End If
                    Else
                        ListBox4.Visible = False

                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4709")
        End Try
    End Sub
    ''' <summary>
    ''' Enter hands focus to ListBox4, which fires ListBox4_Enter and preselects the first item.
    ''' Escape clears the text, which also hides the list through TextChanged.
    ''' </summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox4.Select()
            ListBox4.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            TextBox4.Text = ""
            ListBox4.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Looks up the currency by name and copies its unite into ComboBox1;
    ''' ComboBox1_SelectedIndexChanged does the reverse, so the two boxes mirror each other.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            strSQL2 = "select * from currency where cname= @cname  order by csymbol"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' The parameter is the trimmed text with one space appended, not the text exactly as
            ' shown.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text.Trim & " ")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                ' Several rows with the same name give the last one, i.e. the highest csymbol
                ' under the ORDER BY.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox1.Text = data_row2("unite")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4737")
        End Try
    End Sub

    ''' <summary>
    ''' Turns TextBox1 into a decimal-place count clamped to 1–6 and sets the shared format strings
    ''' to match: "8" gives 6, so "####.######", "#,###.######" and "n6"; blank or "0" gives 1 and
    ''' "n1".
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            f_count = Val(TextBox1.Text.Trim) : If f_count < 1 Then : f_count = 1 : ElseIf f_count > 6 Then : f_count = 6 : End If
            ' counts and counts4 stay at four decimals whatever the count is.
            counts = "###.####" : counts4 = "n4"
            If f_count = "0" Then : count = "####" : countf = "#,###" : countn = "n0"
            ElseIf f_count = 1 Then : count = "####.#" : countf = "#,###.#" : countn = "n1"
            ElseIf f_count = 2 Then : count = "####.##" : countf = "#,###.##" : countn = "n2"
            ElseIf f_count = 3 Then : count = "####.###" : countf = "#,###.###" : countn = "n3"
            ElseIf f_count = 4 Then : count = "####.####" : countf = "#,###.####" : countn = "n4"
            ElseIf f_count = 5 Then : count = "####.#####" : countf = "#,###.#####" : countn = "n5"
            ElseIf f_count >= 6 Then : count = "####.######" : countf = "#,###.######" : countn = "n6"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4880")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing this option raises the decimal count to at least 3; assigning TextBox1 fires
    ''' TextBox1_TextChanged, which rebuilds the format strings for three places.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True And f_count < 3 Then
            TextBox1.Text = 3
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ComboBox3_SelectedIndexChanged: finds the row whose unite matches (trimmed text
    ''' plus one space) and shows its cname, again taking the last row when several match.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            strSQL2 = "select * from currency where unite= @unite  order by csymbol"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@unite", ComboBox1.Text.Trim & " ")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox3.Text = data_row2("cname")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4736")
        End Try
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged

    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton6.Checked = True And Val(TextBox1.Text.Trim) < 3 Then

        End If
    End Sub

    ''' <summary>
    ''' Copies the selected entry into TextBox4 and closes the list; this re-runs the TextBox4
    ''' lookup, which keeps the list hidden when that acom has exactly one exact match.
    ''' </summary>
    Private Sub ListBox4_DoubleClick(sender As Object, e As EventArgs) Handles ListBox4.DoubleClick
        Try
            TextBox4.Text = ListBox4.SelectedItem
            ListBox4.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4711")
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking forces RadioButton5 on before disabling both options, so a disabled RadioButton6
    ''' is never left selected.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.Checked = True Then
            RadioButton6.Enabled = True
            RadioButton5.Enabled = True
        Else
            RadioButton5.Checked = True
            RadioButton6.Enabled = False
            RadioButton5.Enabled = False
        End If
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged

    End Sub
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged

    End Sub

    ''' <summary>
    ''' Shows every aend='1' entry not marked cchek=2 in ListBox1, ordered by fraction instead of
    ''' aname, for browsing without typing.
    ''' </summary>
    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable where cchek <> 2 and aend='1' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                If kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                End If
            Else
                ListBox1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5373")
        End Try
    End Sub

    ''' <summary>
    ''' After a Yes/No confirmation, writes the TextBox6 value into trem61 of every treetable1 row
    ''' whose mchek is 1, 4 or 5. Button2 to Button4 repeat this for other columns and text boxes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Any answer other than Yes leaves before the query; Finally still runs and resets the
            ' cursor.
            If MessageBox.Show("هل تريد بالتأكيد تعديل نسبة ضريبة القيمة المضافة للاقرار الاول لجميع المواد هذا الأمر سيؤثر على مبالغ التحصيل الضريبي للفترة القادمة هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Rows are read first and then updated one at a time by serial, so each row costs one
            ' update_record3 call.
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i3 As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i3)

                ' Val takes the leading number of the text and gives 0 when there is none, so
                ' "15%" writes 15 and an empty box writes 0 to every row.
                update_record3("treetable1", "trem61", Val(TextBox6.Text.Trim), "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4834")
        Finally
            ' Finally restores the cursor even when the query or an update throws partway, which
            ' can leave earlier rows already changed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same bulk update as Button1_Click, writing the TextBox9 value into trem68.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If MessageBox.Show("هل تريد بالتأكيد تعديل نسبة ضريبة القيمة المضافة للاقرار الثاني لجميع المواد هذا الأمر سيؤثر على مبالغ التحصيل الضريبي للفترة القادمة هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i3 As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i3)

                update_record3("treetable1", "trem68", Val(TextBox9.Text.Trim), "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5095")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same bulk update as Button1_Click, writing the TextBox10 value into trem69.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            If MessageBox.Show("هل تريد بالتأكيد تعديل نسبة ضريبة القيمة المضافة للاقرار الثالث لجميع المواد هذا الأمر سيؤثر على مبالغ التحصيل الضريبي للفترة القادمة هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i3 As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i3)

                update_record3("treetable1", "trem69", Val(TextBox10.Text.Trim), "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5096")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same bulk update as Button1_Click, writing the TextBox11 value into trem70.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            If MessageBox.Show("هل تريد بالتأكيد تعديل نسبة ضريبة القيمة المضافة للاقرار الرابع لجميع المواد هذا الأمر سيؤثر على مبالغ التحصيل الضريبي للفترة القادمة هل انت متأكد؟ ", "تحذير", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            strSQL3 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i3 As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i3)

                update_record3("treetable1", "trem70", Val(TextBox11.Text.Trim), "serial", data_row3("serial"))
            Next
            MsgBox("لقد تمت عملية التعديل بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5097")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first item so that Enter has something to pick. With a single item the choice
    ''' is made at once: the list hides and the item goes to TextBox4, as a double-click would.
    ''' </summary>
    Private Sub ListBox4_Enter(sender As Object, e As EventArgs) Handles ListBox4.Enter
        If ListBox4.Items.Count >= 1 Then
            ListBox4.SetSelected(0, True)
            If ListBox4.Items.Count = 1 Then
                ListBox4.SetSelected(0, True)
                ListBox4.Visible = False
                TextBox4.Text = ListBox4.SelectedItem
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter reuses the double-click handler, passing the key arguments as plain EventArgs. Escape
    ''' hides the list and returns to TextBox4 with its text selected, for easy retyping.
    ''' </summary>
    Private Sub ListBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox4_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox4.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Fills ListBox4 with every aend='3' entry not marked cchek=2, ordered by fraction, so the
    ''' user can pick without typing.
    ''' </summary>
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Try
            ListBox4.Items.Clear()
            strSQL2 = "select * from treetable where cchek <> 2 and aend='3' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                If kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox4.Items.Add(data_row2("acom"))
                    Next
                    ListBox4.Visible = True
                    ListBox4.BringToFront()
                End If
            Else
                ListBox4.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4712")
        End Try
    End Sub
    ''' <summary>
    ''' Same full listing as Label21_Click, but for ListBox2.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Try
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable where cchek <> 2 and aend='1' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                If kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            Else
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A4713")
        End Try
    End Sub

    ''' <summary>
    ''' Same full aend='1' listing as Label21_Click, filling ListBox1.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from treetable where cchek <> 2 and aend='1' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                If kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                End If
            Else
                ListBox1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5000")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving, any value of 99 or less, including blank or non-numeric text read by Val as 0,
    ''' becomes 100; "99.5" is above 99 and stays.
    ''' </summary>
    Private Sub TextBox5_Leave(sender As Object, e As EventArgs) Handles TextBox5.Leave
        If Val(TextBox5.Text.Trim) <= 99 Then
            TextBox5.Text = 100
        End If
    End Sub

    ''' <summary>
    ''' Same two-step exact-then-substring autocomplete as TextBox4_TextChanged, but for aend='1'
    ''' entries and ListBox3.
    ''' </summary>
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        Try
            Dim sel4 As String = TextBox13.Text.Trim
            ListBox3.Items.Clear()
            If sel4 = "" Then
                ListBox3.Visible = False
                Return
            Else
                If sel4 <> "" Then
                    strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='1' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", sel4)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 = 0 Then
                        ListBox3.Visible = False
                        Return
                    End If
                    strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='1' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", sel4)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 0 Then
                        If kk2 >= 0 Then
                            For i As Integer = 0 To kk2
                                data_row2 = data_set2.Tables(0).Rows(i)
                                ListBox3.Items.Add(data_row2("acom"))
                            Next
                            ListBox3.Visible = True
                            ListBox3.BringToFront()
                        End If
                    Else
                        ListBox3.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5375")
        End Try
    End Sub
    ''' <summary>
    ''' Runs the lookup again when focus leaves TextBox13. If the substring search finds nothing,
    ''' the text is cleared and focus returns; otherwise the list opens and takes focus.
    ''' </summary>
    Private Sub TextBox13_Leave(sender As Object, e As EventArgs) Handles TextBox13.Leave
        Try
            ListBox3.Items.Clear()
            Dim sel4 As String = TextBox13.Text.Trim
            If sel4 = "" Then
                ListBox3.Visible = False
                Return
            End If
            strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", sel4)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' As in the TextChanged handler, exactly one exact match counts as a finished entry
            ' and the list stays closed.
            If kk2 = 0 Then
                ListBox3.Visible = False
                Return
            End If
            If sel4 <> "" Then
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", sel4)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    TextBox13.Focus()
                    TextBox13.SelectAll()
                    ListBox3.Visible = False
                    ' Clearing the text fires TextBox13_TextChanged with an empty value, which
                    ' also keeps ListBox3 hidden.
                    TextBox13.Text = ""
                ElseIf kk2 >= 0 Then
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox3.Items.Add(data_row2("acom"))
                    Next
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                    ListBox3.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador Soft - A5374")
        End Try
    End Sub
    ''' <summary>
    ''' Same keys as TextBox4_KeyPress: Enter moves into ListBox3, and Escape clears the text and
    ''' hides the list.
    ''' </summary>
    Private Sub TextBox13_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox13.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox3.Select()
            ListBox3.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            TextBox13.Text = ""
            ListBox3.Visible = False
        End If
    End Sub
End Class
