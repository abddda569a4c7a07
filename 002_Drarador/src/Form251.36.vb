Imports System.Data.SqlClient
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim sp12 As Integer
        Dim it3, sp3, sp30 As String
        Try
            ' dg_doo = 2 makes this handler skip its recalculation while other code writes grid
            ' cells.
            If dg_doo = 2 Then
                Exit Sub
            End If
            Try
                ' A column index of 0 leaves sp12 at 0, and a missing current cell falls back to
                ' 4, so neither case reaches the recalculation.
                If DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                    sp12 = (DataGridView1.CurrentCell.ColumnIndex)
                End If
            Catch ex As Exception
                sp12 = 4
            End Try
            Try
                ron = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                ron = "0"
            End Try
            ' Only edits in columns 14 and 15 reprice the row; the Integer is compared with the
            ' string through VB conversion.
            If sp12 = "14" Or sp12 = "15" Then
                ' Raised before writing the row so the cell writes below skip the recalculation
                ' instead of re-entering it.
                dg_doo = 2
                it3 = DataGridView1.Rows(ron).Cells("Column1").Value
                sp3 = DataGridView1.Rows(ron).Cells("Column2").Value
                sp30 = DataGridView1.Rows(ron).Cells("Column4").Value
                Get_price_un(sp3, TextBox2.Text.Trim, ComboBox6.Text, sp30, it3, DataGridView1.Rows(ron).Cells("Column19").Value, ron)
                ' d_price arrives unrounded and is rounded to the countn format first, so the net
                ' price and Column44 are both derived from the same rounded figure.
                d_price = CDbl(d_price.ToString(countn))
                ' d_price, br11, unit_X, vat_k and Pvat are read after the Get_price_un call.
                DataGridView1.Rows(ron).Cells("Column1").Value = br11
                If bas653 = "1" Then
                    ' With both flags "1" the looked-up price is treated as VAT-inclusive and
                    ' split into net and gross.
                    If bas191 = "1" Then
                        ' Builds the divisor from Pvat as text: "5" gives 1.05 and "15" gives
                        ' 1.15. A Pvat of three or more characters leaves v1per1 at its previous
                        ' value.
                        If Pvat = "0" Then
                            v1per1 = 1
                        ElseIf Pvat.Length = 1 Then
                            v1per1 = "1.0" & Pvat
                        ElseIf Pvat.Length = 2 Then
                            v1per1 = "1." & Pvat
                        End If
                        ' Example: d_price 115 with Pvat "15" gives 115 / 1.15 = 100, stored as
                        ' the net price in Column7, with 115 kept in Column44.
                        d_price_i = d_price / v1per1
                        d_price_i = CDbl(Format(d_price_i, countn))
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price_i
                        DataGridView1.Rows(ron).Cells("Column44").Value = d_price
                    ElseIf Lode_inv = "N" Then
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                    ElseIf DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                    End If
                ElseIf DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                    DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                End If
                DataGridView1.Rows(ron).Cells("Column28").Value = unit_X
                ' These two sale types always carry a zero VAT rate. For other types the rate is
                ' filled from Pvat only when the cell is still "0".
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = 0
                ElseIf DataGridView1.Rows(ron).Cells("Column29").Value = "0" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = Pvat
                End If
                DataGridView1.Rows(ron).Cells("Column55").Value = vat_k
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4617")
        Finally
            ' Runs on every exit, including the early Exit Sub and any exception, so dg_doo is
            ' always back to 1 when this handler returns.
            dg_doo = 1
        End Try
    End Sub

    Private Sub TextBox31_Leave(sender As Object, e As EventArgs) Handles TextBox31.Leave
        Try
            If TextBox31.Text.Trim.Length = 0 Then
                Exit Sub
            End If
            ' Val drops leading zeros, so "0512345678" becomes 512345678, which has 9 digits and
            ' passes this check.
            If Val(TextBox31.Text.Trim).ToString.Length < 9 Then
                MsgBox("الرجاء التحقق من رقم الجوال يجب ان يكون من 10 ارقام", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            ' If several cards share the number, the last row returned is used.
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 >= 0 Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")
                per_point1 = data_row43.Item("taa09")
                cli = "0"
                ' Runs only after the card fields and per_point1 have been filled.
                Button4_Click(sender, e)
            Else
                If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.OK Then
                    moubb198 = TextBox31.Text.Trim
                    Dim dddd As New Form198
                    dddd.Show()
                Else
                    ' Declining to create a card clears the member name and zeroes the points.
                    Label78.Text = ""
                    Label82.Text = "0"
                    per_point1 = "0"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4758")
        End Try
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        ' Escape hides the suggestion list and clears the typed name.
        If Asc(e.KeyChar) = Keys.Escape Then
            ListView5.Visible = False
            TextBox19.Text = ""
            Exit Sub
        End If
        If Asc(e.KeyChar) = Keys.Left Then

        End If
    End Sub
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        Try
            ListView5.Items.Clear()
            Dim sp As String = TextBox19.Text.Trim()
            If sp = "" Then
                ListView5.Visible = False
                Exit Sub
            End If
            ' Fewer than two characters hides the list and runs no query.
            If sp.Length < 2 Then
                ListView5.Visible = False
                Exit Sub
            End If
            ' Both name and mobile must match, and only a single match (kk43 = 0) fills the card
            ' directly.
            strSQL43 = "select * from libraa08 where taa04 = @name and taa05 = @mobile order by taa05 asc"
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@name", sp)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@mobile", TextBox31.Text.Trim)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 = "0" Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                ' Writing TextBox19.Text raises TextChanged again with the stored name.
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")
                per_point1 = data_row43.Item("taa09")
                cli = "0"
                Button4_Click(sender, e)
                ListView5.Visible = False
            Else
                Dim lvl15 As Integer
                Dim lvl16 As Integer
                ' One pattern is searched in mobile, name and taa06, so a partial number or
                ' partial name both list candidates.
                strSQL43 = "select * from libraa08 where taa05 like @pattern or taa04 like @pattern or taa06 like @pattern order by taa05 asc"
                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
                data_adapter43.SelectCommand.Parameters.AddWithValue("@pattern", "%" & sp & "%")
                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                kk43 = data_set43.Tables(0).Rows.Count - 1
                If kk43 < 0 Then
                    ListView5.Visible = False
                ElseIf kk43 >= 0 Then
                    For r As Integer = "0" To kk43
                        data_row43 = data_set43.Tables(0).Rows(r)
                        item = ListView5.Items.Add(data_row43.Item("taa05"))
                        item.SubItems.Add(data_row43.Item("taa04"))
                        item.SubItems.Add(data_row43.Item("taa02"))
                    Next
                    ListView5.Visible = True
                    ListView5.BringToFront()
                End If
                ' Rows alternate between LemonChiffon and White, starting with LemonChiffon.
                lvl16 = "1"
                Try
                    For lvl15 = "0" To ListView5.Items.Count - 1
                        If lvl16 = "1" Then
                            ListView5.Items.Item(lvl15).BackColor = Color.LemonChiffon
                            lvl16 = 2
                        ElseIf lvl16 = 2 Then
                            ListView5.Items.Item(lvl15).BackColor = Color.White
                            lvl16 = "1"
                        End If
                    Next
                    lvl16 = "1"
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4644")
        End Try
    End Sub

    Private Sub ListView5_Enter(sender As Object, e As EventArgs) Handles ListView5.Enter
        ' Preselects the first row so Enter works without a mouse click.
        If ListView5.Items.Count >= 1 Then
            ListView5.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView5.KeyPress
        ' Enter acts the same as a double-click on the selected member.
        If e.KeyChar = Chr(13) Then
            ListView5_DoubleClick(sender, e)
        End If
        If Asc(e.KeyChar) = Keys.Escape Then
            ListView5.Visible = False
            TextBox19.Focus()
            TextBox19.SelectAll()
        End If
    End Sub

    Private Sub ListView5_DoubleClick(sender As Object, e As EventArgs) Handles ListView5.DoubleClick
        Try
            Dim sp1, sp2 As String
            ' With more than one selected item the last one wins. With none, sp1 stays Nothing and
            ' the query runs with "".
            For Each lvi As ListViewItem In ListView5.SelectedItems
                sp1 = lvi.SubItems.Item(0).Text.Trim
                sp2 = lvi.SubItems.Item(1).Text.Trim
            Next
            strSQL43 = "select * from libraa08 where taa05 = @mobile order by taa05 asc"
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@mobile", If(sp1, ""))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' The card is filled only when exactly one record has that mobile. The list is hidden
            ' either way.
            If kk43 = "0" Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")
                per_point1 = data_row43.Item("taa09")
                cli = "0"
                Button4_Click(sender, e)
            End If
            ListView5.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4220")
        End Try
    End Sub

    Private Sub Form251_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Centres each overlay panel on the form. Sizes that raise errors are ignored.
            Panel3.Location = New Point((Me.Width / 2) - (Panel3.Width / 2), (Me.Height / 2) - (Panel3.Height / 2))
            Panel2.Location = New Point((Me.Width / 2) - (Panel2.Width / 2), (Me.Height / 2) - (Panel2.Height / 2))
            GroupBox23.Location = New Point((Me.Width / 2) - (GroupBox23.Width / 2), (Me.Height / 2) - (GroupBox23.Height / 2))
            GroupBox22.Location = New Point((Me.Width / 2) - (GroupBox22.Width / 2), (Me.Height / 2) - (GroupBox22.Height / 2))
            GroupBox1.Location = New Point((Me.Width / 2) - (GroupBox1.Width / 2), (Me.Height / 2) - (GroupBox1.Height / 2))
            GroupPanel1.Location = New Point((Me.Width / 2) - (GroupPanel1.Width / 2), (Me.Height / 2) - (GroupPanel1.Height / 2))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox43_Leave(sender As Object, e As EventArgs) Handles TextBox43.Leave
        ' An empty field is allowed. Anything shorter than 10 characters returns focus with the
        ' caret at the end.
        If TextBox43.Text.Trim.Length < 10 And TextBox43.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
            TextBox43.Select()
            TextBox43.Focus()
            TextBox43.SelectionStart = TextBox43.Text.Length
            TextBox43.SelectionLength = "0"
        End If
    End Sub

    Private Sub TextBox43_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox43.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                strSQL3 = "select * from drarador49 where taa10 = @numeric or taa10 = @mobile "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' The number is sent both with leading zeros dropped ("0501234567" becomes
                ' "501234567") and as typed, so either stored form matches.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@numeric", CStr(Val(TextBox43.Text.Trim)))
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mobile", TextBox43.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' The last matching customer row is used.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox2.Text = data_row3.Item("taa05")
                    ado = "1"
                    TextBox44.Text = data_row3.Item("taa11")
                    TextBox28.Text = data_row3.Item("taa12")
                    ' The four address parts are joined with " - "; a field with no match is
                    ' cleared.
                    TextBox15.Text = data_row3.Item("taa18") & " - " & data_row3.Item("taa19") & " - " & data_row3.Item("taa20") & " - " & data_row3.Item("taa21")
                Else
                    TextBox44.Text = ""
                    TextBox28.Text = ""
                    TextBox15.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5367")
        End Try
    End Sub

    Private Sub ToolStripComboBox3_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox3.Click

    End Sub

    Private Sub ToolStripComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        Try
            Dim sp100 As String = ToolStripComboBox3.Text
            strsql11 = "select * from employee where ename = @ename"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ename", If(sp100, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                per_kind = data_row11.Item("pro")
                ' An empty taa86 defaults per_kind1 to 3.
                If data_row11.Item("taa86") = "" Then
                    per_kind1 = 3
                Else
                    per_kind1 = data_row11.Item("taa86")
                End If
                per_amou = data_row11.Item("a_percent")
                ' When taa83 is "1", both the debit and credit commission accounts must be set on
                ' the employee record, or the form is closed.
                If data_row11.Item("taa83") = "1" Then
                    per_dou = data_row11.Item("taa83")
                    If data_row11.Item("taa84") = "" Then
                        MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب في دليل الموظفين", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                        Me.Close()
                    Else
                        per_accc1 = data_row11.Item("taa84")
                    End If
                    If data_row11.Item("taa85") = "" Then
                        MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب في دليل الموظفين", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                        Me.Close()
                    Else
                        per_accc2 = data_row11.Item("taa85")
                    End If
                Else
                    per_dou = 0
                End If
                ' The grid rows are then stamped with per_kind1 in Column68.
                Lap_datagridveiw1()
                For r As Integer = "0" To cr11
                    ' Set again on every pass because each CellValueChanged raised by the write
                    ' below resets dg_doo to 1 in its Finally.
                    dg_doo = 2
                    DataGridView1.Rows(r).Cells("Column68").Value = per_kind1
                Next
            Else
                ' An employee name with no record resets the commission settings to defaults of
                ' kind "1", amount "0" and no accounts.
                per_kind = "1"
                per_kind1 = "1"
                per_amou = "0"
                per_dou = 0
                per_accc1 = ""
                per_accc2 = ""
            End If
            ' Runs whether or not the employee was found.
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5497")
        End Try
    End Sub

    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As HorizontalAlignment

        Public Sub New(db_name As String, display_name As String, field_delimiter As String, is_select_field As Boolean, is_display_field As Boolean, field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    Public Delegate Sub RecordSelectedEventHandler(form_id As String, data_row_view As DataRowView)
End Class
