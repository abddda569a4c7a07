Imports System.Data.SqlClient
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim colum_ind As Integer
        Try
            If dg_doo = 2 Then Exit Sub
            Try
                If DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                    colum_ind = DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception
                colum_ind = 4
            End Try
            Try
                ron = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                ron = "0"
            End Try

            ' Only edits in columns 14 and 15 reprice a row. With no current cell the index falls
            ' back to 4, and column 0 leaves it at 0, so neither of those reprices.
            If colum_ind = "14" Or colum_ind = "15" Then

                ' dg_doo = 2 makes the CellValueChanged events raised by the cell writes below
                ' exit at the top instead of repricing again.
                dg_doo = 2
                Dim reso As String = DataGridView1.Rows(ron).Cells("Column1").Value 'reso
                Dim resoC As String = DataGridView1.Rows(ron).Cells("Column2").Value 'Code
                Dim unit As String = DataGridView1.Rows(ron).Cells("Column4").Value 'unit
                Get_price_un(resoC, TextBox2.Text.Trim, ComboBox6.Text, unit, reso, DataGridView1.Rows(ron).Cells("Column19").Value, ron)
                ' Rounds the looked-up price to the precision held in countn before it is written
                ' to any cell.
                d_price = CDbl(d_price.ToString(countn))
                DataGridView1.Rows(ron).Cells("Column1").Value = br11

                If bas653 = "1" Then
                    If bas191 = "1" Then
                        If Pvat = "0" Then
                            v1per1 = 1
                        Else
                            ' Pvat is a whole-number rate turned into a multiplier as text: "5"
                            ' gives "1.05" and "15" gives "1.15". A rate of three or more
                            ' characters leaves v1per1 at its previous value.
                            If Pvat.Length = 1 Then
                                v1per1 = "1.0" & Pvat
                            ElseIf Pvat.Length = 2 Then
                                v1per1 = "1." & Pvat
                            End If
                        End If
                        ' Here d_price includes VAT, so the net price is backed out. For example,
                        ' 115 / 1.15 = 100 goes to Column7 and 115 goes to Column44.
                        d_price_i = d_price / v1per1
                        d_price_i = CDbl(Format(d_price_i, countn))
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price_i

                        DataGridView1.Rows(ron).Cells("Column44").Value = d_price
                    Else
                        ' When Lode_inv is not "N", an existing non-zero Column7 price is kept.
                        ' Only an empty price of "0" is filled in.
                        If Lode_inv = "N" Then
                            DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                        Else
                            If DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                                DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                            End If
                        End If
                    End If
                Else
                    If DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                    End If
                End If

                DataGridView1.Rows(ron).Cells("Column28").Value = unit_X

                ' For the two listed invoice types the line VAT rate is forced to 0. Otherwise a
                ' rate already entered is kept, and only "0" is replaced by Pvat.
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = 0
                Else
                    If DataGridView1.Rows(ron).Cells("Column29").Value = "0" Then
                        DataGridView1.Rows(ron).Cells("Column29").Value = Pvat
                    End If
                End If

                DataGridView1.Rows(ron).Cells("Column55").Value = vat_k

            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4617")
        Finally
            ' Finally runs on every exit, including the early exit at the top, so dg_doo is always
            ' 1 after any call.
            dg_doo = 1
        End Try
    End Sub


    ''' <summary>
    ''' Describes one field for a lookup list. r is not set by the constructor and starts at 0.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As HorizontalAlignment
        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            Me.DbName = db_name
            Me.DisplayName = display_name
            Me.Delimiter = field_delimiter
            Me.IsSelectField = is_select_field
            Me.IsDisplayField = is_display_field
            Me.FieldAlignment = field_alignment
        End Sub
    End Class

    Private Sub TextBox31_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox31.Leave
        Try


            If TextBox31.Text.Trim.Length = 0 Then Exit Sub
            ' Val drops leading zeros and non-digits. So "0501234567" is checked as 501234567 (9
            ' digits) and passes, and the lookup below also uses this numeric form.
            If Val(TextBox31.Text.Trim).ToString.Length < 9 Then
                MsgBox("الرجاء التحقق من رقم الجوال يجب ان يكون من 10 ارقام", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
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
                Button4_Click(sender, e)
            Else
                ' Declining clears the card label and resets points and per_point1 to "0".
                ' Accepting passes the typed number to Form198 through moubb198.
                If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Label78.Text = ""
                    Label82.Text = "0"
                    per_point1 = "0"
                Else
                    moubb198 = TextBox31.Text.Trim
                    Dim frm2 As New Form198
                    frm2.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4758")
        End Try
    End Sub

    Private Sub TextBox19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListView5.Visible = False
            TextBox19.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        Try
            ListView5.Items.Clear()

            Dim dal As String = TextBox19.Text.Trim
            If dal = "" Then
                ListView5.Visible = False
                Exit Sub
            End If
            ' Fewer than two characters hides the list without querying.
            If dal.Length < 2 Then
                ListView5.Visible = False
                Exit Sub
            End If

            ' The first query needs an exact match on both name and mobile. Only a single matching
            ' row counts; zero or several rows fall through to the wider search.
            strSQL43 = "select * from libraa08 where taa04 = @dal and taa05 = @mobile order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@dal", dal)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@mobile", TextBox31.Text.Trim)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 = "0" Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                ' Writing TextBox19.Text from inside its own TextChanged handler raises
                ' TextChanged again with the stored name.
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")
                per_point1 = data_row43.Item("taa09")
                cli = "0"
                Button4_Click(sender, e)
                ListView5.Visible = False
                Exit Sub
            End If

            ' The same pattern is matched as a substring of the mobile, the name and taa06. A card
            ' matching in any of them is listed once per row.
            strSQL43 = "select * from libraa08 where taa05 like @pattern or taa04 like @pattern or taa06 like @pattern order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@pattern", "%" & dal & "%")
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 < 0 Then
                ListView5.Visible = False
            ElseIf kk43 >= 0 Then
                For i43 As Integer = "0" To kk43
                    data_row43 = data_set43.Tables(0).Rows(i43)
                    item = ListView5.Items.Add(data_row43.Item("taa05"))
                    item.SubItems.Add(data_row43.Item("taa04"))
                    item.SubItems.Add(data_row43.Item("taa02"))
                Next
                ListView5.Visible = True
                ListView5.BringToFront()
            End If
            ' Rows alternate between LemonChiffon and White, starting with LemonChiffon on row 0.
            Dim bal123 As Integer = "1"
            Try
                For i As Integer = "0" To ListView5.Items.Count - 1
                    If bal123 = "1" Then
                        ListView5.Items.Item(i).BackColor = Color.LemonChiffon
                        bal123 = 2
                    ElseIf bal123 = 2 Then
                        ListView5.Items.Item(i).BackColor = Color.White
                        bal123 = "1"
                    End If
                Next
                bal123 = "1"
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4644")
        End Try
    End Sub

    Private Sub ListView5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView5.Enter
        If ListView5.Items.Count >= 1 Then
            ListView5.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub ListView5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView5.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ListView5_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListView5.Visible = False
            TextBox19.Focus()
            TextBox19.SelectAll()
        End If
    End Sub

    Private Sub ListView5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView5.DoubleClick
        Dim reso As String 'reso
        Try
            ' Only the last selected item's first column is kept. With nothing selected, reso
            ' stays Nothing and the query runs with "", which loads nothing unless a card has an
            ' empty taa05.
            For Each item As ListViewItem In ListView5.SelectedItems
                reso = item.SubItems(0).Text.Trim
                item.SubItems(1).Text.Trim()
            Next
            strSQL43 = "select * from libraa08 where taa05 = @reso order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@reso", If(reso, ""))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' Fields are filled only when exactly one card has this mobile. The list is hidden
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

    Private Sub Form103_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' Each panel is centred on the form. Odd sizes are rounded when the halves are
            ' converted to integer coordinates.
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)
            Panel2.Location = New Point(Me.Width / 2 - Panel2.Width / 2, Me.Height / 2 - Panel2.Height / 2)
            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
            GroupBox22.Location = New Point(Me.Width / 2 - GroupBox22.Width / 2, Me.Height / 2 - GroupBox22.Height / 2)
            GroupBox1.Location = New Point(Me.Width / 2 - GroupBox1.Width / 2, Me.Height / 2 - GroupBox1.Height / 2)
            GroupPanel1.Location = New Point(Me.Width / 2 - GroupPanel1.Width / 2, Me.Height / 2 - GroupPanel1.Height / 2)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox43_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox43.Leave
        ' An empty field is accepted. One to nine characters keeps the caret at the end and asks
        ' for focus back.
        If TextBox43.Text.Trim.Length < 10 And TextBox43.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox43.Select()
            TextBox43.Focus()
            TextBox43.SelectionStart = TextBox43.Text.Length
            TextBox43.SelectionLength = 0
        End If
    End Sub

    Private Sub TextBox43_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox43.KeyPress
        Try
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                ' taa10 is compared with both the typed text and its Val form. So a phone stored
                ' as "0501234567" or as "501234567" matches either entry, and non-numeric input
                ' gives "0" for the Val form.
                strSQL3 = "select * from drarador49 where taa10 = @phone_val or taa10 = @phone "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@phone_val", CStr(Val(TextBox43.Text.Trim)))
                data_adapter3.SelectCommand.Parameters.AddWithValue("@phone", TextBox43.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' With several customers on one phone, the last row returned fills the fields.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox2.Text = data_row3.Item("taa05")
                    ado = "1"
                    TextBox44.Text = data_row3.Item("taa11")
                    TextBox28.Text = data_row3.Item("taa12")
                    TextBox15.Text = (data_row3.Item("taa18") & " - " & data_row3.Item("taa19")) & " - " & data_row3.Item("taa20") & " - " & data_row3.Item("taa21")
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

    Private Sub ToolStripComboBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.Click
    End Sub

    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        Try
            Dim ename As String = ToolStripComboBox3.Text
            strsql11 = "select * from employee where ename = @ename"
            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ename", If(ename, ""))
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

                ' Commission posting (taa83 = "1") needs both a debit expense account (taa84) and
                ' a credit payable account (taa85). A missing one shows a message and closes the
                ' form.
                If data_row11.Item("taa83") = "1" Then
                    per_dou = data_row11.Item("taa83")
                    If data_row11.Item("taa84") = "" Then
                        MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Me.Close()
                    Else
                        per_accc1 = data_row11.Item("taa84")
                    End If
                    If data_row11.Item("taa85") = "" Then
                        MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Me.Close()
                    Else
                        per_accc2 = data_row11.Item("taa85")
                    End If
                Else
                    per_dou = 0
                End If

                Lap_datagridveiw1()
                '--------- datagrid--------
                For i98 As Integer = "0" To cr11
                    dg_doo = 2
                    DataGridView1.Rows(i98).Cells("Column62").Value = per_kind
                    dg_doo = 2
                    DataGridView1.Rows(i98).Cells("Column68").Value = per_kind1
                Next


            Else
                ' With no matching employee, the commission settings fall back to kind 1 and
                ' amount 0, with no posting and no accounts. The grid lines are not updated.
                per_kind = "1"
                per_kind1 = "1"
                per_amou = "0"
                per_dou = 0
                per_accc1 = ""
                per_accc2 = ""
            End If
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5497")
        End Try
    End Sub

    Private Sub DataGridView1_CellContextMenuStripChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContextMenuStripChanged

    End Sub
End Class
