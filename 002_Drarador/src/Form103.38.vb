Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Globalization 'مكتبه تنسيق الارقام والعملات
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim kk As Integer
        Dim coon11, quan11, coon19 As String
        Try
            ' CellValueChanged fires again for every cell this handler writes. A dg_doo of 2 stops
            ' that re-entry. The Finally block always sets it back to 1, including on this early
            ' exit.
            If dg_doo = 2 Then Exit Sub
            Try
                If DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                    kk = DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception
                ' With no current cell, the column index is taken as 4, so no recalculation runs.
                ' Column 0 leaves kk at 0.
                kk = 4
            End Try
            Try
                ron = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                ron = "0"
            End Try
            ' Only edits in columns 14 and 15 recalculate the line.
            If kk = "14" Or kk = "15" Then
                dg_doo = 2
                quan11 = DataGridView1.Rows.Item(ron).Cells("Column1").Value
                coon11 = DataGridView1.Rows.Item(ron).Cells("Column2").Value
                coon19 = DataGridView1.Rows.Item(ron).Cells("Column4").Value
                ' The row is filled afterwards from d_price, br11, unit_X and vat_k. These must
                ' hold this row's values when this call returns.
                Get_price_un(coon11, TextBox2.Text.Trim, ComboBox6.Text, coon19, quan11, DataGridView1.Rows.Item(ron).Cells("Column19").Value, ron)
                'تنسيق الرقم وتقريبه
                d_price = CDbl(d_price.ToString(countn))
                DataGridView1.Rows.Item(ron).Cells("Column1").Value = br11
                If bas653 = "1" Then
                    If bas191 = "1" Then 'اذا كانت اسعار شامله الضريبة
                        ' VAT percent text becomes a divisor. One digit: "5" gives 1.05. Two
                        ' digits: "15" gives 1.15. Other lengths leave v1per1 as it was.
                        If Pvat = "0" Then
                            v1per1 = 1
                        ElseIf Pvat.Length = 1 Then
                            v1per1 = CDec("1.0" & Pvat)
                        ElseIf Pvat.Length = 2 Then
                            v1per1 = CDec("1." & Pvat)
                        End If
                        ' With VAT-inclusive prices, Column7 gets the net price and Column44 the
                        ' gross. For example, 115 / 1.15 = 100.
                        d_price_i = d_price / v1per1
                        d_price_i = CDbl(Format(d_price_i, countn))
                        DataGridView1.Rows.Item(ron).Cells("Column7").Value = d_price_i
                        DataGridView1.Rows.Item(ron).Cells("Column44").Value = d_price
                    Else
                        ' If Lode_inv is not "N", only a price of "0" is filled, so a price
                        ' already on the row is kept.
                        If Lode_inv = "N" Then
                            DataGridView1.Rows.Item(ron).Cells("Column7").Value = d_price
                        ElseIf DataGridView1.Rows.Item(ron).Cells("Column7").Value = "0" Then
                            DataGridView1.Rows.Item(ron).Cells("Column7").Value = d_price
                        End If
                    End If
                Else
                    If DataGridView1.Rows.Item(ron).Cells("Column7").Value = "0" Then
                        DataGridView1.Rows.Item(ron).Cells("Column7").Value = d_price
                    End If
                End If

                DataGridView1.Rows.Item(ron).Cells("Column28").Value = unit_X
                ' These two sale types always get a line VAT of 0. Other types only replace a VAT
                ' of "0" with Pvat.
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows.Item(ron).Cells("Column29").Value = 0
                ElseIf DataGridView1.Rows.Item(ron).Cells("Column29").Value = "0" Then
                    DataGridView1.Rows.Item(ron).Cells("Column29").Value = Pvat
                End If
                DataGridView1.Rows.Item(ron).Cells("Column55").Value = vat_k
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4617")
        Finally
            dg_doo = 1
        End Try
    End Sub
    Private Sub TextBox31_Leave(sender As Object, e As EventArgs) Handles TextBox31.Leave
        Try
            If TextBox31.Text.Trim.Length = 0 Then Exit Sub
            ' Val drops leading zeros, so a 10-digit mobile number starting with 0 becomes 9
            ' digits. For example, "0512345678" becomes 512345678. That is why 9 passes here even
            ' though the message asks for 10.
            If CStr(Val(TextBox31.Text.Trim)).Length < 9 Then
                MsgBox("الرجاء التحقق من رقم الجوال يجب ان يكون من 10 ارقام", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' The mobile column is compared with the Val result. A stored number must match
            ' without its leading zero.
            strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 >= 0 Then
                ' When several rows match, the last one returned is used.
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")

                per_point1 = data_row43.Item("taa09") 'احتساب النقاط المكتسبة
                ' The member fields and per_point1 are set before Button4_Click runs, which gets
                ' this handler's sender and e.
                cli = "0"
                Button4_Click(sender, e)
            Else
                Select Case MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    Case Windows.Forms.DialogResult.OK
                        ' The typed number is handed over through moubb198. Exiting leaves the
                        ' current member fields as they are.
                        moubb198 = TextBox31.Text.Trim
                        Dim ff As New Form198
                        ff.Show()
                        Exit Sub
                    Case Else
                        ' If card creation is refused, the member name is cleared and the points
                        ' are set to 0.
                        Label78.Text = ""
                        Label82.Text = "0"

                        per_point1 = "0"
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4758")
        End Try
    End Sub
    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = Chr(27) Then
            ListView5.Visible = False
            TextBox19.Text = ""
        End If
    End Sub
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        Try
            ListView5.Items.Clear()

            Dim src As String = TextBox19.Text.Trim

            If src = "" Then ListView5.Visible = False : Exit Sub
            ' Fewer than 2 characters hides the list instead of searching.
            If src.Length < 2 Then ListView5.Visible = False : Exit Sub


            ' An exact match on both name and mobile loads that member directly. The "0" test
            ' means exactly one row came back.
            strSQL43 = "select * from libraa08 where taa04 = @src and taa05 = @taa05 order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@src", src)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@taa05", TextBox31.Text.Trim)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 = "0" Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                ' Assigning TextBox19.Text raises this handler again when the new text differs
                ' from the current text.
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")

                per_point1 = data_row43.Item("taa09") 'احتساب النقاط المكتسبة
                cli = "0"
                Button4_Click(sender, e)
                ListView5.Visible = False 'لاخفاء القائمة بعد اختيار العميل
                Exit Sub
            End If
            ' Partial match on mobile, name or taa06 fills the pick list.
            strSQL43 = "select * from libraa08 where taa05 like '%' + @src + '%' or taa04 like '%' + @src + '%' or taa06 like '%' + @src + '%' order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@src", src)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 < 0 Then
                ListView5.Visible = False
            ElseIf kk43 >= 0 Then
                For n As Integer = "0" To kk43
                    data_row43 = data_set43.Tables(0).Rows(n)
                    item = ListView5.Items.Add(data_row43("taa05"))
                    item.SubItems.Add(data_row43("taa04"))
                    item.SubItems.Add(data_row43("taa02"))

                Next
                ListView5.Visible = True
                ListView5.BringToFront()
            End If
            ' yu alternates between 1 and 2 to stripe the rows.
            Dim yu As Integer = "1"
            Try
                For t As Integer = "0" To ListView5.Items.Count - 1
                    If yu = "1" Then
                        ListView5.Items.Item(t).BackColor = Color.LemonChiffon
                        yu = 2
                    ElseIf yu = 2 Then
                        ListView5.Items.Item(t).BackColor = Color.White
                        yu = "1"
                    End If
                Next
                yu = "1"

            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4644")
        End Try
    End Sub

    Private Sub ListView5_Enter(sender As Object, e As EventArgs) Handles ListView5.Enter
        If ListView5.Items.Count < 1 Then
            Exit Sub
        Else
            ' The first item is preselected so that Enter on the list loads a member straight
            ' away.
            ListView5.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView5.KeyPress
        If e.KeyChar = Chr(13) Then
            ListView5_DoubleClick(sender, e)

        End If
        If e.KeyChar = Chr(27) Then
            ListView5.Visible = False
            TextBox19.Focus()
            TextBox19.SelectAll()
        End If
    End Sub

    Private Sub ListView5_DoubleClick(sender As Object, e As EventArgs) Handles ListView5.DoubleClick
        Try
            Dim str144, str155 As String
            ' With several items selected, the last one wins. With none selected, str144 stays
            ' Nothing and is sent as "".
            For Each item As ListViewItem In ListView5.SelectedItems
                str144 = item.SubItems(0).Text.Trim
                str155 = item.SubItems(1).Text.Trim
            Next
            strSQL43 = "select * from libraa08 where taa05 = @taa05 order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@taa05", If(str144, ""))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' A member loads only when exactly one row matches. The list is hidden either way.
            If kk43 = "0" Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")

                per_point1 = data_row43.Item("taa09") 'احتساب النقاط المكتسبة
                cli = "0"
                Button4_Click(sender, e)
            End If
            ListView5.Visible = False 'لاخفاء القائمة بعد اختيار العميل
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4220")
        End Try
    End Sub
    Private Sub Form103_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Each panel is centred on the form. For example, form width 1000 and panel width 300
            ' give x = 350. The Double result is converted to Integer.
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)
            Panel2.Location = New Point(Me.Width / 2 - Panel2.Width / 2, Me.Height / 2 - Panel2.Height / 2)
            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
            GroupBox22.Location = New Point(Me.Width / 2 - GroupBox22.Width / 2, Me.Height / 2 - GroupBox22.Height / 2)
            GroupBox1.Location = New Point(Me.Width / 2 - GroupBox1.Width / 2, Me.Height / 2 - GroupBox1.Height / 2)
            GroupPanel1.Location = New Point(Me.Width / 2 - GroupPanel1.Width / 2, Me.Height / 2 - GroupPanel1.Height / 2)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub TextBox43_Leave(sender As Object, e As EventArgs) Handles TextBox43.Leave
        ' A non-empty number shorter than 10 characters keeps focus here, with the caret at the
        ' end.
        If TextBox43.Text.Trim.Length < 10 And TextBox43.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox43.Select()
            TextBox43.Focus()
            TextBox43.SelectionStart = TextBox43.Text.Length
            TextBox43.SelectionLength = "0"
            Exit Sub
        End If
    End Sub

    Private Sub TextBox43_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox43.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                ' A row matches either the number without leading zeros or the exact typed text.
                ' For example, "0501234567" matches "501234567" or "0501234567".
                strSQL3 = "select * from drarador49 where taa10 = '" & Val(TextBox43.Text.Trim) & "' or taa10 = @taa10 "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa10", TextBox43.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' The last matching customer row fills the customer and rep fields.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox2.Text = data_row3.Item("taa05")
                    ado = "1"
                    TextBox44.Text = data_row3.Item("taa11")
                    TextBox28.Text = data_row3.Item("taa12")
                    TextBox50.Text = data_row3.Item("taa28") 'هوية المندوب
                    TextBox15.Text = data_row3.Item("taa18") & " - " & data_row3.Item("taa19") & " - " & data_row3.Item("taa20") & " - " & data_row3.Item("taa21")

                Else
                    TextBox44.Text = ""
                    TextBox28.Text = ""
                    TextBox50.Text = "" 'هوية المندوب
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
            Dim kwsr As String = ToolStripComboBox3.Text
            strsql11 = "select * from employee where ename = @ename"
            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ename", kwsr)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                per_kind = data_row11.Item("pro") ' طريقة احتساب العمولة
                ' An empty taa86 falls back to commission method 3.
                If data_row11.Item("taa86") = "" Then
                    per_kind1 = 3 ' ثمن المستلم × ( 1 - نسبة الخصم ) % النسبة
                Else
                    per_kind1 = data_row11.Item("taa86") ' طريقة احتساب العمولة
                End If

                per_amou = data_row11.Item("a_percent")

                ' When taa83 is "1", both commission accounts are required. Me.Close does not
                ' leave this method, so the remaining steps still run.
                If data_row11.Item("taa83") = "1" Then 'سند صرف
                    per_dou = data_row11.Item("taa83")

                    If data_row11.Item("taa84") = "" Then
                        MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Me.Close()
                    Else
                        per_accc1 = data_row11.Item("taa84") ' من حـــ / حساب مدين
                    End If
                    If data_row11.Item("taa85") = "" Then
                        MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Me.Close()
                    Else
                        per_accc2 = data_row11.Item("taa85") '  الى حـــ / حساب دائن
                    End If
                Else
                    per_dou = 0
                End If
                Lap_datagridveiw1()
                ' dg_doo is set before each write, not once before the loop. Each write raises
                ' CellValueChanged, and that handler's Finally block sets dg_doo back to 1.
                For n As Integer = 0 To cr11
                    dg_doo = 2
                    DataGridView1.Rows(n).Cells("Column62").Value = per_kind
                    dg_doo = 2
                    DataGridView1.Rows(n).Cells("Column68").Value = per_kind1

                Next


            Else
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

    ''' <summary>
    ''' The constructor does not set r, so it stays 0 until assigned.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As System.Windows.Forms.HorizontalAlignment

        Public Sub New(db_name As String, display_name As String, field_delimiter As String, is_select_field As Boolean, is_display_field As Boolean, field_alignment As System.Windows.Forms.HorizontalAlignment)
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
