' Shows a ledger-style statement in DataGridView1 for the account typed in TextBox1 over the range
' set by the two date pickers, and opens the source document of a chosen row. Process1_Exited is
' the central refresh, reached from ToolStripButton1 and from Enter on the radio buttons; it
' stores normalised dates in the shared strtdate/enddate, sets the title and vew_ch filter, then
' hands off to new_acounts before colouring and numbering the rows. MouseUp parses the clicked row
' into the fields mhm2 and mhm1, which ToolStripMenuItem3_Click then reads, so that order of calls
' must hold. Small SQL helpers delete, insert and update rows through fresh connections.
Imports System.Data.SqlClient

Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Check filter chosen in Process1_Exited from ComboBox6: "2", "1" or an empty string.
    ''' </summary>
    Dim vew_ch As String
    Dim cdat As String
    Dim camount As String
    Dim enddate As String
    Dim kl As Integer
    Dim tab_n As String
    ''' <summary>
    ''' mhm holds the clicked row's Column14 text; mhm2 and mhm1 are its parts before and after the
    ''' last space, and kindd1 is the row's Column5 value.
    ''' </summary>
    Dim mhm, mhm1, mhm2, kindd1 As String
    Dim kind_show As Integer

    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Empties the named table on the CSUD connection. Open runs before the Try, so a connection
    ''' failure propagates to the caller instead of showing the message box.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim conn As SqlConnection
        conn = oCmd.Connection
        conn.Open()
        Dim sSQL As String
        sSQL = "delete from " & table_name
        Try
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            conn.Close()
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Main refresh. It rebuilds the grid from scratch on each call, and the Finally block always
    ''' resets the progress bar and cursor, even after an early exit.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Try

            ' An empty account hides the lookup list and leaves the existing grid rows untouched,
            ' because the exit comes before Rows.Clear.
            If TextBox1.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            DataGridView1.Rows.Clear()

            rer = -1
            ' For these bas84 values the picker values are formatted directly. For "6" and "0" the
            ' displayed text is used instead, and when it is day-first with a slash at index 2 it
            ' is rebuilt as year/month/day, e.g. "DD/MM/YYYY" gives "YYYY/MM/DD". Any other bas84
            ' value leaves strtdate and enddate as they were.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                strtdate = DateTimePicker1.Text.ToString
                enddate = DateTimePicker2.Text.ToString
                If strtdate.Substring(2, 1).ToString = "/" Then
                    Dim d1, m, y, d2 As String
                    d1 = strtdate.Substring(0, 2).ToString
                    m = strtdate.Substring(3, 2).ToString
                    y = strtdate.Substring(6, 4).ToString
                    strtdate = y & "/" & m & "/" & d1
                    d2 = enddate.Substring(0, 2).ToString
                    m = enddate.Substring(3, 2).ToString
                    y = enddate.Substring(6, 4).ToString
                    enddate = y & "/" & m & "/" & d2
                End If
            End If

            Dim i As Integer
            For i = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemChecked(0) = True Then
                    kind_show = 0
                Else
                    kind_show = 1
                End If

                If CheckedListBox1.GetItemChecked(1) = True Then
                    kind_show = 2
                Else
                    kind_show = 3
                End If

                If CheckedListBox1.GetItemChecked(2) = True Then
                    kind_show = 4
                Else
                    kind_show = 5
                End If

                If CheckedListBox1.GetItemChecked(3) = True Then
                    kind_show = 6
                Else
                    kind_show = 7
                End If

                If CheckedListBox1.GetItemChecked(4) = True Then
                    kind_show = 8
                Else
                    kind_show = 9
                End If

                If CheckedListBox1.GetItemChecked(5) = True Then
                    kind_show = 10
                Else
                    kind_show = 11
                End If

                If CheckedListBox1.GetItemChecked(6) = True Then
                    kind_show = 12
                Else
                    kind_show = 13
                End If

                If CheckedListBox1.GetItemChecked(7) = True Then
                    kind_show = 14
                Else
                    kind_show = 15
                End If

                If CheckedListBox1.GetItemChecked(8) = True Then
                    kind_show = 16
                Else
                    kind_show = 17
                End If

                If CheckedListBox1.GetItemChecked(9) = True Then
                    kind_show = 18
                Else
                    kind_show = 19
                End If


                If CheckedListBox1.GetItemChecked(10) = True Then
                    kind_show = 20
                Else
                    kind_show = 21
                End If


                If CheckedListBox1.GetItemChecked(11) = True Then
                    kind_show = 22
                Else
                    kind_show = 23
                End If


                If CheckedListBox1.GetItemChecked(12) = True Then
                    kind_show = 24
                Else
                    kind_show = 25
                End If
            Next

            Me.Cursor = Cursors.WaitCursor

            ' Both the Arabic and English labels of each option are accepted. If the text matches
            ' none of them, vew_ch keeps its value from the previous refresh.
            If ComboBox6.Text = "عرض الكل" Or ComboBox6.Text = "View all" Then
                vew_ch = "2"
            ElseIf ComboBox6.Text = "المدقق" Or ComboBox6.Text = "Checker" Then
                vew_ch = "1"
            ElseIf ComboBox6.Text = "غير المدقق" Or ComboBox6.Text = "Unchecked" Then
                vew_ch = ""
            End If

            ' tb_book selects the mode. In mode 2 the account is passed to update_record and
            ' stored in tb_acou before the title is set. In mode 1 chek_acounts runs only when
            ' CheckBox4 is ticked. close_lan "1" or "3" gives an Arabic title and "2" an English
            ' one; other values leave the title unchanged.
            If tb_book = 2 Then
                update_record("basics", TextBox1.Text.Trim)
                tb_acou = TextBox1.Text.Trim
                If close_lan = "1" Or close_lan = "3" Then
                    Me.Text = " يومية الصندوق للحساب " & TextBox1.Text.Trim
                ElseIf close_lan = "2" Then
                    Me.Text = "Cash ledger account " & TextBox1.Text.Trim
                End If

            ElseIf tb_book = 1 Then
                If CheckBox4.Checked Then
                    chek_acounts(TextBox1.Text.Trim, ComboBox5.Text)
                End If
                If close_lan = "1" Or close_lan = "3" Then
                    Me.Text = "دفتر استاذ للحساب " & TextBox1.Text.Trim
                ElseIf close_lan = "2" Then
                    Me.Text = "Ledger account " & TextBox1.Text.Trim
                End If

            End If
            ' When kl is 0, cdat is reset to ffdate and camount is cleared before the grid is
            ' filled.
            If kl = 0 Then
                cdat = ffdate
                camount = ""
            End If
            If TextBox1.Text.Trim = "" Then Exit Sub
            ' new_acounts fills the grid. Colouring and numbering must follow it because they work
            ' on the rows it adds.
            Call new_acounts(TextBox1.Text.Trim, "tebook")
            coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1376")
        Finally
            ProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Process1_Exited(sender, e)
    End Sub
    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub


    ''' <summary>
    ''' Same as delet_hamzaphp but on the CSQD connection string, so it targets a different
    ''' database.
    ''' </summary>
    Public Sub delet_record_h(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim conn As SqlConnection
        conn = oCmd.Connection
        conn.Open()
        Dim sSQL As String
        sSQL = "delete from " & table_name
        Try
            Dim cmd As New SqlCommand(sSQL, conn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1869")
        Finally
            conn.Close()

        End Try
    End Sub
    Public Sub insert_record_h(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70}
        Dim sSQL As String
        sSQL = "insert into " & table_name & " values " & "("
        For p As Integer = 0 To values.Length - 1
            If p > 0 Then sSQL &= ","
            sSQL &= "@p" & p
        Next
        sSQL &= ")"


        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        For p As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & p, If(values(p), ""))
        Next
        ' Unlike the delete helpers, opening the connection is inside the Try, so connection
        ' errors are shown as a message box and not thrown.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1870")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter on any of the three radio buttons runs the same refresh as the toolbar button.
    ''' </summary>
    Private Sub RadioButton1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Fills ListBox2 with the acom value of every treetable row whose cchek is not 2, sorted by
    ''' aname, and brings the list to the front with focus. It reloads from the database on every
    ''' click.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Try
            Dim strSQL As String
            Dim DS3 As New DataSet()
            ListBox2.Items.Clear()
            Dim t1 As String = TextBox1.Text.Trim

            ListBox2.Visible = True
            ListBox2.BringToFront()
            strSQL = "select * from treetable where cchek <> 2 order by aname asc"
            Dim DA1 As New SqlDataAdapter(strSQL, CSUD)
            DS3 = New DataSet()
            DA1.Fill(DS3)
            Dim i As Integer
            Dim row3 As DataRow
            For i = 0 To DS3.Tables(0).Rows.Count - 1
                row3 = DS3.Tables(0).Rows(i)
                ListBox2.Items.Add(row3.Item("acom"))
            Next
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2589")
        End Try
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs before the menu or double-click handler and prepares mhm1, mhm2 and kindd1 for
    ''' ToolStripMenuItem3_Click. Any failure reading the current cell or the row values exits
    ''' silently and keeps the earlier values.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim ColIndex As Integer, COL1 As Integer
            Dim RowIndex As Integer
            Dim abd As String

            Try
                ColIndex = DataGridView1.CurrentCell.ColumnIndex
                COL1 = DataGridView1.CurrentRow.Index

                RowIndex = COL1.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                mhm = DataGridView1.Rows(RowIndex).Cells("Column14").Value
                kindd1 = DataGridView1.Rows(RowIndex).Cells("Column5").Value
                ' kindd2 and Invoice_Branch are assigned here as well, for use outside this form.
                kindd2 = DataGridView1.Rows(RowIndex).Cells("Column5").Value
                Invoice_Branch = DataGridView1.Rows(RowIndex).Cells("Column6").Value
            Catch ex As Exception
                Exit Sub
            End Try

            ' An empty reference clears both parts, so the menu handler does nothing for this row.
            If mhm = "" Then
                mhm1 = ""
                mhm2 = ""
                ToolStripMenuItem3.Text = "إظهار"
                Exit Sub
            End If

            ' Scans from the end for the last space. For "ABC 15" (length 6): i1=0 and i1=1 hit
            ' digits, and i1=2 hits the space at index 3, giving mhm1 = "15" and mhm2 = "ABC".
            ' Text with no space reaches index -1 on the last pass, which throws to the outer
            ' handler and leaves the earlier parts in place.
            COL1 = mhm.Length
            Dim i1 As Integer
            For i1 = 0 To COL1
                abd = mhm.Substring(mhm.Length - (i1 + 1), 1)
                If abd = " " Then
                    mhm1 = mhm.Substring(mhm.Length - i1, i1).Trim
                    mhm2 = mhm.Substring(0, mhm.Length - i1).Trim
                    Exit For
                End If
            Next

            ' The menu caption combines the fixed Arabic prefix with the parsed label and number.
            ToolStripMenuItem3.Text = "إظهار " & mhm2 & " " & mhm1
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2592")
        End Try

    End Sub

    ''' <summary>
    ''' Toggles a row's checked state, but only when CheckBox6 is ticked (grid read-only) and the
    ''' click is in column index 12. Column10 holds the state as the text "True" or "False", Column4
    ''' shows it, and Column11 records the user.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Try
            If CheckBox6.Checked = True Then
                Dim ColIndex As Integer, COL1 As Integer, RowIndex As Integer, mhm As String
                Try
                    ColIndex = DataGridView1.CurrentCell.ColumnIndex
                    COL1 = DataGridView1.CurrentRow.Index
                    RowIndex = COL1.ToString
                Catch ex As Exception
                    Exit Sub
                End Try
                If ColIndex = 12 Then


                    Me.Cursor = Cursors.WaitCursor
                    ' An unset or "False" state is switched on and the database row is marked with
                    ' "1" and the user name. A "True" state is switched off and both fields are
                    ' cleared. The database write is skipped when the Column9 serial is empty.
                    If DataGridView1.Rows(RowIndex).Cells("Column10").Value = "False" Or DataGridView1.Rows(RowIndex).Cells("Column10").Value = Nothing Then
                        DataGridView1.Rows(RowIndex).Cells("Column4").Value = True
                        DataGridView1.Rows(RowIndex).Cells("Column10").Value = "True"
                        DataGridView1.Rows(RowIndex).Cells("Column11").Value = user_name

                        mhm = DataGridView1.Rows(RowIndex).Cells("Column9").Value
                        If Not mhm = "" Then update_record33(tab_n, "acunt17", "1", "acunt18", user_name, "serial", mhm)
                    ElseIf DataGridView1.Rows(RowIndex).Cells("Column10").Value = "True" Then
                        DataGridView1.Rows(RowIndex).Cells("Column4").Value = False
                        DataGridView1.Rows(RowIndex).Cells("Column10").Value = "False"
                        DataGridView1.Rows(RowIndex).Cells("Column11").Value = ""

                        mhm = DataGridView1.Rows(RowIndex).Cells("Column9").Value
                        If Not mhm = "" Then update_record33(tab_n, "acunt17", "", "acunt18", "", "serial", mhm)

                    Else
                        mhm = ""
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4928")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Public Sub update_record33(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim sSQL As String
            sSQL = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2 " & "where " & t5 & " = @v3"

            Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@v1", If(t2, ""))
            cmd.Parameters.AddWithValue("@v2", If(t4, ""))
            cmd.Parameters.AddWithValue("@v3", If(t6, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4929")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the form that matches the document label in mhm2 and passes the number through the
    ''' shared variable number before Show. An empty label, or a label not listed here, opens
    ''' nothing. A double-click also lands here, because the first click's MouseUp has already
    ''' parsed the row.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            If mhm2 = "" Then Exit Sub

            Invoice_Branch = Invoice_Branch
            If mhm2 = "دفع" Then
                Dim _forma As New Form6
                number = mhm1
                _forma.Show()
            ElseIf mhm2 = "قبض" Then
                number = mhm1
                Dim _forma As New Form8
                _forma.Show()
            ElseIf mhm2 = "قبض قسط" Then
                number = mhm1
                Dim _forma As New Form90
                _forma.Show()
            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim _forma As New Form120
                _forma.Show()
            ElseIf mhm2 = "يومية" Then
                number = mhm1
                Dim _forma As New Form9
                _forma.Show()
            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim _forma As New Form14
                _forma.Show()
            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim _forma As New Form20
                _forma.Show()
            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim _forma As New Form80
                _forma.Show()
            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                number = mhm1
                Dim _forma As New Form115
                ' For purchase invoices, when ubuys is "0" the form is disposed without being
                ' shown and a permission notice is displayed instead.
                If ubuys = "0" Then MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه") : _forma.Dispose() : Exit Sub
                _forma.Show()
            ElseIf mhm2 = "مبيع آجل" Or mhm2 = "مبيع نقدي" Or mhm2 = "مبيع بطاقة" Then
                ' The three sales labels share one branch, and kindd1 picks one of four forms. An
                ' empty kindd1 counts as "0", and any other value opens nothing.
                If kindd1 = "0" Or kindd1 = "" Then
                    number = mhm1
                    Dim _forma As New Form103
                    _forma.Show()
                ElseIf kindd1 = "1" Then
                    number = mhm1
                    Dim _forma As New Form130
                    _forma.Show()
                ElseIf kindd1 = "2" Then
                    number = mhm1
                    Dim _forma As New Form67
                    _forma.Show()
                ElseIf kindd1 = "3" Then
                    number = mhm1
                    Dim _forma As New Form37
                    _forma.Show()
                End If
            ElseIf mhm2 = "فاتورة تصنيع" Then
                number = mhm1
                Dim _forma As New Form74
                _forma.Show()
            ElseIf mhm2 = "مرتجع شراء آجل" Then
                number = mhm1
                Dim _forma As New Form241
                _forma.Show()
            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim _forma As New Form176
                _forma.Show()
            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim _forma As New Form241
                _forma.Show()
            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim _forma As New Form176
                _forma.Show()
            ElseIf mhm2 = "استيراد آجل" Or mhm2 = "استيراد نقدي" Then
                number = mhm1
                Dim _forma As New Form77
                _forma.Show()
            ElseIf mhm2 = "فاتورة ادخال" Then
                number = mhm1
                Dim _forma As New Form177
                _forma.Show()
            ElseIf mhm2 = "فاتورة اخراج" Then
                number = mhm1
                Dim _forma As New Form217
                _forma.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2238")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now
    End Sub

    ''' <summary>
    ''' Moves the start date forward a day and sets the end date to match, so the range covers one
    ''' day. Button2 does the same backwards.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub CheckBox3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Column8.Visible = True
        ElseIf CheckBox3.Checked = False Then
            Column8.Visible = False
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            Column7.Visible = True
        ElseIf CheckBox5.Checked = False Then
            Column7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Read-only mode blocks direct cell edits. In this mode, CellContentClick changes the check
    ''' state in code instead.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            DataGridView1.ReadOnly = True
        Else
            DataGridView1.ReadOnly = False
        End If


    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so the colours and row numbers are applied again to match the new
    ''' order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A5699")
        End Try
    End Sub

End Class
