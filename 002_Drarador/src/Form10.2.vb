' Saves the file-options dialog and drives its account lookup boxes. The toolbar save handler
' checks one required field and asks for confirmation. It then copies the form's controls into
' shared settings variables, applying clamps and defaults, and writes them through three grouped
' update calls for the basics, basics1 and basics2 tables. After that it rebuilds the number
' format, updates the sys row and a per-user registry value, and closes the form. The lookup
' handlers share strSQL2, data_adapter2, data_set2 and kk2. Each runs an exact acom match first,
' and only when that does not return exactly one row runs a substring match that fills the paired
' list box.
Imports System.Data.SqlClient

Partial Public Class Form10
    Inherits Form

    ''' <summary>
    ''' Any exception from parsing, the update calls or the sys query shows the A1348 caption and
    ''' keeps the form open; variables assigned before the failure keep their new values.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' c stays 0 unless the sys query below returns exactly one row.
        Dim c As Integer
        Try

            ' Both checks come before any setting is assigned, so leaving here keeps the settings in
            ' memory as they are in the database.
            If TextBox3.Text.Trim = "" Then
                MsgBox("الرجاء تحديد حساب البضاعة والمخزون طرف الميزانية في خيارات الملف اولا", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox3.Select()
                TextBox3.Focus()
                Exit Sub
            End If

            ' Cancel or closing the box returns before any variable is assigned.
            If MessageBox.Show("هل تريد حفظ التعديلات ؟", "تنبيه",
             MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If

            If CheckBox2.Checked = False Then
                use_valid = 0
            Else
                use_valid = 1
            End If

            If CheckBox1.Checked = True Then
                aml = 1
            Else
                aml = 0
            End If

            If CheckBox4.Checked = True Then
                bas28 = 1
            Else
                bas28 = 0
            End If

            ' Clamps the decimal-place count to the range 0 to 6, for example "8" gives 6, "-2"
            ' gives 0, and non-numeric text gives Val 0 and so 0.
            If Val(TextBox1.Text.Trim) <= 0 Then
                f_count = 0
            ElseIf Val(TextBox1.Text.Trim) > 6 Then
                f_count = 6
            Else
                f_count = Val(TextBox1.Text.Trim)
            End If

            ' CheckBox5 and CheckBox6 map inversely, storing 0 when checked and 1 when cleared.
            If CheckBox5.Checked = True Then
                bas63 = 0
            Else
                bas63 = 1
            End If

            If CheckBox6.Checked = True Then
                bnshow = 0
            Else
                bnshow = 1
            End If

            ' If neither radio button is checked, bas565 keeps its previous value; bas191, bas649
            ' and bas738 below behave the same way.
            If RadioButton1.Checked = True Then
                bas565 = ""
            ElseIf RadioButton2.Checked = True Then
                bas565 = "1"
            End If

            If RadioButton6.Checked = True Then
                bas191 = "1"
            ElseIf RadioButton5.Checked = True Then
                bas191 = "2"
            End If

            If CheckBox7.Checked = True Then
                bas566 = "1"
            Else
                bas566 = ""
            End If

            bas42 = ComboBox3.Text.Trim
            bas159 = ComboBox1.Text.Trim
            ' In the .NET custom format the "/" is replaced by the current culture's date
            ' separator, so the stored text depends on regional settings.
            ffdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' Blank, zero or negative input falls back to 1, for example "" or "-3" both store 1;
            ' the four boxes below follow the same rule.
            If Val(TextBox2.Text.Trim) <= 0 Then
                bas444 = 1
            Else
                bas444 = Val(TextBox2.Text.Trim)
            End If

            If Val(TextBox18.Text.Trim) <= 0 Then
                bas781 = 1
            Else
                bas781 = Val(TextBox18.Text.Trim)
            End If

            If Val(TextBox19.Text.Trim) <= 0 Then
                bas782 = 1
            Else
                bas782 = Val(TextBox19.Text.Trim)
            End If

            If Val(TextBox20.Text.Trim) <= 0 Then
                bas783 = 1
            Else
                bas783 = Val(TextBox20.Text.Trim)
            End If

            If Val(TextBox21.Text.Trim) <= 0 Then
                bas784 = 1
            Else
                bas784 = Val(TextBox21.Text.Trim)
            End If

            bas578 = TextBox3.Text.Trim
            bas584 = TextBox4.Text.Trim

            ' Enforces a minimum of 100 and writes the corrected value back to the box, so "50"
            ' shows and saves as 100 while "250" stays 250.
            If Val(TextBox5.Text.Trim) <= 99 Then
                TextBox5.Text = 100
            Else
                TextBox5.Text = Val(TextBox5.Text.Trim)
            End If
            bas647 = Val(TextBox5.Text.Trim)

            If RadioButton3.Checked = True Then
                bas649 = ""
            ElseIf RadioButton4.Checked = True Then
                bas649 = "1"
            End If

            If CheckBox9.Checked = True Then
                bas408 = 1
            Else
                bas408 = 0
            End If

            If RadioButton8.Checked = True Then
                bas738 = "1"
            ElseIf RadioButton7.Checked = True Then
                bas738 = "2"
            End If

            bas419 = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            If CheckBox10.Checked = True Then
                bas618 = 1
            Else
                bas618 = 0
            End If

            ' A blank name falls back to the fixed default label; TextBox16 below follows the same
            ' rule.
            If TextBox15.Text.Trim = "" Then
                bas749 = "ضريبة التبغ"
            Else
                bas749 = TextBox15.Text.Trim
            End If
            bas619 = Val(TextBox7.Text.Trim)
            bas631 = TextBox8.Text.Trim


            If CheckBox11.Checked = True Then
                bas750 = 1
            Else
                bas750 = 0
            End If

            If TextBox16.Text.Trim = "" Then
                bas751 = "ضريبة خصم المنبع"
            Else
                bas751 = TextBox16.Text.Trim
            End If
            bas752 = Val(TextBox14.Text.Trim)
            bas753 = TextBox13.Text.Trim

            If CheckBox8.Checked = True Then
                bas653 = 1
            Else
                bas653 = 0
            End If

            bas654 = Val(TextBox6.Text.Trim)
            bas718 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            bas719 = Format(DateTimePicker4.Value, "yyyy/MM/dd")
            bas654 = Val(TextBox6.Text.Trim)
            bas721 = Format(DateTimePicker6.Value, "yyyy/MM/dd")
            bas722 = Format(DateTimePicker5.Value, "yyyy/MM/dd")
            bas720 = Val(TextBox9.Text.Trim)
            bas724 = Format(DateTimePicker8.Value, "yyyy/MM/dd")
            bas725 = Format(DateTimePicker7.Value, "yyyy/MM/dd")
            bas723 = Val(TextBox10.Text.Trim)
            bas727 = Format(DateTimePicker10.Value, "yyyy/MM/dd")
            bas728 = Format(DateTimePicker9.Value, "yyyy/MM/dd")
            bas726 = Val(TextBox11.Text.Trim)
            bas730 = TextBox12.Text.Trim
            bas786 = TextBox17.Text.Trim
            bas788 = L_bas788
            bas789 = TextBox22.Text.Trim

            ' Each call takes a table name followed by column-name and value pairs; rsushow,
            ' rsdshow, rssshow, bas1 and bas739 are written with whatever values they already
            ' hold, since this handler does not assign them.
            update_record("basics", "fdate", ffdate, "fraction", f_count, "aml", aml, "use_valid", use_valid, "bas1", bas1, "bas28", bas28, "bas42", bas42, "bas63", bas63, "bnshow", bnshow, "rsushow", rsushow, "rsdshow", rsdshow, "rssshow", rssshow, "bas159", bas159, "bas191", bas191)

            update_record1("basics1", "bas444", bas444, "bas565", bas565, "bas566", bas566, "bas578", bas578, "bas584", bas584, "bas647", bas647, "bas649", bas649, "bas653", bas653, "bas654", bas654, "bas408", bas408, "bas419", bas419, "bas618", bas618, "bas619", bas619, "bas631", bas631)

            update_record4("basics2", "bas718", bas718, "bas719", bas719, "bas720", bas720, "bas721", bas721, "bas722", bas722, "bas723", bas723, "bas724", bas724, "bas725", bas725, "bas726", bas726, "bas727", bas727, "bas728", bas728, "bas730", bas730, "bas738", bas738, "bas739", bas739, "bas749", bas749, "bas750", bas750, "bas751", bas751, "bas752", bas752, "bas753", bas753, "bas781", bas781, "bas782", bas782, "bas783", bas783, "bas784", bas784, "bas786", bas786, "bas788", bas788, "bas789", bas789)

            ' Picks a display format from the clamped count, so f_count 2 formats 1234.5 as
            ' "1,234.5"; values 4 to 6 leave count as it was.
            If f_count = 0 Then
                count = "##,###"
            ElseIf f_count = 1 Then
                count = "##,###.#"
            ElseIf f_count = 2 Then
                count = "##,###.##"
            ElseIf f_count = 3 Then
                count = "##,###.###"
            End If

            ' flat1 and flat2 are always set as opposites of each other.
            If CheckBox3.Checked = True Then
                flat1 = 1
                flat2 = 0
            Else
                flat1 = 0
                flat2 = 1
            End If

            ' Reads the sys rows flagged sys1 = 1 through the CSDD connection; kk1 is the last row
            ' index, so it is -1 when no row exists.
            strSQL1 = "select * from sys where sys1 = 1"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSDD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' Only a single matching row supplies the serial; with none or several, c remains 0
            ' when passed to update_record2.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                c = data_row1.Item("serial")
            End If

            ' SaveSetting stores flat1 in the current Windows user's registry area under the given
            ' application and section keys, so it outlives the database write.
            SaveSetting("Drarador2004", "Karim_Nader", "flat1", flat1)
            update_record2("sys", flat2, c)

            MsgBox("لقد تم تعديل خيارات الملف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' The form closes only after every write above has succeeded.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1348")
        End Try
    End Sub

    ''' <summary>
    ''' Turning CheckBox4 off disables both radio buttons and forces RadioButton1, so a save then
    ''' stores an empty bas565.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
        ElseIf CheckBox4.Checked = False Then
            RadioButton1.Enabled = False
            RadioButton1.Checked = True
            RadioButton2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On leaving the account box, an exact match is accepted silently, a partial match opens
    ''' ListBox2 for a choice, and text that matches nothing is cleared.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Try
            ListBox2.Items.Clear()
            Dim k1 As String
            k1 = TextBox3.Text.Trim
            If k1 = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            ' Only treetable rows with aend = '1' and cchek other than 2 are eligible; the
            ' parameter keeps the typed text out of the SQL string.
            strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' kk2 = 0 means exactly one exact match, so the text is kept; zero or several exact
            ' matches fall through to the substring search.
            If kk2 = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If

            If k1 <> "" Then
                ' Concatenating '%' on both sides in SQL turns the parameter into a contains
                ' search, so "12" matches any acom containing 12.
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' Clearing the text fires TextBox3_TextChanged, which sees an empty box and hides
                ' ListBox2 again.
                If kk2 < 0 Then
                    TextBox3.Focus()
                    TextBox3.SelectAll()
                    ListBox2.Visible = False
                    TextBox3.Text = ""


                ElseIf kk2 >= 0 Then
                    Dim i As Integer
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ' Moving focus into the list fires ListBox2_Enter, which preselects the first
                    ' item, or accepts it outright when it is the only one.
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4704")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every keystroke with the same two queries as the Leave handler, but neither clears
    ''' the text nor moves focus, so typing can continue while the list refreshes.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            Dim ab As String
            ab = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            If ab = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            If ab <> "" Then
                strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", ab)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' A unique exact match hides the suggestions without changing the text.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", ab)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 0 Then
                    If kk2 >= 0 Then
                        Dim i As Integer
                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2.Item("acom"))
                        Next
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    End If
                Else
                    ' No substring match just hides the list; clearing the box is left to
                    ' TextBox3_Leave.
                    ListBox2.Visible = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4703")
        End Try
    End Sub

    ''' <summary>
    ''' The TextBox8 and ListBox1 handlers repeat the TextBox3 and ListBox2 pattern over the same
    ''' aend = '1' accounts, differing only in controls and error captions.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            Dim k1 As String
            k1 = TextBox8.Text.Trim
            ListBox1.Items.Clear()
            If k1 = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If

            If k1 <> "" Then
                strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' A single exact match needs no suggestion list, so ListBox1 is hidden and the
                ' text is kept.
                If kk2 = 0 Then
                    ListBox1.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 0 Then
                    If kk2 >= 0 Then
                        Dim i As Integer
                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox1.Items.Add(data_row2.Item("acom"))
                        Next
                        ListBox1.Visible = True
                        ListBox1.BringToFront()
                    End If
                Else
                    ListBox1.Visible = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4999")
        End Try
    End Sub

    ''' <summary>
    ''' Leaving TextBox8 with text that matches no account clears it, which fires
    ''' TextBox8_TextChanged and hides ListBox1.
    ''' </summary>
    Private Sub TextBox8_Leave(sender As Object, e As EventArgs) Handles TextBox8.Leave
        Try
            ListBox1.Items.Clear()
            Dim k1 As String
            k1 = TextBox8.Text.Trim
            If k1 = "" Then
                ListBox1.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 = 0 Then
                ListBox1.Visible = False
                Exit Sub
            End If

            If k1 <> "" Then
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' No substring match means the text cannot be an eligible account, so focus
                ' returns to the box and the text is cleared.
                If kk2 < 0 Then
                    TextBox8.Focus()
                    TextBox8.SelectAll()
                    ListBox1.Visible = False
                    TextBox8.Text = ""


                ElseIf kk2 >= 0 Then
                    Dim i As Integer
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    ' Focusing ListBox1 triggers ListBox1_Enter, which preselects or auto-accepts
                    ' the first entry.
                    ListBox1.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5001")
        End Try
    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        ' Enter moves focus into the suggestion list, which triggers ListBox1_Enter and its
        ' first-item handling.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1.Select()
            ListBox1.Focus()
        End If
        ' Escape empties the box, and the resulting TextChanged run exits early on the empty text.
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox8.Text = ""
            ListBox1.Visible = False
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox3.Text = ""
            ListBox2.Visible = False
        End If
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' Assigning the chosen item fires TextBox3_TextChanged, whose exact-match query finds
            ' that single account and keeps ListBox2 hidden.
            TextBox3.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4102")
        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Entering the list selects the first item so Enter can confirm at once; a one-item list
        ' is accepted immediately and hidden without waiting for a key.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox3.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter reuses the double-click handler to copy the selection into TextBox3.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox2_DoubleClick(sender, e)
        End If
        ' Escape closes the list without changing TextBox3 and selects its text for retyping.
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Try
            ' Copying the item fires TextBox8_TextChanged, which finds the exact match and leaves
            ' ListBox1 hidden.
            TextBox8.Text = ListBox1.SelectedItem
            ListBox1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5002")
        End Try
    End Sub

    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        ' As in ListBox2_Enter, a single suggestion is taken automatically as soon as the list
        ' gains focus.
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox8.Text = ListBox1.SelectedItem
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter confirms through ListBox1_DoubleClick, and Escape returns to TextBox8 with its text
    ''' selected.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox8.Focus()
            TextBox8.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same exact-then-substring lookup as TextBox3_Leave, but over accounts with aend = '3' and
    ''' filling ListBox4; with no TextChanged handler here, suggestions appear only when the box
    ''' loses focus.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        Try
            ListBox4.Items.Clear()
            Dim k1 As String
            k1 = TextBox4.Text.Trim
            If k1 = "" Then
                ListBox4.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom = @acom AND cchek <> 2 and aend='3' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' One exact match leaves the typed text in place and hides ListBox4.
            If kk2 = 0 Then
                ListBox4.Visible = False
                Exit Sub
            End If

            If k1 <> "" Then
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 and aend='3' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", k1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' Text with no substring match is cleared and focus returns to TextBox4 for
                ' another entry.
                If kk2 < 0 Then
                    TextBox4.Focus()
                    TextBox4.SelectAll()
                    ListBox4.Visible = False
                    TextBox4.Text = ""


                ElseIf kk2 >= 0 Then
                    Dim i As Integer
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox4.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox4.Visible = True
                    ListBox4.BringToFront()
                    ' Focus moves into ListBox4 so the user can pick from the suggestions with the
                    ' keyboard.
                    ListBox4.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4710")
        End Try
    End Sub

End Class
