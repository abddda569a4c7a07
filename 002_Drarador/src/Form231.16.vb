' Part of Form231 that builds the form's screen when Process1 exits, keeps two pairs of lookup
' combo boxes filled from SQL Server tables, and saves the active tab page when Process2 exits.
' Process1_Exited runs the loading steps in a fixed order. It calls lode_Branch to fill ComboBox13
' and ComboBox14 from drarador026, then fills ComboBox11 and ComboBox12 from the libraa13 rows
' whose taa03 equals bas245. The two SelectedIndexChanged handlers keep ComboBox11 and ComboBox12
' in step by looking up the partner value, and both honour a one-shot doocom1 skip.
' Process2_Exited checks umata and the service-item account, then calls save_stor, save_grop or
' save_mat by tab page. The libraa13 and lib_ph queries share the fields data_adapter2, data_set2,
' kk2 and data_row2, so each query overwrites what the previous one left there.
Imports System.Data.SqlClient

Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBox13 with every taa01 and ComboBox14 with every taa02 of drarador026, one entry
    ''' per row so the two lists stay index-paired, and selects the row whose taa01 equals bas245.
    ''' Clearing first lets it run again without doubling the lists.
    ''' </summary>
    Public Sub lode_Branch()
        Try
            ComboBox13.Items.Clear()
            ComboBox14.Items.Clear()
            Dim nn As String
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول  0
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13) 'عباره عن جدول وهمي استدعاء 
            ' kk13 is the last row index; with no rows it is -1 and the loop body never runs.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ComboBox13.Items.Add(data_row13.Item("taa01"))
                ComboBox14.Items.Add(data_row13.Item("taa02"))
                ' When several rows have bas245 as taa01, the last one's taa02 wins; when none
                ' does, nn stays Nothing and ComboBox14 ends up with empty text.
                If data_row13.Item("taa01") = bas245 Then
                    nn = data_row13.Item("taa02")
                End If
            Next
            ' VB string comparison treats Nothing as equal to an empty string, so a Nothing bas245
            ' also takes the Else branch and selects the first row.
            If bas245 <> "" Then
                ComboBox13.Text = bas245
                ComboBox14.Text = nn
            Else
                ' An empty drarador026 makes Items(0) throw, which shows as the A4777 message.
                ComboBox13.Text = ComboBox13.Items(0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4777")
        End Try
    End Sub


    ''' <summary>
    ''' Runs the form's load sequence when Process1 raises Exited. Any exception jumps to the A1420
    ''' message, so every step after the failing one is skipped, including the resets of lodd_tre
    ''' and ProgressBar1 near the end.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.BackColor = Color.FromArgb(255, 216, 228, 248)
            ToolStripLabel1.Text = comp_name
            ' Records the open event; the two time arguments are the same moment in 12-hour and
            ' 24-hour form, e.g. 14:05 gives "02:05 PM" under an English culture and "14:05".
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            If ttranim1 = "rr" Then
                TreeView1.RightToLeft = RightToLeft.No
                TreeView1.RightToLeftLayout = False
            End If
            ' lodd_tre stays 1 while the tree, store, unit and branch loaders below run and goes
            ' back to 0 only after ToolStripButton1_Click.
            lodd_tre = 1
            ' Only 0 and 1 are handled; any other bas28 leaves these controls as the designer set
            ' them, and Label89's caption changes only for 1.
            If bas28 = 0 Then
                Label172.Visible = False
                ComboBox8.Visible = False
                Label106.Visible = False
                ComboBox10.Visible = False
                Label108.Visible = False
                TextBox28.Visible = False
                Label110.Visible = False
                TextBox29.Visible = False
            ElseIf bas28 = 1 Then
                Label172.Visible = True
                ComboBox8.Visible = True
                Label89.Text = "الوحدة الحسابية"
                Label106.Visible = True
                ComboBox10.Visible = True
                Label108.Visible = True
                TextBox28.Visible = True
                Label110.Visible = True
                TextBox29.Visible = True
            End If
            ' ProgressBar1 goes to 0, then to 40 after the tree, store and la_aco loads, then back
            ' to 0 once loading ends.
            ProgressBar1.Value = 0
            lode_tree()
            lode_stor()
            la_aco()
            ComboBox5.Text = "كل المستودعات"
            ComboBox2.Text = "عرض الكل"
            ProgressBar1.Value = 40
            unites_in()
            ' The item page's kind and units as New (new_mat) sets them, for an item typed and saved without New.
            new_unites()
            RadioButton1.Checked = True

            ' Arabic (1) and Kurdish (3) share one layout. ComboBox13 (the taa01 list) and
            ' ComboBox14 (the taa02 list) swap with the columns, and lode_Branch fills both, so
            ' whichever is shown is current.
            If close_lan = "1" Or close_lan = "3" Then ' اذا كانت اللغة عربي 
                Column34.Visible = True
                Column38.Visible = False
                Column32.Visible = True
                Column37.Visible = False
                ComboBox13.Visible = True
                ComboBox14.Visible = False
            ElseIf close_lan = "2" Then ' اذا كانت اللغة انكليزي
                Column34.Visible = False
                Column38.Visible = True
                Column32.Visible = False
                Column37.Visible = True
                ComboBox13.Visible = False
                ComboBox14.Visible = True
            End If
            lode_Branch()
            ' ce_ent is 0 only while the 50 blank rows are added, and is back to 1 before the rows
            ' are coloured and numbered.
            ce_ent = 0
            DataGridView2.Rows.Add(50)
            ce_ent = 1
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows2(DataGridView2)
            ' Runs the toolbar button's handler with this event's sender and e, as Process2_Exited
            ' also does after a store save.
            ToolStripButton1_Click(sender, e)
            ' This tests ttranim, a different field from the ttranim1 used for the tree above.
            If ttranim = "rr" Then
                Label123.Visible = True
                TextBox33.Visible = True
            Else
                Label123.Visible = False
                TextBox33.Visible = False
            End If
            ProgressBar1.Value = 0
            lodd_tre = 0

            ' This local hides the field d for the rest of this block.
            Dim d As String
            ComboBox11.Items.Clear()
            ComboBox12.Items.Clear()

            ' If(bas245, "") sends an empty string when bas245 is Nothing, so the parameter always
            ' has a value and then matches rows whose taa03 is empty.
            strSQL2 = "select * from libraa13 where taa03 = @taa03 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول 
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(bas245, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2) 'عباره عن جدول وهمي استدعاء 
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' A taa02 is skipped when ComboBox11 already holds it, whatever the row order. Rows
            ' A, A, B, A give A, B. ComboBox11 and ComboBox12 get one entry per
            ' kept row, so their indexes stay paired.
            For s As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(s)
                d = data_row2.Item("taa02")
                If Not ComboBox11.Items.Contains(d) Then
                    ComboBox11.Items.Add(d)
                    ComboBox12.Items.Add(data_row2.Item("taa06"))
                End If
            Next

            ' As with bas28, only 0 and 1 change visibility.
            If bas16 = 0 Then
                Label124.Visible = False
                Label129.Visible = False
                Label135.Visible = False
                Label134.Visible = False
                ComboBox11.Visible = False
                ComboBox12.Visible = False
            ElseIf bas16 = 1 Then
                Label124.Visible = True
                Label129.Visible = True
                Label135.Visible = True
                Label134.Visible = True
                ComboBox11.Visible = True
                ComboBox12.Visible = True
            End If

            DataGridView5.Rows.Add(50)
            AutoNumberDataGridRows2(DataGridView5)
            coloring_rows_DataGridView(DataGridView5)
            mtgg = -1

            If bas653 = "1" Then
                Label147.Visible = True
                TextBox38.Visible = True
                ComboBox15.Visible = True
                ' Items(0) throws when ComboBox15 has no items, ending the load with the A1420
                ' message; this is the last step, so no later step is lost.
                ComboBox15.Text = ComboBox15.Items(0)
                TextBox38.Text = bas654
                Label154.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1420")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps ComboBox12 and Label134 in step with a chosen ComboBox11 value by looking up its
    ''' libraa13 row under the same taa03 filter used to fill the lists. A doocom1 of 1 swallows
    ''' exactly one change and resets itself, so whoever sets it can change the selection without a
    ''' lookup.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged
        Try
            If doocom1 = 1 Then
                doocom1 = 0
                Exit Sub
            End If
            strSQL2 = "select * from libraa13 where taa02 = @taa02 and taa03 = @taa03 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول 
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox11.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(bas245, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2) 'عباره عن جدول وهمي استدعاء 
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Only an exact single match is applied: kk2 is -1 for no rows and 1 or more for
            ' several rows, and both leave ComboBox12 and Label134 unchanged.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting ComboBox12.Text to one of its items can change its selection and so
                ' raise ComboBox12_SelectedIndexChanged, which looks the pair up from the other
                ' side.
                ComboBox12.Text = data_row2.Item("taa06")
                Label134.Text = data_row2.Item("taa04")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4156")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of ComboBox11_SelectedIndexChanged: looks up by taa06 and fills ComboBox11 and
    ''' Label134, with the same doocom1 skip and the same single-match rule.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        Try
            If doocom1 = 1 Then
                doocom1 = 0
                Exit Sub
            End If
            strSQL2 = "select * from libraa13 where taa06 = @taa06 and taa03 = @taa03 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD) ' SqlCommand الاتصال بقاعده البيانات واستدعاء جميع البيانات  في جدول 
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox12.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", If(bas245, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2) 'عباره عن جدول وهمي استدعاء 
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox11.Text = data_row2.Item("taa02")
                Label134.Text = data_row2.Item("taa04")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the record for the tab page picked below once Process2 exits, after checking umata
    ''' and, for a service item, the revenue account name. Every Exit Sub inside the outer Try still
    ''' runs its Finally block.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
            ' With umata 0, each of the three languages stops here; a close_lan outside 1 to 3
            ' skips the permission check entirely.
            If close_lan = "1" Then 'اللغة  العربية 
                If umata = 0 Then
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then ' اللغة الانكليزية 
                If umata = 0 Then
                    MsgBox("Sorry you do not have permission save", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    Exit Sub
                End If
            ElseIf close_lan = "3" Then ' اللغة الكردية
                If umata = 0 Then
                    MsgBox("عذراً أنت لاتملك صلاحية الاضافة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            End If

            ' For a close_lan outside 1 to 3 the save is still refused, just without a message.
            If RadioButton3.Checked = True And TextBox4.Text.Trim = "" Then
                If close_lan = "1" Then 'اللغة العربية 
                    MsgBox("الرجاء ادخال اسم حساب ايرادات للمادة الخدمية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then 'اللغة الانكليزية 
                    MsgBox("Please enter revenues account  name for item", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "3" Then ' اللغة الكردية
                    MsgBox("الرجاء ادخال اسم حساب الايرادات للمادة الخدمية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            ' Each test calls Focus, which tries to move input focus to that page and returns True
            ' only if it succeeds. A page that is not shown cannot take focus, so the first shown
            ' page in this order picks the branch. A focused TabPage7 saves nothing.
            If TabPage7.Focus Then
            ElseIf TabPage1.Focus Then
                ' Cancelling the confirmation leaves the save undone; a close_lan outside 1 to 3
                ' saves without asking.
                If close_lan = "1" Then
                    If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then : Exit Sub : End If
                ElseIf close_lan = "2" Then
                    If MessageBox.Show("Do you want to save the information certainly", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then : Exit Sub : End If
                ElseIf close_lan = "3" Then
                    If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then : Exit Sub : End If
                End If
                Try
                    ' An empty TextBox5 ends the save silently; otherwise a blank TextBox26 takes
                    ' TextBox5's trimmed value before save_stor runs, and then TabPage2_Click and
                    ' ToolStripButton1_Click are run.
                    If TextBox5.Text.Trim = "" Then : Exit Sub : End If : If TextBox26.Text.Trim = "" Then : TextBox26.Text = TextBox5.Text.Trim : End If : save_stor() : TabPage2_Click(sender, e)
                    ToolStripButton1_Click(sender, e)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1638")
                End Try
            ElseIf TabPage2.Focus Then
                Try : save_grop() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1651") : End Try
            ElseIf TabPage3.Focus Or TabPage9.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1655") : End Try
            ElseIf TabPage5.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1659") : End Try
            ElseIf TabPage4.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1660") : End Try
            ElseIf TabPage6.Focus Then
                Try
                    save_mat()
                    ' After save_mat, the picture is reloaded from lib_ph by TextBox19's trimmed
                    ' text.
                    strSQL2 = "select * from lib_ph where txt = @txt "
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@txt", TextBox19.Text.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    Dim od As Integer = data_set2.Tables(0).Rows.Count - 1
                    ' Exactly one row shows its stored photo; none or several fall back to wph.jpg
                    ' under pp1, and if that file cannot be loaded the current picture stays.
                    If od = 0 Then
                        ' A DBNull photo fails this cast and ends in the A1661 message.
                        Dim by() As Byte = DirectCast(data_set2.Tables(0).Rows(od).Item("photo"), Byte())
                        ' ms is left open because an Image made by FromStream needs its stream for
                        ' as long as the image lives.
                        Dim ms As New IO.MemoryStream(by)
                        Dim oldImg As System.Drawing.Image = PictureBox3.Image
                        PictureBox3.Image = System.Drawing.Image.FromStream(ms)
                        ' The old image is disposed only after the new one is assigned, so
                        ' PictureBox3 never holds a disposed image.
                        If oldImg IsNot Nothing Then oldImg.Dispose()
                    Else
                        Try
                            Dim yt As String = pp1 & "wph.jpg"
                            Dim oldImg As System.Drawing.Image = PictureBox3.Image
                            ' Image.FromFile keeps wph.jpg open until this image is disposed,
                            ' which happens when either branch replaces it.
                            PictureBox3.Image = System.Drawing.Image.FromFile(yt)
                            If oldImg IsNot Nothing Then oldImg.Dispose()
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1661")
                End Try
            ElseIf TabPage8.Focus Then
                Try : save_mat() : Catch ex As Exception : MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1660") : End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1650")
        Finally
            ' Runs on every path, including the early Exit Sub returns, so the wait cursor never
            ' stays after this handler ends.
            ProgressBar1.Value = 0
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
