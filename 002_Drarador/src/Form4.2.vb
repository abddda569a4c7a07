' Drives an entry form that starts a new record numbered one past the last row of drarador018,
' fills store and account combo boxes from the database, and lets the user find an item by typing
' part of its name. Loading runs the reset handler, which also rebuilds a striped, numbered grid
' of 301 empty rows. An item can be picked by typing, by leaving the search box or by
' double-clicking the suggestion list. The last two of these load the item's units and call coustt
' with the picked date. Every query reuses the same shared adapter, dataset, row and count
' variables, so each query overwrites the previous result. Saving checks the required fields and
' then branches on the boi flag that the reset handler sets.
Imports System.Data.SqlClient
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives both toolstrips the same professional renderer colour table, then calls the reset
    ''' handler directly so the form opens ready for a new record.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)

        Call ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Replaces every grid row with 301 empty rows, because the loop runs from 0 to 300 inclusive.
    ''' Striping and numbering come afterwards because both walk whatever rows exist at that moment.
    ''' </summary>
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
        For I = 0 To 300
            DataGridView1.Rows.Add()
        Next
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    ''' <summary>
    ''' mo flips after every row, so rows 0, 2 and 4 get the light yellow and rows 1, 3 and 5 get
    ''' ivory. An exception is shown in a message box instead of being propagated.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim mo As Integer
        Try
            For I = 0 To dgv.Rows.Count() - 1
                If I = 0 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 160)
                    mo = 1
                ElseIf mo = 1 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.Ivory
                    mo = 0
                Else
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 160)
                    mo = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1131")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1-based numbers into the row headers and skips any new-row placeholder, so the 301
    ''' rows added by cler_datagrid are numbered 1 to 301.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim num As Integer = 1
            Dim dgvr As DataGridViewRow
            For Each dgvr In dgv.Rows
                If Not dgvr.IsNewRow Then
                    dgvr.HeaderCell.Value = num.ToString()
                    num += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1132")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a new record. The table is read ordered by taa01, so its last row holds
    ''' the highest taa01, and one more than that becomes the proposed number. For example, if the
    ''' last taa01 is 41, the box shows 42. The store and account texts of that row become the
    ''' defaults, so a new record starts with the previous record's choices.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try

            doo1 = 1


            ToolStripLabel3.Text = user_name


            strSQL2 = "select * from drarador018 order by taa01 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim nuu As Integer
            Dim ty As String
            Dim inm As String
            Dim bao As String
            Dim aname As String
            Dim bname As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)

                nuu = CInt(data_row2("taa01"))
                nuu += 1
                ty = data_row2("taa11")
                inm = data_row2("taa12")

                bao = data_row2("taa20")
                aname = data_row2("taa21")
                bname = data_row2("taa22")
            Else
                ' An empty table starts numbering at 1 with blank defaults.
                nuu = 1
                ty = ""
                inm = ""

                bao = ""
                aname = ""
                bname = ""
            End If

            ' The proposed number is also copied to bba, and boi is set to "n". The save handler
            ' reads both values to choose its path.
            ToolStripTextBox1.Text = nuu
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False

            Call cler_datagrid()
            DomainUpDown1.Text = 1

            TextBox1.Text = ""
            ListBox11.Items.Clear()
            ListBox11.Visible = False

            ComboBox5.Items.Clear()
            ComboBox5.Text = ""

            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox3.Text = ""
            DateTimePicker1.Value = Now

            Label22.Text = 0
            Label15.Text = 0
            Label7.Text = 0
            Label14.Text = 0
            Label10.Text = 0
            Label12.Text = 0
            Label17.Text = 0
            Label16.Text = 0

            ' Both store boxes receive the same names, ordered by sdef descending. kk2 is the last
            ' index, so with no rows it is -1 and the loop body never runs.
            strSQL2 = "select * from stores1 order by sdef DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            For ii = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ComboBox1.Items.Add(data_row2("sname"))
                ComboBox2.Items.Add(data_row2("sname"))
            Next ii

            ComboBox7.Items.Clear()
            ComboBox3.Items.Clear()

            ' Accounts with aend '3' and cchek 0 fill both ComboBox7 and ComboBox3. Those with
            ' aend '1' fill ComboBox4. Both lists are in fraction order.
            strSQL3 = "select * from treetable where aend = '3' AND cchek = 0  order by fraction "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(ii)
                ComboBox7.Items.Add(data_row3("acom"))
                ComboBox3.Items.Add(data_row3("acom"))
            Next ii

            ComboBox4.Items.Clear()

            strSQL3 = "select * from treetable where aend = '1' AND cchek = 0  order by fraction "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(ii)
                ComboBox4.Items.Add(data_row3("acom"))

            Next ii

            ComboBox19.Items.Clear()

            strSQL2 = "select * from mklfa order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For ii = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' The blank first entry is added only inside the loop, so ComboBox19 gets an empty
                ' choice only when mklfa has at least one row.
                If ii = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next ii

            ' The defaults read at the top are applied only after all the lists have been cleared
            ' and refilled.
            ComboBox1.Text = ty
            ComboBox2.Text = inm

            ComboBox7.Text = bao
            ComboBox4.Text = aname
            ComboBox3.Text = bname

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2842")
        End Try
    End Sub
    ''' <summary>
    ''' On each text change, the handler first looks for an active item (mchek = 1) whose mcom
    ''' equals the trimmed text. An exact match hides the suggestion list and stops. Otherwise a
    ''' parameterised LIKE search with the text wrapped in % lists every active item whose mcom
    ''' contains it. For example, typing "bolt" lists every active mcom containing "bolt".
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            ListBox11.Items.Clear()
            Dim yuu As String
            yuu = TextBox1.Text.Trim
            strSQL2 = "select * from treetable1 where mcom = @mcom and mchek = 1 order by mname"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", yuu)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                ListBox11.Visible = False
                Exit Sub
            Else
                strSQL2 = "select * from treetable1 where mcom like '%' + @mcom + '%' and mchek = 1 order by mname"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", yuu)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' With no partial match the list stays hidden. One match or several matches fill
                ' and show the list the same way.
                If kk2 < 0 Then
                    ListBox11.Visible = False
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox11.Items.Add(data_row2("mcom"))
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                ElseIf kk2 > 0 Then
                    For ii = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(ii)
                        ListBox11.Items.Add(data_row2("mcom"))

                    Next ii
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2839")
        End Try
    End Sub
    ''' <summary>
    ''' Escape clears the search box, hides the suggestions and keeps focus in the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox1.Text = ""
            ListBox11.Visible = False
            TextBox1.Select()
            TextBox1.Focus()
            Exit Sub
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox11.Select()
            ListBox11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves the search box, the item is resolved by a partial match on the trimmed
    ''' text. An empty box only hides the list.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            Dim yuu As String
            Dim doo As String
            ' The picker date is formatted as "yyyy/MM/dd" up front and is passed to coustt when
            ' exactly one item matches.
            doo = Format(CDate(DateTimePicker1.Value), "yyyy/MM/dd")
            If TextBox1.Text = "" Then
                ListBox11.Visible = False
                Exit Sub
            End If

            ListBox11.Items.Clear()
            yuu = TextBox1.Text.Trim
            strSQL2 = "select * from treetable1 where mcom like '%' + @mcom + '%' and mchek = 1 order by mname"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", yuu)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' With no match the text is cleared. With exactly one match the text becomes the full
            ' mcom, ComboBox5 gets unite1 to unite3 with unite1 shown, and coustt runs.
            If kk2 < 0 Then
                ListBox11.Visible = False
                TextBox1.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox1.Text = data_row2("mcom")

                ListBox11.Visible = False

                ComboBox5.Items.Clear()
                ComboBox5.Items.Add(data_row2("unite1"))
                ComboBox5.Items.Add(data_row2("unite2"))
                ComboBox5.Items.Add(data_row2("unite3"))
                ComboBox5.Text = data_row2("unite1")

                Call coustt(doo)

            ElseIf kk2 > 0 Then
                For ii = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ii)
                    ListBox11.Items.Add(data_row2("mcom"))
                Next ii
                ListBox11.Visible = True
                ListBox11.BringToFront()

                ListBox11.Select()
                ListBox11.Focus()
                ListBox11.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2840")
        End Try
    End Sub

    ''' <summary>
    ''' Setting TextBox1.Text raises TextChanged first, which finds the exact match and hides the
    ''' list. The lookup below then overwrites the shared query variables. If the exact mcom is
    ''' found, the units of its last matching row fill ComboBox5 and coustt runs with the picker
    ''' date, as in the single-match case of TextBox1_Leave.
    ''' </summary>
    Private Sub ListBox11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox11.DoubleClick
        Try
            Dim yuu As String
            Dim doo As String
            doo = Format(CDate(DateTimePicker1.Value), "yyyy/MM/dd")
            TextBox1.Text = ListBox11.SelectedItem
            ListBox11.Visible = False

            ComboBox5.Items.Clear()

            yuu = TextBox1.Text.Trim
            strSQL2 = "select * from treetable1 where mcom = @mcom and mchek = 1 order by mname"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", yuu)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ComboBox5.Items.Add(data_row2("unite1"))
                ComboBox5.Items.Add(data_row2("unite2"))
                ComboBox5.Items.Add(data_row2("unite3"))
                ComboBox5.Text = data_row2("unite1")

                Call coustt(doo)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2841")
        End Try
    End Sub

    ''' <summary>
    ''' Entering a non-empty list selects its first entry, so a keyboard user starts on a real item.
    ''' </summary>
    Private Sub ListBox11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox11.Enter
        If ListBox11.Items.Count >= 1 Then
            ListBox11.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Entering a cell stamps the first column of the current row with the current date and time if
    ''' that cell is still empty. If reading CurrentRow throws, row 0 is used instead.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Dim currentRowIndex As Integer
        Try
            currentRowIndex = DataGridView1.CurrentRow.Index
        Catch ex As Exception
            currentRowIndex = 0
        End Try
        If DataGridView1(0, currentRowIndex).Value = Nothing Then
            DataGridView1(0, currentRowIndex).Value = Date.Now
        End If
    End Sub
    ''' <summary>
    ''' Nothing happens unless the user answers OK. The required fields are checked in a fixed
    ''' order: the item text, then ComboBox1, ComboBox2, ComboBox7, ComboBox4 and ComboBox3. The
    ''' first empty one gets a message and focus, and the save ends there.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            Dim result As DialogResult
            result = MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            If result = DialogResult.OK Then
                If TextBox1.Text.Trim = "" Then
                    MsgBox("يرجى ادخال اسم اسم مادة للتكليف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox1.Focus()
                    Exit Sub
                End If

                If ComboBox1.Text.Trim = "" Then
                    MsgBox("يرجى اختيار مستودع الاخراج", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ComboBox1.Focus()
                    Exit Sub
                End If

                If ComboBox2.Text.Trim = "" Then
                    MsgBox("يرجى اختيار مستودع الادخال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ComboBox2.Focus()
                    Exit Sub
                End If


                If ComboBox7.Text.Trim = "" Then
                    MsgBox("يرجى اختيار حساب إخراج المواد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ComboBox7.Focus()
                    Exit Sub
                End If

                If ComboBox4.Text.Trim = "" Then
                    MsgBox("يرجى اختيار حساب تكليف المواد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ComboBox4.Focus()
                    Exit Sub
                End If

                If ComboBox3.Text.Trim = "" Then
                    MsgBox("يرجى اختيار حساب ادخال المواد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ComboBox3.Focus()
                    Exit Sub
                End If

                Call mklfa()

                ' EndEdit commits any cell still being edited so its value is in the grid before
                ' lap_datagridveiw1 reads it.
                DataGridView1.EndEdit()
                Call lap_datagridveiw1()
                ' dtt1 is set to the picker date as "yyyy/MM/dd" before either save path runs.
                dtt1 = Format(CDate(DateTimePicker1.Value), "yyyy/MM/dd")
                ' With boi "n", saave runs and the form is reset with the next number. With boi
                ' "o", updatee receives bba unless bba is 0, in which case the handler exits
                ' without saving. Any other boi value does nothing.
                If boi = "n" Then
                    saave()
                    Call ToolStripButton1_Click(sender, e)
                ElseIf boi = "o" Then
                    If bba = 0 Then
                        Exit Sub
                    Else
                        updatee(bba)
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2843")
        End Try

    End Sub


End Class
