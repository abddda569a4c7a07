' Runs a sales-invoice screen: grid lines take an item by code, barcode or name from treetable1
' and get their units, price, VAT and expiry, and other handlers fill the membership card,
' customer, salesperson and printer settings. Form-wide values such as d_price, Pvat, vat_k, br11
' and unit_X are read right after Get_price or Get_price_un, and cr11 is read after
' Lap_datagridveiw1, so those calls must come first. Upd re-saves an opened invoice in two passes:
' it deletes every stock, account and daily row tied to the invoice number, then writes them again
' from the grid. The QR image is rebuilt before printing and after every cell edit.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.IO
Imports ZXing
Imports ZXing.QrCode.Internal
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the edited cell is at column index 14 or 15, re-prices the current line through
    ''' Get_price_un. The handler then writes the code, the price with and without VAT, the unit
    ''' factor, the VAT rate and the VAT kind back into the row. Each of those writes raises
    ''' CellValueChanged again, and the nested calls must do nothing. The recalc_busy flag and
    ''' dg_doo handle that.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim sp12 As Integer
        Dim it3, sp3, sp30 As String
        ' Static keeps the flag between calls. It is True only while this handler is writing
        ' cells, so the events those writes raise can be told apart from a user's edit.
        Static recalc_busy As Boolean
        ' A nested call raised by one of the cell writes below returns at once. Without this the
        ' writes would re-price the line again and again.
        If recalc_busy Then Exit Sub
        Try
            ' dg_doo is 2 only while another routine is writing cells in bulk. The salesperson
            ' loop sets it before every write, because the Finally below puts it back to 1 each
            ' time this handler runs.
            If dg_doo = 2 Then
                Exit Sub
            End If
            Try
                ' sp12 starts at 0. An edit in column 0 therefore leaves it at 0, which is not 14
                ' or 15, and nothing is recalculated.
                If DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                    sp12 = (DataGridView1.CurrentCell.ColumnIndex)
                End If
            Catch ex As Exception
                ' With no current cell the column is taken as 4. That value also fails the 14/15
                ' test, so the handler writes nothing.
                sp12 = 4
            End Try
            Try
                ' ron is an Integer; the row index passes through ToString and is converted back.
                ' If there is no current row, row 0 is used.
                ron = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                ron = "0"
            End Try
            ' sp12 is an Integer compared with string literals, and VB converts the strings to
            ' numbers. Only these two column positions trigger a re-price.
            If sp12 = "14" Or sp12 = "15" Then
                ' The flag is raised before the first cell write and cleared only in Finally. Any
                ' exception therefore still releases it.
                recalc_busy = True
                it3 = DataGridView1.Rows(ron).Cells("Column1").Value
                sp3 = DataGridView1.Rows(ron).Cells("Column2").Value
                sp30 = DataGridView1.Rows(ron).Cells("Column4").Value
                ' The arguments are the name from Column2, the customer in TextBox2, the price
                ' list chosen in ComboBox6, the unit in Column4, the code in Column1, the unit
                ' cell Column19 and the row. The lines below then read d_price, br11, unit_X, Pvat
                ' and vat_k.
                Get_price_un(sp3, TextBox2.Text.Trim, ComboBox6.Text, sp30, it3, DataGridView1.Rows(ron).Cells("Column19").Value, ron)
                ' Rounds d_price by passing it through the countn format string and back. With
                ' countn "N2", 12.3456 becomes 12.35.
                d_price = CDbl(d_price.ToString(countn))
                ' br11 replaces the code in Column1. A change of unit can thereby swap the line's
                ' code for the one tied to the new unit.
                DataGridView1.Rows(ron).Cells("Column1").Value = br11
                ' bas653 "1" turns VAT handling on. bas191 "1" means d_price includes VAT, so the
                ' net price has to be split out of it.
                If bas653 = "1" Then
                    If bas191 = "1" Then
                        ' Builds the divisor from Pvat as text: "5" gives 1.05 and "15" gives
                        ' 1.15. A Pvat of three or more characters, such as 2.5, gives 1 plus the
                        ' rate divided by 100.
                        If Pvat = "0" Then
                            v1per1 = 1
                        ElseIf Pvat.Length = 1 Then
                            v1per1 = "1.0" & Pvat
                        ElseIf Pvat.Length = 2 Then
                            v1per1 = "1." & Pvat
                        Else
                            v1per1 = 1 + Val(Pvat) / 100
                        End If
                        ' Splits the net price out of the gross. With d_price 115 and Pvat "15"
                        ' the divisor is 1.15, so d_price_i is 100, then rounded with countn.
                        d_price_i = d_price / v1per1
                        d_price_i = CDbl(Format(d_price_i, countn))
                        ' Column7 holds the net unit price and Column44 the VAT-inclusive price.
                        ' Both are overwritten here, even if the user typed a price earlier.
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
                ' Column28 takes unit_X, the factor that CellEndEdit divides or multiplies by to
                ' convert between Column3 and Column5.
                DataGridView1.Rows(ron).Cells("Column28").Value = unit_X
                ' For the two ComboBox21 invoice kinds named here the VAT rate is forced to 0.
                ' Otherwise Pvat fills the rate only while it is still "0".
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = 0
                ElseIf DataGridView1.Rows(ron).Cells("Column29").Value = "0" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = Pvat
                End If
                ' Column55 records the VAT kind that the price lookup returned for this item.
                DataGridView1.Rows(ron).Cells("Column55").Value = vat_k
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4617")
        Finally
            ' dg_doo is set back to 1 on every path, including the early exit taken when it was 2.
            ' A single bulk write therefore suppresses only one re-price.
            dg_doo = 1
            recalc_busy = False
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a membership card in libraa08 by the mobile number typed in TextBox31. When found,
    ''' it fills the holder's name, details and taa10 value, and switches the discount mode through
    ''' Button4_Click. When not found, it offers to open Form198 to create a card. An empty box is
    ''' left alone.
    ''' </summary>
    Private Sub TextBox31_Leave(sender As Object, e As EventArgs) Handles TextBox31.Leave
        Try
            If TextBox31.Text.Trim.Length = 0 Then
                Exit Sub
            End If
            ' Val drops leading zeros and any text after the digits. "0512345678" becomes
            ' 512345678, which has 9 digits and passes, while "05123" becomes 5123 and is rejected
            ' with a message.
            If Val(TextBox31.Text.Trim).ToString.Length < 9 Then
                MsgBox("الرجاء التحقق من رقم الجوال يجب ان يكون من 10 ارقام", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            ' The key sent is the Val form of the text, not the text itself. For example
            ' "0512345678" is sent as 512345678.
            strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            ' When several cards share the number, the last row returned is used.
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 >= 0 Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")
                ' per_point1 takes taa09 from the card. Label82 and TextBox18 both show taa10.
                per_point1 = data_row43.Item("taa09")
                ' With cli forced to "0", Button4_Click always switches to mode "2". That selects
                ' RadioButton3 and makes TextBox18, now holding the card's taa10 value, visible.
                cli = "0"
                Button4_Click(sender, e)
            Else
                ' OK stores the number in moubb198 and opens Form198 modeless. Cancel clears the
                ' card fields so nothing from an earlier card is kept.
                If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.OK Then
                    moubb198 = TextBox31.Text.Trim
                    Dim dddd As New Form198
                    dddd.Show()
                Else
                    Label78.Text = ""
                    Label82.Text = "0"
                    TextBox18.Text = "0"
                    per_point1 = "0"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4758")
        End Try
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        ' Asc of the typed character is compared with the Keys value; Escape is code 27 in both.
        ' Escape hides the suggestion list and clears the name box.
        If Asc(e.KeyChar) = Keys.Escape Then
            ListView5.Visible = False
            TextBox19.Text = ""
            Exit Sub
        End If
        If Asc(e.KeyChar) = Keys.Left Then

        End If
    End Sub
    ''' <summary>
    ''' Suggests membership cards as a name is typed. First it tries an exact match on name plus the
    ''' mobile in TextBox31; a single hit fills the card directly. Otherwise it lists every card
    ''' whose mobile, name or taa06 contains the text, in ListView5.
    ''' </summary>
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        Try
            ListView5.Items.Clear()
            Dim sp As String = TextBox19.Text.Trim()
            ' The list is cleared on every change, so an empty or very short text leaves nothing
            ' behind.
            If sp = "" Then
                ListView5.Visible = False
                Exit Sub
            End If
            ' One character is too short to search, so the list stays hidden until a second
            ' character is typed.
            If sp.Length < 2 Then
                ListView5.Visible = False
                Exit Sub
            End If
            ' Both values go in as parameters. The exact query needs the mobile already in
            ' TextBox31, so with an empty mobile it matches only cards stored with an empty taa05.
            strSQL43 = "select * from libraa08 where taa04 = @name and taa05 = @mobile order by taa05 asc"
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@name", sp)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@mobile", TextBox31.Text.Trim)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' kk43 is the row count minus one, so "0" means exactly one match. Two or more exact
            ' matches fall through to the contains search below.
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
                ListView5.Visible = False
            Else
                Dim lvl15 As Integer
                Dim lvl16 As Integer
                ' The same @pattern value, for example "%ali%", is tested against the mobile, the
                ' name and taa06, so a hit in any of the three lists the card.
                strSQL43 = "select * from libraa08 where taa05 like @pattern or taa04 like @pattern or taa06 like @pattern order by taa05 asc"
                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
                data_adapter43.SelectCommand.Parameters.AddWithValue("@pattern", "%" & sp & "%")
                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                kk43 = data_set43.Tables(0).Rows.Count - 1
                ' No rows gives kk43 = -1 and hides the list. The For loop below never runs with a
                ' negative bound.
                If kk43 < 0 Then
                    ListView5.Visible = False
                ElseIf kk43 >= 0 Then
                    ' The string "0" is converted to the Integer start of the loop. r runs over
                    ' every returned row, sorted by mobile number.
                    For r As Integer = "0" To kk43
                        data_row43 = data_set43.Tables(0).Rows(r)
                        ' Each item shows the mobile as its main text, then the name and taa02.
                        ' ListView5_DoubleClick reads the mobile back from sub-item 0.
                        item = ListView5.Items.Add(data_row43.Item("taa05"))
                        item.SubItems.Add(data_row43.Item("taa04"))
                        item.SubItems.Add(data_row43.Item("taa02"))
                    Next
                    ListView5.Visible = True
                    ListView5.BringToFront()
                End If
                ' Alternates the background, starting at "1": rows 0, 2, 4 get LemonChiffon and
                ' rows 1, 3, 5 White.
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
        ' Selecting item 0 on entry lets Enter pick the first suggestion without a click first.
        If ListView5.Items.Count >= 1 Then
            ListView5.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView5.KeyPress
        ' Chr(13) is Enter and runs the same code as a double-click. Escape hides the list and
        ' returns to the name box with its text selected for retyping.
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
            ' If several items are selected, the loop leaves sp1 and sp2 holding the last one.
            For Each lvi As ListViewItem In ListView5.SelectedItems
                sp1 = lvi.SubItems.Item(0).Text.Trim
                sp2 = lvi.SubItems.Item(1).Text.Trim
            Next
            strSQL43 = "select * from libraa08 where taa05 = @mobile order by taa05 asc"
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            ' With no selection sp1 is Nothing and an empty string is sent. The query then matches
            ' nothing and only hides the list.
            data_adapter43.SelectCommand.Parameters.AddWithValue("@mobile", If(sp1, ""))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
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
            ' Centres each pop-up panel on the form: X = Width/2 - panel width/2. A 1000 × 700
            ' form with a 400 × 300 panel puts it at (300, 200). The Double results are converted
            ' to Integer for the Point.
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
        ' Warns when the mobile has 1 to 9 characters. Both an empty box and a number of 10 or
        ' more characters pass silently.
        If TextBox43.Text.Trim.Length < 10 And TextBox43.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
            TextBox43.Select()
            TextBox43.Focus()
            ' Leaves focus in the box with the caret at the end and nothing selected, so the user
            ' can keep typing.
            TextBox43.SelectionStart = TextBox43.Text.Length
            TextBox43.SelectionLength = "0"
        End If
    End Sub

    Private Sub TextBox43_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox43.KeyPress
        Try
            ' Only Enter (Chr 13) runs the lookup. All other keys type as usual.
            If e.KeyChar = Chr(13) Then
                ' taa10 is tested against two forms of the input, so a stored number matches
                ' whether or not it was saved with leading zeros.
                strSQL3 = "select * from drarador49 where taa10 = @numeric or taa10 = @mobile "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' Val drops leading zeros: "0512345678" gives "512345678" for @numeric, while
                ' @mobile keeps the text as typed.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@numeric", CStr(Val(TextBox43.Text.Trim)))
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mobile", TextBox43.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox2.Text = data_row3.Item("taa05")
                    ' ado is set to "1" once the account name has been put into TextBox2.
                    ado = "1"
                    TextBox44.Text = data_row3.Item("taa11")
                    TextBox28.Text = data_row3.Item("taa12")
                    ' Joins taa18 to taa21 with " - ", for example "A - B - C - D".
                    TextBox15.Text = data_row3.Item("taa18") & " - " & data_row3.Item("taa19") & " - " & data_row3.Item("taa20") & " - " & data_row3.Item("taa21")
                Else
                    ' No match clears all three boxes so details from an earlier customer do not
                    ' stay on the invoice.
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
            ' Looks up the chosen salesperson in the employee table. It sets the commission values
            ' (per_kind, per_kind1, per_amou, per_dou and the two accounts) that Upd later posts.
            ' It then stamps per_kind1 on every grid line and refreshes the totals.
            Dim sp100 As String = ToolStripComboBox3.Text
            strsql11 = "select * from employee where ename = @ename"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ename", If(sp100, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' per_kind takes the pro column. per_amou below takes a_percent.
                per_kind = data_row11.Item("pro")
                ' An empty taa86 gives per_kind1 3. Any other value is copied as it is.
                If data_row11.Item("taa86") = "" Then
                    per_kind1 = 3
                Else
                    per_kind1 = data_row11.Item("taa86")
                End If
                ' a_percent is copied without conversion into per_amou.
                per_amou = data_row11.Item("a_percent")
                ' taa83 "1" turns on commission posting. Upd then needs both accounts: taa84 for
                ' the side posted first and taa85 for the other.
                If data_row11.Item("taa83") = "1" Then
                    per_dou = data_row11.Item("taa83")
                    If data_row11.Item("taa84") = "" Then
                        MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب في دليل الموظفين", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                        ' A missing account closes the form at once. Because of this, no invoice
                        ' can be saved with posting on and only one side of the entry.
                        Me.Close()
                        Exit Sub
                    Else
                        per_accc1 = data_row11.Item("taa84")
                    End If
                    If data_row11.Item("taa85") = "" Then
                        MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب في دليل الموظفين", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
                        Me.Close()
                        Exit Sub
                    Else
                        per_accc2 = data_row11.Item("taa85")
                    End If
                Else
                    ' With posting off, per_dou 0 keeps Upd from writing any commission rows.
                    per_dou = 0
                End If
                ' Lap_datagridveiw1 runs first because the loop below ends at cr11, which is read
                ' after it.
                Lap_datagridveiw1()
                For r As Integer = "0" To cr11
                    ' dg_doo is set to 2 before each write so CellValueChanged skips that write.
                    ' The handler resets it to 1 every time, so it must be set again on every
                    ' pass.
                    dg_doo = 2
                    DataGridView1.Rows(r).Cells("Column68").Value = per_kind1
                Next
            Else
                ' Defaults when the name is not found: kind "1", no amount, no commission posting
                ' and empty accounts.
                per_kind = "1"
                per_kind1 = "1"
                per_amou = "0"
                per_dou = 0
                per_accc1 = ""
                per_accc2 = ""
            End If
            ' Runs on both paths so the totals match the new commission settings.
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5497")
        End Try
    End Sub

    ''' <summary>
    ''' Holds the description of one data field: its database column, caption, delimiter, whether it
    ''' is selected and displayed, and its alignment.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        ''' <summary>
        ''' r is not set by the constructor, so it stays 0 until a caller assigns it.
        ''' </summary>
        Public r As Integer
        Public FieldAlignment As HorizontalAlignment

        ''' <summary>
        ''' Copies the six arguments into the matching fields, one for one.
        ''' </summary>
        Public Sub New(db_name As String, display_name As String, field_delimiter As String, is_select_field As Boolean, is_display_field As Boolean, field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    ''' <summary>
    ''' Signature for a handler that receives the id of the form raising it and the DataRowView of
    ''' the chosen record.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(form_id As String, data_row_view As DataRowView)

    ' ---- Handlers and routines as in the sibling invoice named in each summary. ----

    Dim rtd, ACC_VAT11 As String

    ''' <summary>
    ''' The screen is set up by Process5_Exited (title, accounts, a new invoice), which Load calls
    ''' as Form217 and Form176 do; ttranim1 "rr" makes the grid edit on the first keystroke.
    ''' </summary>
    Private Sub Form251_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ttranim1 = "rr" Then
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If
        Process5_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' hoo is a one-shot flag set by the account picker: the picked name in uio goes into TextBox2
    ''' once, as in Form176 and Form115.
    ''' </summary>
    Private Sub Form251_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub

    ''' <summary>
    ''' Logs the exit in libraa21, the counterpart of the "دخول" row Process5_Exited writes, as
    ''' Form115 and Form177 do; a logging failure never stops the close.
    ''' </summary>
    Private Sub Form251_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Time is stored twice: "hh:mm tt" is 12-hour with AM/PM and "HH:mm" is 24-hour. 14:05
            ' gives "02:05 PM" and "14:05".
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "فواتير المبيعات", "Sales invoices", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entering a cell refreshes the totals, as in Form176 and Form130; errors are ignored so that
    ''' moving between cells is never interrupted.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Refdata()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens a new item card (Form104) when the user may; as in Form103.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If ucbos = "0" Then
            ' ucbos "0" denies access, and the handler returns before Form104 is created.
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim form104 As New Form104()
        ' tex10 takes the search text from TextBox10 before the card opens. ShowDialog then blocks
        ' until Form104 is closed.
        tex10 = TextBox10.Text.Trim
        form104.ShowDialog()
    End Sub

    ''' <summary>
    ''' Discount mode (by value or by rate), which TextBox31_KeyPress and others call; as in
    ''' Form103, less the Label120 caption this form lacks.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Toggles cli between "0" (discount by value) and "2" (discount by rate). In mode "1" the
        ' caption and radio buttons stay as they are, but the grid still gets focus.
        If cli = CStr("0") Then
            cli = CStr("2")

            ' close_lan picks the caption language; 1 and 3 share a caption and 2 has its own.
            ' Other values leave the caption unchanged.
            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالضرب"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount rate"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالضرب"
            End If
            ' RadioButton3 selects the rate formula in CellEndEdit and Upd, where d2 becomes "1".
            ' TextBox18 shows the rate.
            RadioButton3.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            TextBox18.Visible = True
            Label107.Visible = True

        ElseIf cli = CStr("1") Then

        ElseIf cli = 2 Then
            cli = CStr("0")

            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالقيمة"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالقيمة"
            End If
            ' Back to value mode: RadioButton1 makes d2 "0". TextBox18 is hidden and set to 0 so
            ' no old rate is carried.
            RadioButton1.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            TextBox18.Visible = False
            TextBox18.Text = 0
            Label107.Visible = False
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If bas62 = "1" Then
                Lap_datagridveiw1()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Select()
                DataGridView1.Focus()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Else
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Lap_datagridveiw1()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Select()
                DataGridView1.Focus()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            End If
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Right-click on a line: item stock and price panes, the line's context menu; as in Form103.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try

            ' EndEdit first commits a value still being edited, so the code and unit read below
            ' are the ones on screen.
            DataGridView1.EndEdit()
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim i2 As Integer
            Dim M1, M2 As String
            Dim D1, D2, D3 As String
            Dim s9 As Decimal
            Dim Prev, Prev2, BPrev, BPrev2, Prev3, Prev4 As Decimal

            Try
                ' Reading the current cell only tests that one exists. Without a current row the
                ' handler returns silently.
                Dim olm2 = DataGridView1.CurrentCell.ColumnIndex
                i2 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            Try
                ' i_kode and i_name stay set after this handler and are used by
                ' ToolStripMenuItem29_Click. A row with an empty code or unit makes ToString throw
                ' and the handler return.
                i_kode = DataGridView1.Rows(i2).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(i2).Cells("Column2").Value
                M1 = DataGridView1.Rows(i2).Cells("Column4").Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            D1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ToolStripMenuItem19.Text = i_name

            ToolStripComboBox1.Items.Clear()
            ' The code may be the item number or either barcode (trem10, trem11). Only a single
            ' match fills the menu.
            strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", i_kode)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' "0" means exactly one row. With none or several, the captions are reset in the Else
            ' at the end.
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ToolStripComboBox1.Items.Add(data_row11("unite1"))
                ToolStripComboBox1.Items.Add(data_row11("unite2"))
                ToolStripComboBox1.Items.Add(data_row11("unite3"))
                ToolStripComboBox1.Text = data_row11("unite1")

                ' M2, D2 and D3 are the item's three unit names. M1, the line's unit, is compared
                ' with them below to pick a conversion factor.
                M2 = data_row11("unite1")
                D2 = data_row11("unite2")
                D3 = data_row11("unite3")

                ' sub1 converts unite2 to base units and sub2 converts unite3, as the
                ' multiplications further down use them.
                BPrev = data_row11("sub1")
                BPrev2 = data_row11("sub2")
                ' The item's mcom value passes through Modify_table three times to give the name
                ' of the item's own movement table. Every query below reads that table.
                name2 = data_row11("mcom")

                ' Each Modify_table pass is fed the result of the one before, the same triple
                ' pattern used for every account table in Upd.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' SQL AND binds tighter than OR, so each kind (i1, i2, i18) is paired with the
                ' unit test. The newest row by bdate, then orderz, comes first, and its lpay
                ' becomes Prev.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' and unite = @unite or mat11 = 'i2' and unite = @unite or mat11 = 'i18' and unite = @unite order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1

                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)

                    ' CDbl reads lpay of the latest matching row. Prev becomes the price shown by
                    ' ToolStripMenuItem8.
                    Prev = CDbl(data_row3("lpay"))

                Else

                    ' No row in the line's unit: the same kinds are searched in any unit. With
                    ' none at all, Prev is 0.
                    query3 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev = CDbl(data_row3("lpay"))

                    Else


                        ' The string "0" becomes the Decimal 0.
                        Prev = "0"

                    End If


                End If

                Dim Z1 As String

                ' Z1 is the customer account in TextBox2. With it empty, the latest row of any
                ' kind and unit supplies Prev4.
                Z1 = TextBox2.Text.Trim

                If Z1 = "" Then
                    query3 = "select top 1 * from " & name2 & " order by bdate DESC,orderz DESC"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev4 = CDbl(data_row3("lpay"))

                    Else

                        Prev4 = "0"

                    End If
                Else

                    ' With a customer, Prev4 comes from that account's latest row in the line's
                    ' unit, or 0 if there is none.
                    query3 = "select top 1 * from " & name2 & " where acount = @acount and unite = @unite order by bdate DESC ,orderz DESC"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", Z1)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev4 = CDbl(data_row3("lpay"))

                    Else

                        Prev4 = "0"

                    End If

                End If

                ' D1 is the invoice date as "yyyy/MM/dd". It limits the search to rows on or
                ' before that date, so later movements do not affect lsel (Prev2) or mmed (Prev3).
                query3 = "select top 1 * from " & name2 & " where bdate <= @bdate and unite = @unite order by bdate DESC , orderz DESC"

                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", D1)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", M1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1

                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)

                    ' Prev2 takes lsel and Prev3 takes mmed. Prev3 is also the base for the line
                    ' profit shown further down.
                    Prev2 = CDbl(data_row3("lsel"))

                    Prev3 = CDbl(data_row3("mmed"))

                Else

                    query3 = "select top 1 * from " & name2 & " where bdate <= @bdate order by bdate DESC , orderz DESC"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", D1)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    da3 = data_set3.Tables(0).Rows.Count - 1

                    If da3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(da3)

                        Prev2 = CDbl(data_row3("lsel"))

                        Prev3 = CDbl(data_row3("mmed"))

                    Else

                        Prev2 = "0"
                        Prev3 = "0"

                    End If

                End If



                ' The stored values are taken as per base unit. A line in unite2 multiplies them
                ' by sub1 and one in unite3 by sub2. If M1 matches none of the three names, they
                ' stay unscaled.
                If M2 = M1 Then

                    Prev = Prev * 1
                    Prev4 = Prev4 * 1

                    Prev2 = Prev2 * 1
                    Prev3 = Prev3 * 1


                ElseIf D2 = M1 Then

                    ' Example: a base price of 2 with sub1 12 shows 24 for a line sold in unite2.
                    Prev = Prev * BPrev
                    Prev4 = Prev4 * BPrev
                    Prev2 = Prev2 * BPrev
                    Prev3 = Prev3 * BPrev

                ElseIf D3 = M1 Then

                    ' The same scaling with sub2 for lines sold in the third unit.
                    Prev = Prev * BPrev2
                    Prev4 = Prev4 * BPrev2
                    Prev2 = Prev2 * BPrev2
                    Prev3 = Prev3 * BPrev2


                End If

                ' aml "1" divides every value by the factor in TextBox1 and rounds it with countn.
                ' With 150 and 3.75 it shows 40.
                If aml = "1" Then

                    Prev = CDbl((Prev / TextBox1.Text.Trim).ToString(countn))
                    Prev4 = CDbl((Prev4 / TextBox1.Text.Trim).ToString(countn))
                    Prev2 = CDbl((Prev2 / TextBox1.Text.Trim).ToString(countn))
                    Prev3 = CDbl((Prev3 / TextBox1.Text.Trim).ToString(countn))

                End If

                ' The two price captions are always shown. The cost and profit items below depend
                ' on ucbs.
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : " & Prev
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : " & Prev4

                ' ucbs "1" lets the user see the lsel and mmed values and the profit. Otherwise
                ' those four menu items are hidden.
                If ucbs = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء : " & Prev2
                    ToolStripMenuItem10.Text = "السعر الوسطي : " & Prev3

                    ' s9 is the line's price in Column7 minus Prev3. With a price of 50 and Prev3
                    ' 40, s9 is 10.
                    s9 = DataGridView1.Rows(i2).Cells("Column7").Value.ToString - Prev3

                    ' The caption shows the unit profit times the quantity in Column3. With s9 10
                    ' and quantity 3 it reads "10 × 3 = 30".
                    ToolStripMenuItem12.Text = "ربح المادة : " & CDbl(s9.ToString(countn)) & " × " & DataGridView1.Rows(i2).Cells("Column3").Value.ToString & " = " & s9 * DataGridView1.Rows(i2).Cells("Column3").Value.ToString

                    ToolStripMenuItem13.Text = "اجمالي ربح الفاتورة : " & Gprofit()

                    ToolStripMenuItem10.Visible = True
                    ToolStripMenuItem11.Visible = True
                    ToolStripMenuItem12.Visible = True
                    ToolStripMenuItem13.Visible = True
                Else
                    ToolStripMenuItem10.Visible = False
                    ToolStripMenuItem11.Visible = False
                    ToolStripMenuItem12.Visible = False
                    ToolStripMenuItem13.Visible = False
                End If

            Else
                ' The captions fall back to their bare labels. The visibility of items 10 to 13
                ' keeps whatever the last successful call set.
                ToolStripMenuItem8.Text = "سعر آخر بيع عام : "
                ToolStripMenuItem9.Text = "سعر آخر بيع للزبون : "
                ToolStripMenuItem11.Text = "سعر آخر شراء : "
                ToolStripMenuItem10.Text = "السعر الوسطي : "
                ToolStripMenuItem12.Text = "ربح المادة : "
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4402")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserts an empty row above the current one. Recolouring and renumbering follow, so the
        ' row stripes and line numbers stay in sequence.
        DataGridView1.Rows.Insert(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserts below by using index uu + 1. On the last row this adds a row at the end.
        DataGridView1.Rows.Insert(uu + 1)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        ' Removes the current row, then renumbers so the line numbers have no gap.
        DataGridView1.Rows.RemoveAt(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens the item card of the line (Form27); as in Form176.
    ''' </summary>
    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        Try
            ' i_kode is the code saved by the last right-click in DataGridView1_MouseUp, not
            ' necessarily the current row's code.
            lode_mat11 = i_kode
            Dim od = New Form27()
            ' Show is modeless, so the invoice stays usable while Form27 is open.
            od.Show()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4034")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prints on the printer set for invoices in drarador014, after the QR; as in Form176.
    ''' </summary>
    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick
        ' Print_b and temp1 are form-wide values set before printing. from_row 0 and to_row -1 are
        ' set a few lines down and go to the page-printing code.
        Print_b = 3
        temp1 = "d"
        Dim r_bill = "فاتورة"
        ' printer2 "1" is converted to an Integer. It is the taa164 value looked up in
        ' drarador014.
        Dim printer2 As Integer = "1"

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        Dim key_value As String
        If temp1 = "d" Then
            ' temp1 was set to "d" just above, so this is the query that runs here. It matches
            ' taa164 = "1", the invoice label in taa02 and snnb3 in taa05.
            strsql12 = "select * from drarador014 where taa164 = @p1 and taa02= @p2 and taa05= @p3"
            key_value = printer2.ToString
        Else
            strsql12 = "select * from drarador014 where taa04 = @p1 and taa02= @p2 and taa05= @p3"
            key_value = temp1
        End If

        data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p1", If(key_value, ""))
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p2", r_bill)
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p3", If(snnb3, ""))
        data_set12 = New DataSet
        data_adapter12.Fill(data_set12)
        kk12 = data_set12.Tables(0).Rows.Count - 1
        ' The last matching settings row is used. With no row the printer name stays as it was.
        If kk12 >= 0 Then

            data_row12 = data_set12.Tables(0).Rows(kk12)

            ' taa416 names a printer. When it is blank the system default from DefaultPrinterName
            ' is used.
            If data_row12("taa416").ToString.Trim <> "" Then
                Dim ii1 = data_row12("taa416").ToString.Trim
                Me.PrintDocument1.PrinterSettings.PrinterName = ii1
            Else
                Me.PrintDocument1.PrinterSettings.PrinterName = DefaultPrinterName
            End If
        End If


        ' bas764 "0" builds the tag-length-value tax code with qr02. Any other value builds the
        ' readable text code with qr01. Either way the image is ready before printing starts.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If

        ' Print starts the PrintDocument1 page events, which use the settings chosen above.
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' As in Form176.
    ''' </summary>
    Private Sub ToolStripSplitButton3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        ' temp1 takes the text of the chosen menu entry. The printer name and the QR image are not
        ' refreshed here, so the last ones set are used.
        temp1 = e.ClickedItem.Text.ToString

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        ' Prints with from_row 0 and to_row -1, the same values as the main print button.
        PrintDocument1.Print()
    End Sub

    Private ReadOnly Property DefaultPrinterName() As String
        Get
            ' A new PrinterSettings object starts with the system default printer, so its
            ' PrinterName is that printer's name.
            Dim oPS As New System.Drawing.Printing.PrinterSettings

            DefaultPrinterName = oPS.PrinterName
        End Get
    End Property

    ''' <summary>
    ''' Re-saves the opened invoice: removes its old bill2, stock, account and daily rows, then
    ''' writes them again; as in Form263.
    ''' </summary>
    Sub Upd()
        Try
            ' Logs the update in libraa21 with the invoice number, before anything is deleted.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "ٍUpdate", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' A negative amount in TextBox8 is replaced by "0" before it is posted.
            If Val(TextBox8.Text.Trim) < 0 Then
                TextBox8.Text = "0"
            End If
            Dim data_set2 As New System.Data.DataSet
            Dim t, t2, t4, t5, t44, tpr1, total5, total4x, un1, un2, t4x As Decimal
            Dim tq, tq1, tq2, tq3, tq4, tq5, tq6, tq11 As Decimal
            Dim mmm1, mmm2, mk1, uniq1, un11, un21, t2x, t5x, t6x, t7x, t10x As Decimal
            Dim math, d2 As Integer
            Dim UNI1, UNI2, UNI3, UNII1, UNII2, UNII3, name3, kind1, code_mat, m_uni, code_acc_mat_ba, code_acc_mat_sa As String
            Dim material, material1, kind, row_math, bill_payment, t_payment, t_p15, t_p16, t_p17, ns As String

            ' rtd is matched with LIKE '%…%' against bkind, so any bill2 row whose kind contains
            ' it belongs to this invoice.
            rtd = "مبيع"
            ' ucda "1" searches every branch. The Else adds bill40 = now_branch so only the
            ' current branch's rows are found.
            If ucda = "1" Then
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and bkind like @bkind"
                data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
                data_set89 = New System.Data.DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    ' If no row matches by kind, the rows are found by invoice number and
                    ' old_orderz instead.
                    strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and orderz = @orderz"
                    data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                    data_set89 = New System.Data.DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                End If
            Else
                ' The same two-step search as above, limited to the branch in now_branch.
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and bkind like @bkind and bill40=@branch"
                data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@branch", now_branch & "")
                data_set89 = New System.Data.DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and orderz = @orderz and bill40=@branch"
                    data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@branch", now_branch & "")
                    data_set89 = New System.Data.DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                End If
            End If
            ' The last row found provides every header value read below (accounts, payment and
            ' branch).
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
            End If
            Dim bas01, gro1, acc2, tran1, acc3, acc4, bast, bas03, bas49 As String
            Dim t_acc1 As String
            ' Every account name from the saved row passes through Modify_table three times before
            ' being used as a table name in Delet_record90.
            bas49 = Modify_table(data_row89("m_center"))
            bas49 = Modify_table(bas49)
            bas49 = Modify_table(bas49)
            ' gro1, the branch stored on the invoice, limits every delete below to that branch.
            gro1 = data_row89("bill40")
            ' bill43 empty falls back to bas249. Otherwise the named table is probed: if it has a
            ' row, or the probe fails, bas249 is used; an existing empty table keeps bill43.
            bas01 = data_row89("bill43")
            If data_row89("bill43") = "" Then
                bas01 = bas249
            Else
                ' The converted name is only used for the probe below. bas01 itself is converted
                ' after the If.
                t_acc1 = Modify_table(bas01)
                t_acc1 = Modify_table(t_acc1)
                t_acc1 = Modify_table(t_acc1)
                Try
                    ' Reads one row without a filter. Only whether a row comes back matters here.
                    strSQL47 = "select top 1 * from " & t_acc1 & " "
                    data_adapter47 = New System.Data.SqlClient.SqlDataAdapter(strSQL47, CSUD)
                    data_set47 = New System.Data.DataSet
                    data_adapter47.Fill(data_set47)
                    kk47 = data_set47.Tables(0).Rows.Count - 1
                    If kk47 >= 0 Then
                        bas01 = bas249
                    End If
                Catch ex As Exception
                    bas01 = bas249
                End Try
            End If
            bas01 = Modify_table(bas01)
            bas01 = Modify_table(bas01)
            bas01 = Modify_table(bas01)
            ' An empty bill9 uses bas41, the same account the re-post below writes through
            ' m_count11.
            If data_row89("bill9") = "" Then
                bas03 = Modify_table(bas41)
                bas03 = Modify_table(bas03)
                bas03 = Modify_table(bas03)
            Else
                bas03 = Modify_table(data_row89("bill9"))
                bas03 = Modify_table(bas03)
                bas03 = Modify_table(bas03)
            End If
            ' bast is the customer account (acount) and acc2 the opposite account (opp_aco) stored
            ' on the invoice.
            bast = Modify_table(data_row89("acount"))
            bast = Modify_table(bast)
            bast = Modify_table(bast)
            acc2 = Modify_table(data_row89("opp_aco"))
            acc2 = Modify_table(acc2)
            acc2 = Modify_table(acc2)
            ' An empty m_discount falls back to ComboBox8, or to m_sdis_s when that box is empty
            ' too.
            If data_row89("m_discount") = "" Then
                If ComboBox8.Text.Trim() = "" Then
                    acc3 = m_sdis_s
                    acc3 = Modify_table(acc3)
                    acc3 = Modify_table(acc3)
                Else
                    acc3 = ComboBox8.Text.Trim()
                    acc3 = Modify_table(acc3)
                    acc3 = Modify_table(acc3)
                End If
            Else
                acc3 = Modify_table(data_row89("m_discount"))
                acc3 = Modify_table(acc3)
                acc3 = Modify_table(acc3)
            End If

            ' An empty amo4 falls back to a value from the form, or to selbox.
            If data_row89("amo4") = "" Then
                If ComboBox10.Text.Trim() = "" Then
                    acc4 = selbox
                    acc4 = Modify_table(acc4)
                    acc4 = Modify_table(acc4)
                Else
                    acc4 = ComboBox9.Text.Trim
                    acc4 = Modify_table(acc4)
                    acc4 = Modify_table(acc4)
                End If
            Else
                acc4 = Modify_table(data_row89("amo4"))
                acc4 = Modify_table(acc4)
                acc4 = Modify_table(acc4)
            End If

            ' An empty m_tran falls back to ComboBox9, or to m_tran_s.
            If data_row89("m_tran") = "" Then
                If ComboBox9.Text.Trim() = "" Then
                    tran1 = m_tran_s
                    tran1 = Modify_table(tran1)
                    tran1 = Modify_table(tran1)
                Else
                    tran1 = ComboBox9.Text.Trim
                    tran1 = Modify_table(tran1)
                    tran1 = Modify_table(tran1)
                End If
            Else
                tran1 = Modify_table(data_row89("m_tran"))
                tran1 = Modify_table(tran1)
                tran1 = Modify_table(tran1)
            End If

            ' bill97 and bill151 name the two VAT account tables. They are cleared below only
            ' while bas653 is "1".
            ACC_VAT = Modify_table(data_row89("bill97"))
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT11 = Modify_table(data_row89("bill151"))
            ACC_VAT11 = Modify_table(ACC_VAT11)
            ACC_VAT11 = Modify_table(ACC_VAT11)
            ' Card and two-payment invoices (bill16 "i18") also post to the accounts in bill23,
            ' bill79, bill88, bill24, bill86 and bill89. Each non-empty one is cleared for all
            ' three kinds.
            If data_row89("bill16") = "i18" Then
                If data_row89("bill23") <> "" Then
                    t_p15 = Modify_table(data_row89("bill23"))
                    t_p15 = Modify_table(t_p15)
                    t_p15 = Modify_table(t_p15)
                    ' Each call names a table and four field/value pairs: bnumber = invoice,
                    ' acunt7 = kind, acunt15 = "" and acunt11 = branch. Only the kind changes
                    ' between the three calls.
                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                ' Same clearing for the account in bill79.
                If data_row89("bill79") <> "" Then
                    t_p16 = Modify_table(data_row89("bill79"))
                    t_p16 = Modify_table(t_p16)
                    t_p16 = Modify_table(t_p16)
                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill88") <> "" Then
                    t_p17 = Modify_table(data_row89("bill88"))
                    t_p17 = Modify_table(t_p17)
                    t_p17 = Modify_table(t_p17)
                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill24") <> "" Then
                    ns = Modify_table(data_row89("bill24"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
                If data_row89("bill86") <> "" Then
                    ns = Modify_table(data_row89("bill86"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
                If data_row89("bill89") <> "" Then
                    ns = Modify_table(data_row89("bill89"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
            End If

            ' bill8 empty or "0" uses d_payment. The result is converted to a table name and
            ' cleared near the end.
            If data_row89("bill8") = "" Then
                bill_payment = d_payment
            ElseIf data_row89("bill8") = "0" Then
                bill_payment = d_payment
            Else
                bill_payment = data_row89("bill8")
            End If

            ' Converted three times, as every other account table name is.
            t_payment = Modify_table(bill_payment)
            t_payment = Modify_table(t_payment)
            t_payment = Modify_table(t_payment)

            ' Walks every old bill2 row of this invoice to clear the stock rows it created. The
            ' For variable starts from the string "0".
            For ty = "0" To kk89
                data_row89 = data_set89.Tables(0).Rows(ty)
                material = Get_t(data_row89("material"), 3)
                row_math = data_row89("sum6")
                kind = data_row89("kind")
                ' Sppr turns the position ty of kk89 into ppr, which the progress bar shows.
                Sppr(ty, kk89)
                ProgressBar1.Value = ppr
                ' Each saved line clears its own material table for all three kinds. The 4 branch
                ' also clears the table of every component that drarador009 lists under taa01. The
                ' 5 branch also clears the account named in the line's kind field.
                If row_math = "1" Or row_math = 6 Then

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)

                ElseIf row_math = 4 Then
                    query3 = ("select * from drarador009 where taa01 = @taa01")
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material") & "")

                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For yt As Integer = "0" To kk3
                        data_row3 = data_set3.Tables(0).Rows(yt)
                        material1 = data_row3("taa05")
                        material1 = Get_t(material1, 2)

                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)
                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)
                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)
                    Next

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)
                Else
                    If row_math = 5 Then
                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)

                        ' For service lines the kind field names an account table. It is converted
                        ' and cleared like the other accounts.
                        kind = Modify_table(data_row89("kind"))
                        kind = Modify_table(kind)
                        kind = Modify_table(kind)
                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                    End If
                End If
                ' Clears the libraa19 rows for this number and branch marked "sales". The call is
                ' the same on every pass of the loop.
                Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
            Next
            ' From here each header account is cleared for kinds i1, i2 and i18. Accounts that may
            ' be blank are tested first; VAT accounts are cleared only while bas653 is "1".
            If bas49 <> "" Then
                Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)
                Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)
                Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If
            ' AND means both conditions must hold. With VAT off, VAT rows from an earlier save
            ' stay.
            If ACC_VAT <> "" And bas653 = "1" Then
                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If ACC_VAT11 <> "" And bas653 = "1" Then
                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            ' bas01 already holds bas249 whenever bill43 was blank, so this clears either account.
            If bas01 <> "" Then
                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If

            If bas03 <> "" Then
                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If

            ' The daily table uses its own field names: daily7 for the kind and daily8 for the
            ' number, then daily13 and daily10 for the branch.
            Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", gro1)

            Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", gro1)

            Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", gro1)


            ' The same three deletes with an empty branch value also remove daily rows that were
            ' saved without a branch.
            Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", "")

            Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", "")

            Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", "")

            ' acc3, tran1, acc4 and acc2 are cleared without a blank test.
            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            ' The customer account is cleared only when the invoice had one.
            If bast <> "" Then
                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            ' The payment account is cleared only for kinds i2 and i18; no i1 call is made for it.
            Delet_record90(t_payment, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(t_payment, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            ' bill2 rows go last, for kinds "", i1, i2 and i18. Every header value above was read
            ' from data_row89 before this point, so nothing here depends on the deleted rows.
            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", gro1)
            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", gro1)


            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", gro1)


            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", gro1)


            ' bill144 and bill145 each name one more account. Each is cleared only when it is not
            ' blank.
            If data_row89("bill144") <> "" Then
                tbba_05 = Modify_table(data_row89("bill144"))
                tbba_05 = Modify_table(tbba_05)
                tbba_05 = Modify_table(tbba_05)
                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If data_row89("bill145") <> "" Then
                tbba_05 = Modify_table(data_row89("bill145"))
                tbba_05 = Modify_table(tbba_05)
                tbba_05 = Modify_table(tbba_05)
                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If

            ' The re-post starts here. Account table names now come from the form's current
            ' fields, not the saved row, so a changed account takes effect.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' An empty ComboBox7 is given m_sel, so both m_count1 and the bill2 rows get the
            ' default sales account.
            If ComboBox7.Text = "" Then ComboBox7.Text = m_sel
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            m_count4 = Modify_table(mtgh4)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            If ComboBox9.Text = "" Then ComboBox9.Text = m_tran_s
            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)
            If ComboBox10.Text = "" Then ComboBox10.Text = selbox
            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)
            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)
            ' Run again so cr11 matches the grid as it is now before the line loop.
            Lap_datagridveiw1()

            ' desc is the amount posted to the ComboBox8 account. An empty Label2 is read as "0".
            dis = "0"
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"

            End If

            If Label2.Text = "" Then
                desc = "0"
            Else
                desc = Label2.Text
            End If

            ' tran is TextBox8 as text. It is multiplied by TextBox1 into tq4 below.
            If TextBox8.Text = "" Then
                tran = "0"
            Else
                tran = TextBox8.Text.Trim
            End If
            ' Cash invoices call drawer() before any rows are written.
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then


                drawer()


            End If
            ' Card with a negative Label92 stores Label91, rounded, in defaa, with defaa1 "1".
            ' Otherwise both are "0".
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                If Val(Label92.Text) < 0 Then
                    defaa = Label91.Text
                    defaa = CDbl(defaa.ToString(countn))
                    defaa1 = "1"
                Else
                    defaa = "0"
                    defaa1 = "0"
                End If
            ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ' Credit sales carry no amount in defaa.
                defaa = "0"
                defaa1 = "0"
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then


                ' Cash with depk "1" stores the TextBox16 amount in defaa. depk "0" stores
                ' nothing.
                If depk = "0" Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf depk = "1" Then
                    defaa = TextBox16.Text.Trim
                    defaa = CDbl(defaa.ToString(countn))
                    defaa1 = "1"
                End If

            End If

            ' gold_net adds up each line's profit and gold_mmed1 each line's cost, across the
            ' whole grid.
            Dim gold_net As Decimal = 0
            gold_mmed1 = 0
            ' Walks rows 0 to cr11. raes "1" marks only row 0 as the first line in bill2.
            For i = "0" To cr11
                If i = "0" Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                ' pio "1" skips a row whose name is empty or unreadable. Such rows skip the writes
                ' below, but the libraa19 insert and Up_date_mat after label 55 still run for
                ' them.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value.ToString


                    n_1 = (DataGridView1.Rows(i).Cells("Column2").Value)

                    If n_1 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try
                If pio <> "1" Then
                Sppr(i, cr11)
                ProgressBar1.Value = ppr
                ' Reads the item's kind (mchek), units, factors and account (trem9). These fields
                ' are refreshed only on exactly one match.
                query3 = ("select * from treetable1 where mnumber = @mat or trem10 = @mat or trem11 = @mat")
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", DataGridView1.Rows(i).Cells("Column1").Value & "")

                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    math = data_row3("mchek")
                    kind1 = data_row3("mcom")
                    name3 = TextBox3.Text.Trim() & " " & data_row3("mcom")
                    un1 = data_row3("sub1")
                    un2 = data_row3("sub2")
                    UNI1 = data_row3("unite1")
                    UNI2 = data_row3("unite2")
                    UNI3 = data_row3("unite3")
                    code_acc_mat_ba = data_row3("trem9")
                    code_acc_mat_sa = data_row3("trem9")
                End If
                ' name2 is the item's own stock table, which the material row below is written to.
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                ' t is the item's average cost per base unit at datese, read through get_mmed.
                t = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)

                ' The three branches differ only in the factor: 1, sun1 or sub2. t2 is the base
                ' quantity of the line, (Column3 + Column14) × factor.
                If DataGridView1.Rows(i).Cells("Column4").Value = UNI1 Then

                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                    ' t4 is the price per base unit and t5 the cost per sold unit. Example with
                    ' factor 12, Column3 2, Column14 1, price 60 and t 4: t2 36, t4 5, t5 48.
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * 1
                    gold_mmed1 = gold_mmed1 + t5
                    ' prof is (price − cost) × quantity. With the numbers above, (60 − 48) × 2 =
                    ' 24, and gold_net grows by 24.
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    ' Without a cost the margin is given as 100. A zero margin or a zero price
                    ' gives 0.
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                ' per1 is the margin as a percent of the price: 12 × 100 / 60 =
                                ' 20.
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If

                        End If
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = UNI2 Then
                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * un1
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / un1
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * un1
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If

                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = UNI3 Then
                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * un2
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / un2
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * un2
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If
                End If
                ' t4, prof and gold_net are rounded with counts4, and per1 to two decimals, before
                ' they are written.
                t4 = CDbl(t4.ToString(counts4))
                prof = CDbl(prof.ToString(counts4))

                gold_net = CDbl(gold_net.ToString(counts4))
                per1 = CDbl(per1.ToString("N2"))

                ' total5 is total4 minus this line's base quantity.
                total5 = total4 - t2

                ' d2 records the discount mode: "0" value, "1" rate, 2 multiply. The caller's
                ' radio button decides it.
                If RadioButton1.Checked = True Then
                    d2 = "0"
                ElseIf RadioButton3.Checked = True Then
                    d2 = "1"
                ElseIf RadioButton4.Checked = True Then
                    d2 = 2
                End If
                ' dis is the gap between Column7 and Column9 times the quantity. With 60, 55 and 2
                ' it is 10, and total4x, the gap per unit, is 5.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                dis = CDbl(dis.ToString(counts4))
                total4x = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value)
                total4x = CDbl(total4x.ToString(counts4))
                ' A bill2 row is always written. The material-table row is written only when
                ' Delivery_inv equals the tested value. For math 6 each drarador43 row with this
                ' material in taa03 is also copied to drarador31.
                If math = "1" Or math = 6 Then

                    ' The gold_net and gold_mmed1 passed here are running totals up to this line.
                    ' Update_record10 after the loop overwrites them with the invoice totals.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, DataGridView1.Rows(i).Cells("Column28").Value, "", user_name, "", "", "", ComboBox15.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                    If Delivery_inv = "مباشر" Then

                        ' The material row stores per1 and the average cost t as well as the base
                        ' quantity t2.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                        If math = 6 Then

                            ' For kind 6, each drarador43 row linked to the item through taa03 is
                            ' copied into drarador31 with this invoice's details.
                            strsql16 = ("select * from drarador43 where taa03 = @taa03")
                            data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")
                            data_set16 = New DataSet
                            data_adapter16.Fill(data_set16)
                            kk16 = data_set16.Tables(0).Rows.Count - 1
                            For yt As Integer = "0" To kk16
                                data_row16 = data_set16.Tables(0).Rows(yt)

                                Insert_record003("drarador31", old_orderz, datese, KIND_A, KIND_E, now_number_bill, DataGridView1.Rows(i).Cells("Column11").Value, TextBox2.Text.Trim, Delivery_inv, KIND_BA, KIND_BE, data_row16("taa01"), data_row16("taa02"), data_row16("taa03"), data_row16("taa04"), data_row16("taa05"), data_row16("taa06"), data_row16("taa07"), DataGridView1.Rows(i).Cells("Column18").Value, Delivery_inv, ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Next
                        End If
                    End If


                ElseIf math = 4 Then

                    ' Kind 4 writes one bill2 row for the line itself. Its stock rows are written
                    ' per component below.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc2, per_bank3, "", "", user_name, "", "", "", ComboBox15.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                    If Delivery_inv = "مباشر" Then
                        ' The line's own material row keeps t2 both as quantity and in the next
                        ' slot, and total5 is sent as "0".
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, t2, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")


                        ' drarador009 lists the components of the line's item. Each row gives the
                        ' component's name (taa05), quantity (taa06) and unit (taa07).
                        query3 = ("select * from drarador009 where taa03 = @taa03")

                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")

                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For yt As Integer = "0" To kk3
                            data_row3 = data_set3.Tables(0).Rows(yt)
                            code_mat = data_row3("taa05")
                            mk1 = data_row3("taa06")
                            m_uni = data_row3("taa07")


                            ' The component is looked up by its name. Its factors and unit names
                            ' are refreshed only on exactly one match.
                            strsql14 = ("select * from treetable1 where mname = @mname")
                            data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                            data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", code_mat & "")
                            data_set14 = New DataSet
                            data_adapter14.Fill(data_set14)
                            kk14 = data_set14.Tables(0).Rows.Count - 1
                            If kk14 = "0" Then
                                data_row14 = data_set14.Tables(0).Rows(kk14)
                                un11 = data_row14("sub1")
                                un21 = data_row14("sub2")
                                UNII1 = data_row14("unite1")
                                UNII2 = data_row14("unite2")
                                UNII3 = data_row14("unite3")
                            End If


                            ' t2x is the component quantity for the line, taa06 times Column3.
                            t2x = mk1 * DataGridView1.Rows(i).Cells("Column3").Value
                            ' mmm1 is the component's average cost at datese, looked up with the
                            ' code in taa04.
                            mmm1 = get_mmed(data_row3("taa04"), datese, 2)

                            ' uniq1 converts the component quantity to base units through the
                            ' component's own factor. With taa06 2, a factor of 6 and t2 3, uniq1
                            ' is 12 and t6x is 36.
                            If m_uni = UNII1 Then
                                uniq1 = mk1 * 1
                                mmm2 = mmm1 * 1
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1

                            ElseIf m_uni = UNII2 Then
                                ' The second unit uses un11 and the third un21, the component's
                                ' sub1 and sub2.
                                uniq1 = mk1 * un11
                                mmm2 = mmm1 * un11
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1
                            ElseIf m_uni = UNII3 Then
                                uniq1 = mk1 * un21
                                mmm2 = mmm1 * un21
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1
                            End If

                            ' Get_t turns the component name into its stock table.
                            code_mat = Get_t(code_mat, 2)
                            ' t5x is the component cost, mmm1 times t7x.
                            t5x = mmm1 * t7x
                            Insert_record(code_mat, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "0", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, t10x, mmm1, "0", "0", "", "0", "0", "0", "0", "0", "0", "0", t6x, "0", mmm2, ComboBox2.Text, dis, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmm1, TextBox3.Text, TextBox7.Text, "", "0", t5x, "0", ToolStripComboBox4.Text, ComboBox2.Text, t2x, m_uni, user_name, DomainUpDown1.Text, "0", "0", mmm1, mmm1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", "0", "0", ComboBox19.Text, data_row3("taa02"), "0", KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                        Next
                    End If
                ElseIf math = 5 Then
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", user_name, "", "", "", ComboBox15.Text, DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")

                    Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, t2, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                End If

                ' When the invoice currency equals bas42, the amount is Column3 × Column7 and tq1
                ' is 0. Otherwise tq is also multiplied by TextBox1 and tq1 keeps the unconverted
                ' amount. With 2 × 50 and 3.75, tq is 375 and tq1 100.
                If bas42 = ComboBox3.Text Then
                    tq = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    tq1 = "0"
                    tq5 = DataGridView1.Rows(i).Cells("Column14").Value * t4x
                    tq6 = "0"
                Else
                    ' tq5 and tq6 do the same for Column14 at t4x, the cost last set in the
                    ' component loop.
                    tq = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                    tq1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    tq5 = DataGridView1.Rows(i).Cells("Column14").Value * t4x * TextBox1.Text.Trim
                    tq6 = DataGridView1.Rows(i).Cells("Column14").Value * t4x
                End If
                ' Every amount is rounded with countn before posting.
                tq = CDbl(tq.ToString(countn))
                tq1 = CDbl(tq1.ToString(countn))
                tq5 = CDbl(tq5.ToString(countn))
                tq6 = CDbl(tq6.ToString(countn))

                ' Stock kinds post the line value to the sales account m_count1, in the second
                ' amount slot. A positive tq5 goes to m_count11.
                If math = "1" Or math = 4 Or math = 6 Then

                    If ComboBox7.Text = "" Then ComboBox7.Text = m_sel
                    Insert_record1(m_count1, "0", tq, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    If tq5 > 0 Then

                        Insert_record1(m_count11, "0", tq5, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq6, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    End If
                ElseIf math = 5 Then

                    ' A service item without an account in trem9 only raises a warning. The
                    ' posting below still runs.
                    If code_acc_mat_ba = "" Then
                        MsgBox("لا يوجد ربط للمادة مع حساب ايراد للمادة الخدمية في دليل المواد " & DataGridView1.Rows(i).Cells("Column1").Value, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    ' Service income goes to the item's own trem9 account, plus a matching daily
                    ' row.
                    Insert_record1(code_acc_mat_ba, "0", tq, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", tq, code_acc_mat_sa, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' tq11 adds up service amounts only. It is compared with tq5 after the loop.
                    tq11 = tq11 + tq
                End If
                ' Delivery-order invoices also post quantity × mmed4 to m_count4 in the first
                ' amount slot. These rows use new_number and orderz instead of the invoice number
                ' and old_orderz.
                If Delivery_inv = "أمر تسليم" Then
                    If math = "1" Or math = 4 Or math = 6 Then

                        If bas42 = ComboBox3.Text Then
                            ' As above, the amount is converted by TextBox1 when the currency
                            ' differs from bas42, with tq1 keeping the original.
                            tq = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                            tq1 = "0"

                        Else
                            tq = DataGridView1.Rows(i).Cells("Column3").Value * mmed4 * TextBox1.Text.Trim
                            tq1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                        End If


                        Insert_record1(m_count4, tq, "0", name25, name3, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    End If
                End If
            End If
55:
                ' This runs for every row, including ones skipped by pio, and writes to libraa19
                ' only when bas166 is "1".
                If bas166 = "1" Then

                    Insert_record3("libraa19", now_number_bill, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column56").Value, ToolStripComboBox2.Text, datese, user_name, "sales", "-1", "", "")

                End If

                ' Called once for each grid row with the item code and 1.
                Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)


            Next
            ' Replaces the running totals on every bill2 row of this invoice with the final ones:
            ' gprof = gold_net, perprof = pre_invoce, bill125 = gold_mmed1.
            Update_record10("bill2", "gprof", gold_net, "perprof", pre_invoce, "bill125", gold_mmed1, "bnumber", Modify_num(now_number_bill))
            ' Header amounts are converted by TextBox1: tq2 for TextBox17, tq3 for the discount,
            ' tq4 for TextBox8 and tq5 for Label22. This replaces the per-line tq5.
            tq2 = TextBox17.Text.Trim * TextBox1.Text.Trim
            tq3 = desc * TextBox1.Text.Trim
            tq4 = tran * TextBox1.Text.Trim
            tq5 = Label22.Text.Trim * TextBox1.Text.Trim
            ' mtpx names the account in the daily rows. i1 uses the customer, i2 the customer or
            ' else ComboBox4, and i18 leaves it as it was.
            If KIND_R = "i1" Then
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i2" Then

                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    mtpx = ComboBox4.Text
                End If
            ElseIf KIND_R = "i18" Then

            End If
            ' Credit (i1) puts the whole tq2 on the customer account in the first amount slot,
            ' plus one daily row.
            If KIND_R = "i1" Then

                Insert_record1(name1, tq2, "0", TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then

                ' Cash with a named customer posts tq2 on both sides of the customer account and
                ' again to the cash box. The customer therefore ends even and the box gets the
                ' money.
                Insert_record1(name1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(name1, "0", tq2, TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record1(box1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")


                Insert_record9("daily", tq2, "0", ComboBox4.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", tq2, TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = "0" Then

                ' Cash without a customer, with depk "0", posts only to the box in box1.
                Insert_record1(box1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = "1" Then

                declL = TextBox7.Text
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim
                ' With depk "1", tq2 becomes TextBox16 × TextBox1. Only the paid part goes to the
                ' box.
                tq2 = TextBox16.Text.Trim * TextBox1.Text.Trim

                Insert_record1(box1, tq2, "0", TextBox2.Text.Trim, declL1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "z", d_mklfa, CDbl(TextBox16.Text.Trim), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                ' The rest, Label102, goes to the payment account paypay. Its daily row uses the
                ' absolute value.
                Insert_record1(paypay, CDbl(Label102.Text.Trim), "0", user_name, declL2, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(TextBox16.Text), ComboBox4.Text, "z", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", System.Math.Abs(Val(Label102.Text)), "0", d_payment, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" And depk = "0" Then


                ' i18 depk "0": each of the four amounts in TextBox22, 25, 27 and 29 is converted
                ' by TextBox1. The three card amounts and the cash amount are posted only when not
                ' 0.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                ' With a customer, tq2 goes on both sides of the customer account, so the account
                ' nets to zero for this invoice.
                If TextBox2.Text.Trim <> "" Then
                    Insert_record1(name1, tq2, "0", TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tq2, "0", TextBox2.Text.Trim, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    Insert_record1(name1, "0", tq2, TextBox2.Text.Trim, name31, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", tq2, TextBox2.Text.Trim, name31, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If



                If tqm22 <> 0 Then
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' The bank fee is the rate per_bank1 on the card amount, capped at Top_acc1
                    ' when a cap is set. With 2000, a cap of 1000 and a rate of 0.02 it is 20;
                    ' with 500 it is 10.
                    If per_bank1 > 0 Then

                        If Top_acc1 > 0 Then

                            If tqm22 >= Top_acc1 Then
                                per_ss = Top_acc1 * per_bank1
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm22 * per_bank1
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm22 * per_bank1
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    ' The fee is then multiplied by TextBox1. Only a positive fee is posted.
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        ' The bank account gets the fee in the second amount slot, the fee account
                        ' in the first, and a daily row is written on each side.
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm25 <> 0 Then


                    ' cus_card1 is rebuilt with the second authorization number from TextBox24.
                    ' Card 2 uses bank2 accounts and the Top_acc2 cap.
                    cus_card1 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then

                        If Top_acc2 > 0 Then

                            If tqm25 >= Top_acc2 Then
                                per_ss = Top_acc2 * per_bank2
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm25 * per_bank2
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm25 * per_bank2
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then

                    ' Card 3 uses TextBox26, bank3 accounts and the Top_acc3 cap.
                    cus_card1 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then


                        If Top_acc3 > 0 Then

                            If tqm27 >= Top_acc3 Then
                                per_ss = Top_acc3 * per_bank3
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm27 * per_bank3
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm27 * per_bank3
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm29 <> 0 Then

                    ' The cash part goes to box1 and is described by ComboBox18's text.
                    cus_card1 = ComboBox18.Text
                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If


            ElseIf KIND_R = "i18" And depk = "1" Then
                ' i18 depk "1" posts only the first payment through cards or cash. Its fees use
                ' the rate without any cap.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                ' cus_card3 describes the cash first payment and cus_card4 the remaining amount.
                cus_card3 = "دفعة مقدمة لفاتورة على دفعتين"
                cus_card4 = "المبلغ المتبقي على فاتورة على دفعتين"
                If tqm22 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox9.Text.Trim & ")"
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank1 > 0 Then

                        per_ss = tqm22 * per_bank1
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        ' The fee rows use cus_card2 on the bank side here.
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm25 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then

                        per_ss = tqm25 * per_bank2
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then

                        per_ss = tqm27 * per_bank3
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm29 <> 0 Then


                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
                ' The rest, the absolute Label92, goes to paypay with Label91 alongside, and one
                ' daily row.
                Insert_record1(paypay, System.Math.Abs(Val(Label92.Text)), "0", user_name, cus_card4, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(Label91.Text), ComboBox4.Text, "z", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", System.Math.Abs(Val(Label92.Text)), "0", d_payment, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If

            ' A discount other than "0" posts tq3 to the discount account m_count2 in the first
            ' amount slot.
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, tq3, "0", TextBox2.Text.Trim, name29 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq3, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq3, "0", ComboBox8.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If
            ' VAT is credited again as the save credits it (its rows were deleted above with the invoice's).
            Dim tq_vat As Decimal = Label25.Text.Trim * TextBox1.Text.Trim
            ' VAT goes to the account in ComboBox15, not to the stored bill97, only while VAT is
            ' on and the amount is positive. With Label25 150 and factor 1, 150 is posted in the
            ' second slot.
            If bas653 = "1" AndAlso tq_vat > 0 Then
                ACC_VAT = Modify_table(ComboBox15.Text)
                ACC_VAT = Modify_table(ACC_VAT)
                ACC_VAT = Modify_table(ACC_VAT)
                Insert_record1(ACC_VAT, "0", CStr(tq_vat), TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", CStr(tq_vat), ComboBox15.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If
            ' If the Label22 amount (tq5) differs from the service total tq11, the gap goes to
            ' ComboBox7 in daily. With 500 and 300 that is 200; with no services it is the full
            ' 500.
            If tq11 <> tq5 Then
                If tq11 > 0 Then
                    Insert_record9("daily", "0", tq5 - tq11, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                ElseIf tq11 = 0 Then
                    Insert_record9("daily", "0", tq5, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            End If
            ' A TextBox8 amount other than "0" posts tq4 to m_count3 and box3 on opposite sides,
            ' plus two daily rows.
            If TextBox8.Text.Trim <> "0" Then
                Insert_record1(m_count3, tq4, "0", ComboBox9.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq4, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(box3, "0", tq4, ComboBox10.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq4, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq4, "0", ComboBox9.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, tq4, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", tq4, ComboBox10.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", tq4, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            ' net1 is profit minus the discount and TextBox8. per is its percent of the TextBox17
            ' total: 300 − 50 − 10 = 240, and 240 of 1200 is 20.
            net1 = gold_net - Label2.Text - TextBox8.Text.Trim
            ' A zero total gives per "0" and avoids dividing by zero.
            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = CDbl(per.ToString("N2"))

            ' Only when the salesperson has posting on: counts = Label69 × TextBox1 goes to
            ' per_accc1 in the first slot and per_accc2 in the second. With 25 and 1, 25 each.
            If per_dou = 1 Then
                per_accc1x = Modify_table(per_accc1)
                per_accc1x = Modify_table(per_accc1x)
                per_accc1x = Modify_table(per_accc1x)

                per_accc2x = Modify_table(per_accc2)
                per_accc2x = Modify_table(per_accc2x)
                per_accc2x = Modify_table(per_accc2x)

                Dim counts As Decimal
                counts = Label69.Text.Trim * TextBox1.Text.Trim
                Insert_record1(per_accc1x, counts, "0", per_accc2, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", counts, "0", per_accc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record1(per_accc2x, "0", counts, per_accc1, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", counts, per_accc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' Exit Sub leaves before Catch. Finally still runs, hides Panel2 and turns the grid
            ' back on, on both success and error.
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2567")
        Finally
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End Try


    End Sub

    Dim qr001, qr002, qr003, qr004, qr005, qr006, qr007, qr008, qr009, qr010 As String

    ''' <summary>
    ''' Builds the tag-length-value tax QR (seller, VAT number, time stamp, total with VAT, VAT)
    ''' into PictureBox7 and PictureBox8, as Form167's qr02 does.
    ''' </summary>
    Private Sub qr02()
        'qr02 tamam
        Try

            Dim template_d As String
            Dim template_t As String

            Dim qr1 As String = ""
            Dim qr2 As String = ""

            template_d = ""
            template_t = ""
            ' A field is added only when it has a value. With bas740 empty, the code starts at tag
            ' 02.
            If bas740 <> "" Then
                template_d = convertTohex("01", bas740)
            End If
            If bas741 <> "" Then
                template_t = convertTohex("02", bas741)
            End If
            ' ------------------
            Dim template_3 As String = ""
            ' The date comes from DateTimePicker1 and the time of day from DateTimePicker2. Both
            ' are converted to UTC before formatting.
            qr1 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "yyyy-MM-dd")
            qr2 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "HH:mm:ss")
            qr002 = qr1 + " " + qr2
            ' The time stamp is the date from DateTimePicker1 and the time from DateTimePicker2,
            ' converted to UTC, in the form yyyy-MM-ddTHH:mm:ssZ with 24-hour time.
            qr002 = qr1 + "T" + qr2 + "Z"
            If qr002 <> "" Then
                template_3 = convertTohex("03", qr002)
            End If
            ' ------------------
            Dim template_4 As String = ""
            ' Tag 04 is the total from TextBox41, as text.
            qr004 = TextBox41.Text
            If qr004 <> "" Then
                template_4 = convertTohex("04", qr004)
            End If
            ' ------------------
            Dim template_5 As String = ""
            ' Tag 05 is the VAT from Label25, as text.
            qr005 = Label25.Text
            If qr005 <> "" Then
                template_5 = convertTohex("05", qr005)
            End If
            ' ----------------
            Dim template As String = template_d & template_t & template_3 & template_4 & template_5
            ' This form has no TextBox49, so the Base64 text is kept in qr_base64. If the hex is not
            ' valid, HexToBase64 gives "-1" and that text is what gets encoded.
            Dim qr_base64 As String = HexToBase64(template)
            ' ------------------

            Try

                ' A logo is put in the middle only when bas763 is "1" and PictureBox9 has an
                ' image. Otherwise the Else draws the plain code.
                If bas763 = "1" And PictureBox9.Image IsNot Nothing Then
                    Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    ' 390 × 390 pixels at error level H, the highest QR level, which lets the code
                    ' still be read with the centre covered.
                    Dim matrix As Common.BitMatrix = writer.encode(qr_base64, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    ' Define logo size and position
                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' The logo takes at most 1/3.5 of the code's dark area, and no more than the
                    ' logo's own size. A 350-pixel area gives 100 pixels.
                    Dim logoSize As New System.Drawing.Size(
           Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
           Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
                    ' The logo is centred: (390 − 100) / 2 = 145 on both axes.
                    Dim logoLocation As New System.Drawing.Point(
             CInt((qrBitmap.Width - logoSize.Width) / 2),
           CInt((qrBitmap.Height - logoSize.Height) / 2))

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    ' The code is first copied onto a 32-bit ARGB bitmap so the white box and the
                    ' logo can be drawn over it.
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using

                    ' Get a graphics object to draw the logo on top of the QR code
                    Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

                    ' Clear the space under the image by filling the background with white
                    qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

                    ' Draw the logo onto the QR code bitmap
                    qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
                    ' The drawing surface and the copy of the logo are disposed. finalBitmap is
                    ' kept for display.
                    qrGraphics.Dispose()
                    bmp.Dispose()

                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    ' The same bitmap object is given to both picture boxes.
                    PictureBox8.Image = finalBitmap
                Else
                    ' Without a logo the code is encoded the same way and drawn onto a new bitmap
                    ' with nothing over it.
                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(qr_base64, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using
                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    PictureBox8.Image = finalBitmap

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5420")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5419")
        End Try
    End Sub

    Public Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        ' Builds one tag-length-value field: two tag characters, the byte length as two hex
        ' digits, then the text's UTF-8 bytes in hex. Tag "01" with "abc" gives "0103616263".
        Dim x As String = ""
        ' decValue is shared with StrToHex, which adds to it, so it must be reset here before each
        ' field.
        decValue = 0
        Dim strUTF As String = StrToHex(mtxt)
        ' Hex gives upper case. 3 becomes "03" through the padding below and 20 becomes "14".
        x = Hex(decValue)
        If Len(x) = 1 Then
            x = "0" & x
        End If
        convertTohex = mtag & x & strUTF
    End Function

    Public Function StrToHex(ByRef Datastring As String) As String
        Dim strText As String
        ' Turns text into lower-case hex of its UTF-8 bytes and adds each character's byte count
        ' to decValue. "é" gives "c3a9" and adds 2.
        Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim encodedBytes() As Byte
        encodedBytes = utf8.GetBytes(Datastring)
        ' Encoding to UTF-8 and decoding again gives back the same text for the loop below.
        strText = utf8.GetString(encodedBytes)
        Dim s As String = ""
        Dim s2 As String = ""
        Dim str As String = ""
        ' One character at a time: its UTF-8 bytes go into both the count and the hex string, and
        ' the character is removed from the front.
        While strText.Length > 0
            s = strText.Substring(0, 1).ToString
            decValue += ToByteArray(s).Length
            s2 = ToHex(ToByteArray(s))
            strText = strText.Substring(1, strText.Length - 1)
            str = str & s2
        End While
        StrToHex = str

    End Function

    Public Function ToByteArray(ByVal data As String) As Byte()
        ' UTF-8 bytes of the text. A letter outside ASCII gives two or more bytes.
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function

    Public Function ToHex(ByVal data As Byte()) As String
        ' Two lower-case hex digits per byte: {1, 255} gives "01ff".
        Dim s As New System.Text.StringBuilder(String.Empty)
        For Each b As Byte In data
            s.Append(b.ToString("x2"))
        Next
        ToHex = s.ToString()
    End Function

    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            ' One byte for every two hex digits. With \ , an odd last digit is dropped.
            Dim arrBytes = New Byte(strInput.Length \ 2 - 1) {}
            For i = 0 To arrBytes.Length - 1
                Dim substring = strInput.Substring(i * 2, 2)
                ' Each pair is read as base 16: "61" gives 97.
                arrBytes(i) = Convert.ToByte(substring, 16)
            Next
            ' "0103616263" gives bytes 01 03 61 62 63 and the Base64 text "AQNhYmM=".
            HexToBase64 = System.Convert.ToBase64String(arrBytes)
        Catch ex As Exception
            ' Any bad hex pair makes the function return "-1".
            HexToBase64 = "-1"
        End Try
    End Function

    ''' <summary>
    ''' Builds the readable invoice QR into PictureBox7, as Form167's qr01 does for quotations.
    ''' </summary>
    Private Sub qr01()

        Try

            ' Builds a readable multi-line invoice summary in TextBox42 and encodes that text as a
            ' QR image. A logo from PictureBox9 is put in the middle when there is one.
            nline = Environment.NewLine

            Dim writer As New MultiFormatWriter()
            Dim hints As New Dictionary(Of EncodeHintType, Object)
            hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
            ' Val turns the invoice number into a number, so "00123" is shown as "123".
            qr001 = Val(ToolStripTextBox1.Text.Trim())
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The time is 12-hour with AM/PM: 14:05 shows "02:05 PM".
            qr003 = Format(DateTimePicker2.Value, "hh:mm tt")
            ' Val reads the leading number of each label. "100.50" gives 100.5.
            qr004 = Val(Label26.Text.Trim())
            qr005 = Val(Label25.Text.Trim())
            qr006 = TextBox41.Text.Trim()
            qr007 = TextBox9.Text.Trim()
            qr008 = TextBox28.Text.Trim()
            qr009 = TextBox15.Text.Trim()
            qr010 = bas746

            ' The lines are joined with Environment.NewLine. The same text is the QR content, so a
            ' change here changes what a scanner reads.
            TextBox42.Text = bas740 + nline +
                "الرقم الضريبي : " + bas741 + nline +
                "العنوان : " + bas745 + nline +
                "فاتورة مبيعات" + nline +
                "رقم االفاتورة : " + qr001 + nline +
                "التاريخ : " + qr002 + nline +
                "الوقت : " + qr003 + nline +
                "اسم المشتري : " + qr007 + nline +
                "الرقم الضريبي المشتري :" + qr008 + nline +
                "عنوان المشتري : " + qr009 + nline +
                "المجموع قبل الضريبة : " + qr004 + nline +
                "ضريبة القيمة المضافة : " + qr005 + nline +
                "المجموع شامل الضريبة : " + qr006

            ' 500 × 500 pixels at level H, with UTF-8 so the text outside ASCII is encoded
            ' correctly.
            Dim matrix As Common.BitMatrix = writer.encode(TextBox42.Text, BarcodeFormat.QR_CODE, 500, 500, hints)
            ' Create QR code bitmap
            Dim barcodeWriter As New BarcodeWriter
            Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)
            ' With no logo in PictureBox9 the code is shown without one.
            If PictureBox9.Image Is Nothing Then PictureBox7.Image = qrBitmap : Exit Sub
            ' Copies the logo into a new bitmap so it can be drawn and disposed without touching
            ' PictureBox9's image.
            Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

            ' Define logo size and position
            Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

            ' The logo size and position are worked out the same way as in qr02, from the code's
            ' dark area.
            Dim logoSize As New System.Drawing.Size(
               Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
               Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
            Dim logoLocation As New System.Drawing.Point(
               CInt((qrBitmap.Width - logoSize.Width) / 2),
               CInt((qrBitmap.Height - logoSize.Height) / 2))

            ' Create a new bitmap that will be the final result
            Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                ' Draw the QR code bitmap to the final bitmap
                g.DrawImage(qrBitmap, 0, 0)
            End Using

            ' Get a graphics object to draw the logo on top of the QR code
            Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

            ' Clear the space under the image by filling the background with white
            qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

            ' Draw the logo onto the QR code bitmap
            qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
            qrGraphics.Dispose()
            bmp.Dispose()

            ' Display the result in your application.
            PictureBox7.Image = finalBitmap

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5376")
        End Try

    End Sub

    ' The fields of DataGridView1_CellEndEdit and Chek_date_ex below, as Form176 declares them.
    Private data_adapter37 As System.Data.SqlClient.SqlDataAdapter
    Private data_adapter45 As System.Data.SqlClient.SqlDataAdapter
    Private data_row37 As DataRow
    Private data_row45 As DataRow
    Private kk37 As Integer
    Private kk45 As Integer
    ''' <summary>
    ''' rd1 holds the trimmed code of the row whose quantity columns are being recalculated.
    ''' </summary>
    Private rd1 As String
    Dim strSQL37 As String
    Dim strSQL45 As String
    ''' <summary>
    ''' con_sfr holds the format ("n0" to "n5") used to round the numeric quantity in Column5. It
    ''' comes from the item's trem32.
    ''' </summary>
    Dim con_sfr As String
    Dim l_u_nm1 As String
    Dim now_date_exp As String
    Dim mmma As Decimal
    Dim mmmaQ As Decimal
    ''' <summary>
    ''' uu and ron are both the current row index. Handlers set them before using them, and a
    ''' failure to read the row gives 0.
    ''' </summary>
    Dim uu, ron As Integer
    ''' <summary>
    ''' unit_2 is the item's numeric-unit factor (trem27). Column5 and Column3 are converted between
    ''' each other with it.
    ''' </summary>
    Dim unit_2 As Decimal
    Dim pr_un1 As Decimal
    ''' <summary>
    ''' v1per1 is the VAT divisor built from Pvat. d_price_i, the net price, is d_price / v1per1.
    ''' </summary>
    Dim v1per1 As Decimal
    Dim d_price_i As Decimal
    ''' <summary>
    ''' r1_n1 and r1_n2 hold the expiry date being tested and the last one tested in Chek_date_ex.
    ''' </summary>
    Dim r1_n1 As String
    Dim r1_n2 As String

    ''' <summary>
    ''' Takes the item typed or scanned on a line (code, barcode or name): fills its name, units,
    ''' price, tax and expiry, then the totals; as in Form176, whose lines have the same columns.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try

            ' basee is "1" only while a recalculation block below is writing. Each block's Finally
            ' sets it back to 0, so a call arriving meanwhile skips the whole body.
            If basee = Val("0") Then
                Dim greencolumn, kk1 As Integer
                Try
                    ' greencolumn picks the branch below. An unreadable current cell gives 4,
                    ' which none of the branches handle.
                    greencolumn = DataGridView1.CurrentCell.ColumnIndex
                Catch ex As Exception
                    greencolumn = 4
                End Try
                Try
                    ron = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    ron = Val("0")
                End Try
                Try
                    uu = DataGridView1.CurrentRow.Index
                Catch ex As Exception
                    uu = Val("0")
                End Try
                ' Nothing compares equal to "" in VB, so a new row with no code, name or
                ' other-language name leaves the handler.
                If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then
                    Exit Sub
                Else
                    ' Empty or zero quantities get defaults: Column3 1 and Column5 1, the other
                    ' numbers "0". Later maths then never sees an empty cell.
                    If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column3").Value = "1"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column14").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column14").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column5").Value = "1"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column7").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column7").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column29").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column8").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column8").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column9").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column9").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column10").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column10").Value = "0"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column5").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column5").Value = "1"
                    End If
                    If Val(DataGridView1.Rows(uu).Cells("Column24").Value) = 0 Then
                        DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                    End If
                    Dim cell As DataGridViewComboBoxCell
                    ' A line without a value in Column11 gets ComboBox2's choice, and one without
                    ' Column18 gets ComboBox13's.
                    cell = CType(DataGridView1.Rows(uu).Cells("Column11"), DataGridViewComboBoxCell)
                    If cell.Value = "" Then
                        cell.Dispose()
                        cell.Value = ComboBox2.Text
                    End If
                    Dim cell374 As DataGridViewComboBoxCell
                    cell374 = CType(DataGridView1.Rows(uu).Cells("Column18"), DataGridViewComboBoxCell)
                    If cell374.Value = "" Then
                        cell374.Dispose()
                        cell374.Value = ComboBox13.Text
                    End If
                    Dim p1, p2 As String
                    p1 = ""
                    p2 = ""
                    Try
                        ' p1 is the typed code. An empty cell makes ToString throw and leaves p1
                        ' as "".
                        p1 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                    Catch ex As Exception
                        If p1 = Nothing Then
                            p1 = ""
                        End If
                    End Try

                    Dim ff374 As String
                    Try
                        ff374 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                    Catch ex As Exception
                        If ff374 = Nothing Then
                            ff374 = ""
                        End If
                    End Try
                    Try
                        ' p2 is the name to look up. close_lan 2 reads the other-language name in
                        ' Column15 and 1 or 3 read Column2.
                        If close_lan = 1 Then
                            p2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                        ElseIf close_lan = 2 Then
                            p2 = DataGridView1.Rows(uu).Cells("Column15").Value.ToString
                        ElseIf close_lan = 3 Then
                            p2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                        End If
                    Catch ex As Exception
                        If p2 = Nothing Then
                            p2 = ""
                        End If
                    End Try
                    Try
                        ' Column 20: a total typed into Column10 sets the net unit price Column9 =
                        ' total / Column3. With 90 and 3 that is 30.
                        If greencolumn = 20 Then
                            If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then
                                basee = Val("1")
                                Dim unit_1 As Decimal

                                unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)


                                unit_1 = unit_1.ToString(countn)

                                DataGridView1.Rows(ron).Cells("Column9").Value = unit_1

                                ' With a discount in Column8, Column7 is built back up from
                                ' Column9. Value mode: 30 + 5 = 35. Rate mode: 30 × 100 / (100 −
                                ' 10) = 33.33. Multiply mode: 30 × Column8.
                                If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then

                                    Dim p_1 As Decimal
                                    If RadioButton1.Checked = True Then
                                        p_1 = unit_1 + DataGridView1.Rows(ron).Cells("Column8").Value
                                    ElseIf RadioButton3.Checked = True Then
                                        p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                    ElseIf RadioButton4.Checked = True Then
                                        p_1 = unit_1 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                    End If
                                    p_1 = p_1.ToString(countn)

                                    DataGridView1.Rows(ron).Cells("Column7").Value = p_1
                                Else

                                    DataGridView1.Rows(ron).Cells("Column7").Value = unit_1

                                End If
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        ' Finally sets basee back to 0 even if the division or a cell write fails.
                        basee = Val("0")
                    End Try
                    Try
                        If greencolumn = 22 Then

                            ' Column 22: a numeric quantity in Column5 is converted into Column3
                            ' through the factor in Column28.
                            If Val(DataGridView1.Rows(ron).Cells("Column5").Value) > 0 Then
                                basee = Val(1)
                                Dim unit_1 As Decimal


                                unit_2 = Val(DataGridView1.Rows(ron).Cells("Column28").Value)
                                If unit_2 > 0 Then

                                    If bas565 = "" Then

                                        ' bas565 "" divides: Column5 24 with factor 12 gives
                                        ' Column3 2. The total is quantity × price, so Column9
                                        ' comes out equal to Column7.
                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value / unit_2, countn)
                                        DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                        unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)

                                        unit_1 = unit_1.ToString(countn)

                                        DataGridView1.Rows(ron).Cells("Column9").Value = unit_1

                                        If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then

                                            Dim p_1 As Decimal
                                            If RadioButton1.Checked = True Then
                                                p_1 = unit_1 + DataGridView1.Rows(ron).Cells("Column8").Value
                                            ElseIf RadioButton3.Checked = True Then
                                                p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                            ElseIf RadioButton4.Checked = True Then
                                                p_1 = unit_1 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                            End If
                                            p_1 = p_1.ToString(countn)

                                            DataGridView1.Rows(ron).Cells("Column7").Value = p_1
                                        Else

                                            DataGridView1.Rows(ron).Cells("Column7").Value = unit_1

                                        End If
                                    ElseIf bas565 = "1" Then
                                        ' bas565 "1" multiplies instead: Column5 2 with factor 12
                                        ' gives Column3 24. Column24 is then Column9 times the
                                        ' factor.
                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value * unit_2, countn)
                                        DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                        unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)

                                        unit_1 = unit_1.ToString(countn)

                                        DataGridView1.Rows(ron).Cells("Column9").Value = unit_1

                                        If Val(DataGridView1.Rows(ron).Cells("Column8").Value) > 0 Then

                                            Dim p_1 As Decimal
                                            If RadioButton1.Checked = True Then
                                                p_1 = unit_1 + DataGridView1.Rows(ron).Cells("Column8").Value
                                            ElseIf RadioButton3.Checked = True Then
                                                p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron).Cells("Column8").Value))
                                            ElseIf RadioButton4.Checked = True Then
                                                p_1 = unit_1 * Val(DataGridView1.Rows(ron).Cells("Column8").Value)
                                            End If
                                            p_1 = p_1.ToString(countn)

                                            DataGridView1.Rows(ron).Cells("Column7").Value = p_1
                                        Else

                                            DataGridView1.Rows(ron).Cells("Column7").Value = unit_1

                                        End If

                                        DataGridView1.Rows(ron).Cells("Column24").Value = Format(DataGridView1.Rows(ron).Cells("Column9").Value * unit_2, countn)

                                    End If
                                End If


                            End If

                        End If

                    Catch ex As Exception

                    Finally
                        basee = Val("0")
                    End Try
                    Try
                        If greencolumn = 20 Then

                            ' Does the same total-to-price work on the row above (ron − 1). On row
                            ' 0 the index is −1, the read fails and the empty Catch ignores it.
                            If Val(DataGridView1.Rows(ron - 1).Cells("Column10").Value) > 0 Then

                                basee = Val("1")
                                Dim unit_1 As Decimal



                                unit_1 = Val(DataGridView1.Rows(ron - 1).Cells("Column10").Value) / Val(DataGridView1.Rows(ron - 1).Cells("Column3").Value)
                                unit_1 = unit_1.ToString(countn)
                                DataGridView1.Rows(ron - 1).Cells("Column9").Value = unit_1
                                If Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value) > 0 Then

                                    Dim p_1 As Decimal
                                    If RadioButton1.Checked = True Then
                                        p_1 = unit_1 + DataGridView1.Rows(ron - 1).Cells("Column8").Value
                                    ElseIf RadioButton3.Checked = True Then
                                        p_1 = (unit_1 * 100) / (100 - Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value))
                                    ElseIf RadioButton4.Checked = True Then
                                        p_1 = unit_1 * Val(DataGridView1.Rows(ron - 1).Cells("Column8").Value)
                                    End If
                                    p_1 = p_1.ToString(countn)

                                    DataGridView1.Rows(ron - 1).Cells("Column7").Value = p_1
                                Else

                                    DataGridView1.Rows(ron - 1).Cells("Column7").Value = unit_1

                                End If

                            End If


                        End If
                    Catch ex As Exception

                    Finally
                        basee = Val("0")
                    End Try
                    ' Columns 8 and 9: the numeric quantity is recalculated from Column3 and the
                    ' item's price, units and factor are read again.
                    If greencolumn = 8 Or greencolumn = 9 Then
                        rd1 = (DataGridView1.Rows(uu).Cells("Column1").Value.ToString.Trim)
                        If rd1 <> "" Then

                            ' AND binds tighter than OR, so this matches the exact item number
                            ' when mchek is 1, 4, 5 or 6.
                            strSQL37 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter37 = New SqlDataAdapter(strSQL37, Global.Drarador.Module1.CSUD)
                            data_adapter37.SelectCommand.Parameters.AddWithValue("@p", rd1)
                            data_set37 = New System.Data.DataSet
                            data_adapter37.Fill(data_set37)
                            kk37 = data_set37.Tables(0).Rows.Count - 1
                            If kk37 = Val("0") Then
                                data_row37 = data_set37.Tables(0).Rows(kk37)
                                ' Get_price fills d_price for this item, customer and price list.
                                ' Column24 below is derived from it.
                                Get_price(data_row37.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                unit_2 = Val(data_row37.Item("trem27"))
                                ' A factor of 0 or less only raises a warning. The maths below
                                ' still runs with it.
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                con_sfr = Val(data_row37.Item("trem32"))
                                ' trem32 sets the decimals of the numeric quantity: 0 to 4 map to
                                ' "n0" to "n4", 5 or more to "n5". With "n2", 3.456 shows as 3.46.
                                If con_sfr = "0" Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = "1" Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = "2" Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = "3" Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If


                                ' bas565 "" means Column5 = factor × Column3. bas566 "1" also
                                ' rounds Column5 up to a whole number.
                                If bas565 = "" Then

                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                    End If
                                    If unit_2 > 0 Then
                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value / unit_2, countn)
                                    End If

                                    ' Column10 is the line total, Column3 × Column7, kept in step
                                    ' with the new quantity.
                                    DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")

                                    ' Column24 is the price per numeric unit, d_price / factor:
                                    ' 120 / 12 = 10. A zero price or factor compares equal to
                                    ' Nothing, so those cases skip the division.
                                    If d_price <> Nothing Then
                                        If unit_2 <> Nothing Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                    End If

                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row37.Item("trem27")
                                ElseIf bas565 = "1" Then
                                    ' bas565 "1" reverses the direction: Column5 = Column3 /
                                    ' factor, rounded up when bas566 is "1".
                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                    End If


                                    ' Column3 is recomputed from Column5 only while the Column5
                                    ' column is visible.
                                    If DataGridView1.Columns("Column5").Visible = True Then

                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value * unit_2, countn)

                                    End If

                                    DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")
                                    If d_price <> Nothing Then
                                        If unit_2 <> Nothing Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row37.Item("trem27")
                                End If
                            End If
                        End If
                    End If
                    ' Column 12 recomputes only the numeric quantity and Column24. Column24 is
                    ' based on the line's own price in Column7, not the list price.
                    If greencolumn = 12 Then
                        rd1 = (DataGridView1.Rows(uu).Cells("Column1").Value.ToString.Trim)
                        If rd1 <> "" Then

                            strSQL37 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter37 = New SqlDataAdapter(strSQL37, Global.Drarador.Module1.CSUD)
                            data_adapter37.SelectCommand.Parameters.AddWithValue("@p", rd1)
                            data_set37 = New System.Data.DataSet
                            data_adapter37.Fill(data_set37)
                            kk37 = data_set37.Tables(0).Rows.Count - 1
                            If kk37 = Val("0") Then
                                data_row37 = data_set37.Tables(0).Rows(kk37)

                                unit_2 = Val(data_row37.Item("trem27"))
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                con_sfr = Val(data_row37.Item("trem32"))
                                If con_sfr = "0" Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = "1" Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = "2" Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = "3" Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If

                                Dim m1 As Decimal


                                m1 = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                DataGridView1.Rows(uu).Cells("Column5").Value = Format(m1, con_sfr)


                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")
                                If d_price <> Nothing Then
                                    If unit_2 <> Nothing Then
                                        pr_un1 = DataGridView1.Rows(uu).Cells("Column7").Value / unit_2
                                    Else
                                        pr_un1 = DataGridView1.Rows(uu).Cells("Column7").Value
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                Else
                                    DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                End If


                            End If
                        End If
                    End If
                    Try
                        ' Columns 10 and 11: a change of unit re-prices the line through
                        ' Get_price_un and puts that unit's code from br11 into Column1.
                        If greencolumn = 10 Or greencolumn = 11 Then

                            basee = Val("1")
                            Dim b1, b2, c As String
                            c = DataGridView1.Rows(ron).Cells("Column1").Value
                            b1 = DataGridView1.Rows(ron).Cells("Column2").Value
                            b2 = DataGridView1.Rows(ron).Cells("Column4").Value
                            Get_price_un(b1, TextBox2.Text.Trim, ComboBox6.Text, b2, c, DataGridView1.Rows(ron).Cells("Column4").Value, ron)
                            DataGridView1.Rows(ron).Cells("Column1").Value = br11
                            If l_u_nm1 <> b2 Then
                                ' The list price fills Column7 only while the line has no price.
                                If Val(DataGridView1.Rows(ron).Cells("Column7").Value) = 0 Then

                                    DataGridView1.Rows(ron).Cells("Column7").Value = d_price.ToString(countn)
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        basee = Val("0")
                    End Try


                    ' Column 0: a code was typed. The match order is exact item number, exact
                    ' trem10, exact trem11, libraa14 alias, then contains-matches on item number,
                    ' trem10 and trem11.
                    If greencolumn = 0 Then
                        If p1 = "" Then
                        Else
                            Dim cell5, cell6 As DataGridViewComboBoxCell
                            cell5 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                            cell6 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                            ' Exact item-number lookup. Only exactly one row fills the line. Any
                            ' other count moves on to trem10.
                            strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                            data_set1 = New System.Data.DataSet
                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            Try
                                ' wd3 keeps the unit the line already had, so the unit can be kept
                                ' if it belongs to the new item.
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch ex As Exception
                                wd3 = ""
                            End Try


                            ' Both drop-downs are emptied and refilled, so they list only this
                            ' item's units.
                            cell5.Items.Clear()
                            cell6.Items.Clear()
                            If kk1 = Val("0") Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                ' Unit names come from unite1 to unite3 and the second list from
                                ' trem25, trem28 and trem29. Blank second and third entries are
                                ' left out.
                                cell5.Items.Add(data_row1.Item("unite1"))
                                If data_row1.Item("unite2") <> "" Then
                                    cell5.Items.Add(data_row1.Item("unite2"))
                                End If
                                If data_row1.Item("unite3") <> "" Then
                                    cell5.Items.Add(data_row1.Item("unite3"))
                                End If
                                cell6.Items.Add(data_row1.Item("trem25"))
                                If data_row1.Item("trem28") <> "" Then
                                    cell6.Items.Add(data_row1.Item("trem28"))
                                End If
                                If data_row1.Item("trem29") <> "" Then
                                    cell6.Items.Add(data_row1.Item("trem29"))
                                End If


                                cell5.Dispose()
                                cell6.Dispose()

                                ' The current unit is kept when it belongs to the item. Unit 2 or
                                ' 3 is kept only when that unit has no barcode of its own in
                                ' trem10 or trem11; otherwise unit 1 is used.
                                If wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                    cell5.Value = data_row1.Item("unite1")
                                    cell6.Value = data_row1.Item("trem25")
                                ElseIf wd3 = data_row1.Item("unite2") And data_row1.Item("unite2") <> "" Or wd3 = data_row1.Item("trem28") And data_row1.Item("trem28") <> "" Then
                                    If data_row1.Item("trem10") = "" Then
                                        cell5.Value = data_row1.Item("unite2")
                                        cell6.Value = data_row1.Item("trem28")
                                    Else
                                        cell5.Value = data_row1.Item("unite1")
                                        cell6.Value = data_row1.Item("trem25")
                                    End If

                                ElseIf wd3 = data_row1.Item("unite3") And data_row1.Item("unite3") <> "" Or wd3 = data_row1.Item("trem29") And data_row1.Item("trem29") <> "" Then
                                    If data_row1.Item("trem11") = "" Then

                                        cell5.Value = data_row1.Item("unite3")
                                        cell6.Value = data_row1.Item("trem29")
                                    Else


                                        cell5.Value = data_row1.Item("unite1")
                                        cell6.Value = data_row1.Item("trem25")
                                    End If

                                Else
                                    cell5.Value = data_row1.Item("unite1")
                                    cell6.Value = data_row1.Item("trem25")
                                End If

                                ' Fills the name, the other-language name and trem33 from the item
                                ' record.
                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                ' When Custom10 equals the tested value, an empty Column12 gets
                                ' the item name.
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                    End If
                                End If

                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                ' Same VAT split as CellValueChanged. Here the prices fill only
                                ' empty lines: Column7 when it is "0" and Column44 when it is
                                ' empty or "0".
                                If bas653 = "1" Then
                                    If bas191 = "1" Then
                                        If Pvat = "0" Then
                                            v1per1 = 1
                                        ElseIf Pvat.Length = 1 Then
                                            v1per1 = "1.0" & Pvat
                                        ElseIf Pvat.Length = 2 Then
                                            v1per1 = "1." & Pvat
                                        Else
                                            v1per1 = 1 + Val(Pvat) / 100
                                        End If


                                        ' With d_price 115 and Pvat "15", d_price_i is 100. It
                                        ' goes into Column7 only if the line has no price yet.
                                        d_price_i = d_price / v1per1
                                        d_price_i = Format(d_price_i, countn)
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                        End If

                                    Else
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If
                                    End If

                                Else
                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    End If
                                End If


                                DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                ' The VAT rate fills only a zero rate and the discount only a "0"
                                ' discount, so values typed by the user are kept.
                                If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                End If
                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                End If
                                ' bas20 "1" uses the earliest expiry with stock from Chek_date_ex.
                                ' Column17 is replaced only while it still holds today's date.
                                If bas20 = "1" Then
                                    Chek_date_ex(p1)
                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                    End If
                                Else
                                    ' With expiry tracking off, Column17 is simply today.
                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now
                                End If
                                ' The factor and rounding are read again for the numeric-quantity
                                ' block that follows.
                                unit_2 = Val(data_row1.Item("trem27"))
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                con_sfr = Val(data_row1.Item("trem32"))
                                If con_sfr = "0" Then
                                    con_sfr = "n0"
                                ElseIf con_sfr = "1" Then
                                    con_sfr = "n1"
                                ElseIf con_sfr = "2" Then
                                    con_sfr = "n2"
                                ElseIf con_sfr = "3" Then
                                    con_sfr = "n3"
                                ElseIf con_sfr = 4 Then
                                    con_sfr = "n4"
                                ElseIf con_sfr >= 5 Then
                                    con_sfr = "n5"
                                End If


                                If bas565 = "" Then

                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        ' As in the other branches, bas566 "1" rounds Column5 up
                                        ' and works Column3 out again from the unrounded value.
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                    End If
                                ElseIf bas565 = "1" Then
                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                    If bas566 = "" Then
                                        mmma = Format(mmma, con_sfr)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                    ElseIf bas566 = "1" Then
                                        mmma = Format(mmma, con_sfr)
                                        mmmaQ = Math.Ceiling(mmma)
                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                    End If
                                End If
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")

                                If d_price <> Nothing Then
                                    If unit_2 <> Nothing Then
                                        pr_un1 = d_price / unit_2
                                    Else
                                        pr_un1 = d_price
                                    End If
                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                Else
                                    DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                End If

                            Else
                                Dim cell117, cell417 As DataGridViewComboBoxCell
                                cell117 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                cell417 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                ' Exact trem10 match: the line is set to unit 2 (unite2 and
                                ' trem28) without checking the current unit.
                                strSQL1 = "select * from treetable1 where mchek = '1' and trem10 = @p or mchek = 4 and trem10 = @p or mchek = 5 and trem10 = @p or mchek = 6 and trem10 = @p"
                                data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                data_set1 = New System.Data.DataSet
                                data_adapter1.Fill(data_set1)
                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                cell117.Items.Clear()
                                cell417.Items.Clear()
                                If kk1 = Val("0") Then
                                    data_row1 = data_set1.Tables(0).Rows(kk1)


                                    cell117.Dispose()
                                    cell417.Dispose()

                                    cell117.Items.Add(data_row1.Item("unite1"))


                                    If data_row1.Item("unite2") <> "" Then
                                        cell117.Items.Add(data_row1.Item("unite2"))
                                    End If
                                    If data_row1.Item("unite3") <> "" Then
                                        cell117.Items.Add(data_row1.Item("unite3"))
                                    End If

                                    cell417.Items.Add(data_row1.Item("trem25"))

                                    If data_row1.Item("trem28") <> "" Then
                                        cell417.Items.Add(data_row1.Item("trem28"))
                                    End If
                                    If data_row1.Item("trem29") <> "" Then
                                        cell417.Items.Add(data_row1.Item("trem29"))
                                    End If


                                    ' A trem10 code always means unit 2 here, and a trem11 code
                                    ' unit 3.
                                    cell117.Value = data_row1.Item("unite2")
                                    cell417.Value = data_row1.Item("trem28")


                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                    If Custom10 = "حربه" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                        End If
                                    End If
                                    Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                    If bas653 = "1" Then
                                        If bas191 = "1" Then
                                            If Pvat = "0" Then
                                                v1per1 = 1
                                            ElseIf Pvat.Length = 1 Then
                                                v1per1 = "1.0" & Pvat
                                            ElseIf Pvat.Length = 2 Then
                                                v1per1 = "1." & Pvat
                                            Else
                                                v1per1 = 1 + Val(Pvat) / 100
                                            End If


                                            d_price_i = d_price / v1per1
                                            d_price_i = Format(d_price_i, countn)
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                            End If
                                            If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                            End If

                                        Else
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                        End If

                                    Else
                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        End If
                                    End If


                                    DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                    If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                        DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                    End If
                                    If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                    End If

                                    unit_2 = Val(data_row1.Item("trem27"))
                                    If unit_2 <= 0 Then
                                        MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    End If

                                    con_sfr = Val(data_row1.Item("trem32"))
                                    If con_sfr = "0" Then
                                        con_sfr = "n0"
                                    ElseIf con_sfr = "1" Then
                                        con_sfr = "n1"
                                    ElseIf con_sfr = "2" Then
                                        con_sfr = "n2"
                                    ElseIf con_sfr = "3" Then
                                        con_sfr = "n3"
                                    ElseIf con_sfr = 4 Then
                                        con_sfr = "n4"
                                    ElseIf con_sfr >= 5 Then
                                        con_sfr = "n5"
                                    End If

                                    ' This path sets Column5 directly, using factor × Column3. The
                                    ' bas565 and bas566 settings are not applied.
                                    DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)
                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                    If d_price <> Nothing Then
                                        If unit_2 <> Nothing Then
                                            pr_un1 = d_price / unit_2
                                        Else
                                            pr_un1 = d_price
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                    End If

                                Else

                                    Dim cell118, cell418 As DataGridViewComboBoxCell
                                    cell118 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                    cell418 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                    ' Exact trem11 match: the line is set to unit 3.
                                    strSQL1 = "select * from treetable1 where mchek = '1' and trem11 = @p or mchek = 4 and trem11 = @p or mchek = 5 and trem11 = @p or mchek = 6 and trem11 = @p"
                                    data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                    data_set1 = New System.Data.DataSet
                                    data_adapter1.Fill(data_set1)
                                    kk1 = data_set1.Tables(0).Rows.Count - 1
                                    cell118.Items.Clear()
                                    cell418.Items.Clear()
                                    If kk1 = Val("0") Then
                                        data_row1 = data_set1.Tables(0).Rows(kk1)

                                        cell118.Dispose()
                                        cell418.Dispose()

                                        cell118.Items.Add(data_row1.Item("unite1"))
                                        If data_row1.Item("unite2") <> "" Then
                                            cell118.Items.Add(data_row1.Item("unite2"))
                                        End If
                                        If data_row1.Item("unite3") <> "" Then
                                            cell118.Items.Add(data_row1.Item("unite3"))
                                        End If
                                        cell418.Items.Add(data_row1.Item("trem25"))
                                        If data_row1.Item("trem28") <> "" Then
                                            cell418.Items.Add(data_row1.Item("trem28"))
                                        End If
                                        If data_row1.Item("trem29") <> "" Then
                                            cell418.Items.Add(data_row1.Item("trem29"))
                                        End If

                                        cell118.Value = data_row1.Item("unite3")
                                        cell418.Value = data_row1.Item("trem29")


                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                        If Custom10 = "حربه" Then
                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                            End If
                                        End If
                                        Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                        If bas653 = "1" Then
                                            If bas191 = "1" Then
                                                If Pvat = "0" Then
                                                    v1per1 = 1
                                                ElseIf Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If


                                                d_price_i = d_price / v1per1
                                                d_price_i = Format(d_price_i, countn)
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                End If

                                            Else
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If
                                            End If

                                        Else
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                        End If

                                        DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                        If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                        End If

                                        unit_2 = Val(data_row1.Item("trem27"))
                                        If unit_2 <= 0 Then
                                            MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                        End If

                                        con_sfr = Val(data_row1.Item("trem32"))
                                        If con_sfr = "0" Then
                                            con_sfr = "n0"
                                        ElseIf con_sfr = "1" Then
                                            con_sfr = "n1"
                                        ElseIf con_sfr = "2" Then
                                            con_sfr = "n2"
                                        ElseIf con_sfr = "3" Then
                                            con_sfr = "n3"
                                        ElseIf con_sfr = 4 Then
                                            con_sfr = "n4"
                                        ElseIf con_sfr >= 5 Then
                                            con_sfr = "n5"
                                        End If

                                        DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)

                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                        If d_price <> Nothing Then
                                            If unit_2 <> Nothing Then
                                                pr_un1 = d_price / unit_2
                                            Else
                                                pr_un1 = d_price
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                        End If

                                    Else
                                        Dim cellm7, cellm8 As DataGridViewComboBoxCell
                                        cellm7 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                        cellm8 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                        ' libraa14 maps other codes (taa03) to an item number
                                        ' (taa02). With several rows the last one is used.
                                        strSQL45 = "select * from libraa14 where taa03 = @p"
                                        data_adapter45 = New SqlDataAdapter(strSQL45, Global.Drarador.Module1.CSUD)
                                        data_adapter45.SelectCommand.Parameters.AddWithValue("@p", p1)
                                        data_set45 = New System.Data.DataSet
                                        data_adapter45.Fill(data_set45)
                                        kk45 = data_set45.Tables(0).Rows.Count - 1
                                        If kk45 >= 0 Then
                                            ' unt_us "1" records that the code was found through
                                            ' libraa14.
                                            unt_us = Val("1")
                                            data_row45 = data_set45.Tables(0).Rows(kk45)
                                            ' The alias's item number is looked up like a typed
                                            ' code, and the line's unit kept when it belongs to
                                            ' the item.
                                            strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = '4' and mnumber = @p or mchek = '5' and mnumber = @p or mchek = '6' and mnumber = @p"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", data_row45.Item("taa02").ToString)
                                            data_set1 = New System.Data.DataSet
                                            data_adapter1.Fill(data_set1)
                                            kk1 = data_set1.Tables(0).Rows.Count - 1

                                            Try
                                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                            Catch ex As Exception
                                                wd3 = ""
                                            End Try

                                            cell5.Items.Clear()
                                            cell6.Items.Clear()
                                            If kk1 = Val("0") Then
                                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                                cell5.Items.Add(data_row1.Item("unite1"))
                                                If data_row1.Item("unite2") <> "" Then
                                                    cell5.Items.Add(data_row1.Item("unite2"))
                                                End If
                                                If data_row1.Item("unite3") <> "" Then
                                                    cell5.Items.Add(data_row1.Item("unite3"))
                                                End If
                                                cell6.Items.Add(data_row1.Item("trem25"))
                                                If data_row1.Item("trem28") <> "" Then
                                                    cell6.Items.Add(data_row1.Item("trem28"))
                                                End If
                                                If data_row1.Item("trem29") <> "" Then
                                                    cell6.Items.Add(data_row1.Item("trem29"))
                                                End If

                                                cell5.Dispose()
                                                cell6.Dispose()

                                                If wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                                    cell5.Value = data_row1.Item("unite1")
                                                    cell6.Value = data_row1.Item("trem25")
                                                ElseIf wd3 = data_row1.Item("unite2") And data_row1.Item("unite2") <> "" Or wd3 = data_row1.Item("trem28") And data_row1.Item("trem28") <> "" Then
                                                    If data_row1.Item("trem10") = "" Then
                                                        cell5.Value = data_row1.Item("unite2")
                                                        cell6.Value = data_row1.Item("trem28")
                                                    Else
                                                        cell5.Value = data_row1.Item("unite1")
                                                        cell6.Value = data_row1.Item("trem25")
                                                    End If

                                                ElseIf wd3 = data_row1.Item("unite3") And data_row1.Item("unite3") <> "" Or wd3 = data_row1.Item("trem29") And data_row1.Item("trem29") <> "" Then
                                                    If data_row1.Item("trem11") = "" Then

                                                        cell5.Value = data_row1.Item("unite3")
                                                        cell6.Value = data_row1.Item("trem29")
                                                    Else


                                                        cell5.Value = data_row1.Item("unite1")
                                                        cell6.Value = data_row1.Item("trem25")
                                                    End If

                                                Else
                                                    cell5.Value = data_row1.Item("unite1")
                                                    cell6.Value = data_row1.Item("trem25")
                                                End If
                                                ' Column1 is replaced by the real item number, so
                                                ' the alias is not what gets saved.
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                    End If
                                                End If
                                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                If bas653 = "1" Then
                                                    If bas191 = "1" Then
                                                        If Pvat = "0" Then
                                                            v1per1 = 1
                                                        ElseIf Pvat.Length = 1 Then
                                                            v1per1 = "1.0" & Pvat
                                                        ElseIf Pvat.Length = 2 Then
                                                            v1per1 = "1." & Pvat
                                                        Else
                                                            v1per1 = 1 + Val(Pvat) / 100
                                                        End If


                                                        d_price_i = d_price / v1per1
                                                        d_price_i = Format(d_price_i, countn)
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                        End If

                                                    Else
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If
                                                    End If

                                                Else
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                End If

                                                If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                End If

                                                If bas20 = "1" Then
                                                    Chek_date_ex(p1)
                                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                                    End If
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now
                                                End If

                                                unit_2 = Val(data_row1.Item("trem27"))
                                                If unit_2 <= 0 Then
                                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                End If

                                                con_sfr = Val(data_row1.Item("trem32"))
                                                If con_sfr = "0" Then
                                                    con_sfr = "n0"
                                                ElseIf con_sfr = "1" Then
                                                    con_sfr = "n1"
                                                ElseIf con_sfr = "2" Then
                                                    con_sfr = "n2"
                                                ElseIf con_sfr = "3" Then
                                                    con_sfr = "n3"
                                                ElseIf con_sfr = 4 Then
                                                    con_sfr = "n4"
                                                ElseIf con_sfr >= 5 Then
                                                    con_sfr = "n5"
                                                End If


                                                If bas565 = "" Then

                                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                                    If bas566 = "" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                                    End If
                                                ElseIf bas565 = "1" Then
                                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                                    If bas566 = "" Then
                                                        mmmaQ = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                                    End If
                                                End If

                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")

                                                If d_price <> Nothing Then
                                                    If unit_2 <> Nothing Then
                                                        pr_un1 = d_price / unit_2
                                                    Else
                                                        pr_un1 = d_price
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                                End If
                                            End If
                                        End If

                                        ' Runs when the exact lookups did not find exactly one
                                        ' item. The typed text is then searched as part of a code.
                                        If kk1 <> Val("0") Then

                                            Dim cellx7, cellx8 As DataGridViewComboBoxCell
                                            cellx7 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                            cellx8 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                            ' '%' + @p + '%' matches the text anywhere: "12" finds
                                            ' "A120" as well as "12".
                                            strSQL1 = "select * from treetable1 where mnumber like '%' + @p + '%' and mchek = '1' or mnumber like '%' + @p + '%' and mchek = 4 or mnumber like '%' + @p + '%' and mchek = 5 or mnumber like '%' + @p + '%' and mchek = 6"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                            data_set1 = New System.Data.DataSet
                                            data_adapter1.Fill(data_set1)
                                            kk1 = data_set1.Tables(0).Rows.Count - 1
                                            cellx7.Items.Clear()
                                            cellx8.Items.Clear()
                                            ' A single partial match fills the line with unit 1
                                            ' and writes the full item number into Column1.
                                            If kk1 = Val("0") Then
                                                data_row1 = data_set1.Tables(0).Rows(kk1)
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                If Custom10 = "حربه" Then
                                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                    End If
                                                End If


                                                cellx7.Dispose()
                                                cellx8.Dispose()

                                                cellx7.Items.Add(data_row1.Item("unite1"))


                                                If data_row1.Item("unite2") <> "" Then
                                                    cellx7.Items.Add(data_row1.Item("unite2"))
                                                End If
                                                If data_row1.Item("unite3") <> "" Then
                                                    cellx7.Items.Add(data_row1.Item("unite3"))
                                                End If

                                                cellx8.Items.Add(data_row1.Item("trem25"))

                                                If data_row1.Item("trem28") <> "" Then
                                                    cellx8.Items.Add(data_row1.Item("trem28"))
                                                End If
                                                If data_row1.Item("trem29") <> "" Then
                                                    cellx8.Items.Add(data_row1.Item("trem29"))
                                                End If


                                                cellx7.Value = data_row1.Item("unite1")
                                                cellx8.Value = data_row1.Item("trem25")

                                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)


                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                                If bas653 = "1" Then
                                                    If bas191 = "1" Then
                                                        If Pvat = "0" Then
                                                            v1per1 = 1
                                                        ElseIf Pvat.Length = 1 Then
                                                            v1per1 = "1.0" & Pvat
                                                        ElseIf Pvat.Length = 2 Then
                                                            v1per1 = "1." & Pvat
                                                        Else
                                                            v1per1 = 1 + Val(Pvat) / 100
                                                        End If


                                                        d_price_i = d_price / v1per1
                                                        d_price_i = Format(d_price_i, countn)
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                        End If

                                                    Else
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If
                                                    End If

                                                Else
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                                If DataGridView1.Rows(uu).Cells("Column29").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                End If

                                                unit_2 = Val(data_row1.Item("trem27"))
                                                If unit_2 <= 0 Then
                                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                End If

                                                con_sfr = Val(data_row1.Item("trem32"))
                                                If con_sfr = "0" Then
                                                    con_sfr = "n0"
                                                ElseIf con_sfr = "1" Then
                                                    con_sfr = "n1"
                                                ElseIf con_sfr = "2" Then
                                                    con_sfr = "n2"
                                                ElseIf con_sfr = "3" Then
                                                    con_sfr = "n3"
                                                ElseIf con_sfr = 4 Then
                                                    con_sfr = "n4"
                                                ElseIf con_sfr >= 5 Then
                                                    con_sfr = "n5"
                                                End If


                                                If bas565 = "" Then

                                                    mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                                    If bas566 = "" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                    If d_price <> Nothing Then
                                                        If unit_2 <> Nothing Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                                ElseIf bas565 = "1" Then
                                                    mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                                    If bas566 = "" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                    ElseIf bas566 = "1" Then
                                                        mmma = Format(mmma, con_sfr)
                                                        mmmaQ = Math.Ceiling(mmma)
                                                        DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                        DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                    If d_price <> Nothing Then
                                                        If unit_2 <> Nothing Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                                End If
                                                ' Only this path sets Column26, the location of the
                                                ' item in the ComboBox2 store, through Location_i.
                                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1.Item("mnumber"), ComboBox2.Text)

                                            ElseIf kk1 > 0 Then

                                                ' Several matches open the picker: mow_data1_row
                                                ' remembers the row, the grid is disabled and Panel3
                                                ' is centred. The typed text goes to TextBox10 for
                                                ' the search.
                                                mow_data1_row = ron
                                                DataGridView1.Enabled = False
                                                Panel3.Visible = True
                                                Panel3.BringToFront()
                                                Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                Panel3.Select()
                                                ' drd 1 tells the picker it was opened from this
                                                ' handler.
                                                drd = 1
                                                TextBox10.Text = p1
                                                DataGridView2.Select()
                                                DataGridView2.Focus()
                                                ' The handler stops here. Totals and the QR are not
                                                ' refreshed until an item is picked.
                                                Exit Sub
                                            ElseIf kk1 < 0 Then
                                                Dim cellt10u, cellt10n As DataGridViewComboBoxCell
                                                cellt10u = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                cellt10n = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                                ' No item number contains the text, so trem10 is
                                                ' searched. One match writes the trem10 value into
                                                ' Column1 and uses unit 2.
                                                strSQL1 = "select * from treetable1 where trem10 like '%' + @p + '%' and mchek = '1' or trem10 like '%' + @p + '%' and mchek = 4 or trem10 like '%' + @p + '%' and mchek = 5 or trem10 like '%' + @p + '%' and mchek = 6"
                                                data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                                data_set1 = New System.Data.DataSet
                                                data_adapter1.Fill(data_set1)
                                                kk1 = data_set1.Tables(0).Rows.Count - 1
                                                cellt10u.Items.Clear()
                                                cellt10n.Items.Clear()
                                                If kk1 = Val("0") Then
                                                    data_row1 = data_set1.Tables(0).Rows(kk1)
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem10")
                                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                    If Custom10 = "حربه" Then
                                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                        End If
                                                    End If
                                                    cellt10u.Dispose()
                                                    cellt10n.Dispose()

                                                    cellt10u.Items.Add(data_row1.Item("unite1"))


                                                    If data_row1.Item("unite2") <> "" Then
                                                        cellt10u.Items.Add(data_row1.Item("unite2"))
                                                    End If
                                                    If data_row1.Item("unite3") <> "" Then
                                                        cellt10u.Items.Add(data_row1.Item("unite3"))
                                                    End If

                                                    cellt10n.Items.Add(data_row1.Item("trem25"))

                                                    If data_row1.Item("trem28") <> "" Then
                                                        cellt10n.Items.Add(data_row1.Item("trem28"))
                                                    End If
                                                    If data_row1.Item("trem29") <> "" Then
                                                        cellt10n.Items.Add(data_row1.Item("trem29"))
                                                    End If


                                                    ' A match found through trem10 selects unit 2.
                                                    cellt10u.Value = data_row1.Item("unite2")
                                                    cellt10n.Value = data_row1.Item("trem28")

                                                    Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)

                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                                    If bas653 = "1" Then
                                                        If bas191 = "1" Then
                                                            If Pvat = "0" Then
                                                                v1per1 = 1
                                                            ElseIf Pvat.Length = 1 Then
                                                                v1per1 = "1.0" & Pvat
                                                            ElseIf Pvat.Length = 2 Then
                                                                v1per1 = "1." & Pvat
                                                            Else
                                                                v1per1 = 1 + Val(Pvat) / 100
                                                            End If


                                                            d_price_i = d_price / v1per1
                                                            d_price_i = Format(d_price_i, countn)
                                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                            End If
                                                            If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                            End If

                                                        Else
                                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                            End If
                                                        End If

                                                    Else
                                                        If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                        End If
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                                    If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                                        DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                    End If
                                                    If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                    End If

                                                    unit_2 = Val(data_row1.Item("trem27"))
                                                    If unit_2 <= 0 Then
                                                        MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                    End If

                                                    con_sfr = Val(data_row1.Item("trem32"))
                                                    If con_sfr = "0" Then
                                                        con_sfr = "n0"
                                                    ElseIf con_sfr = "1" Then
                                                        con_sfr = "n1"
                                                    ElseIf con_sfr = "2" Then
                                                        con_sfr = "n2"
                                                    ElseIf con_sfr = "3" Then
                                                        con_sfr = "n3"
                                                    ElseIf con_sfr = 4 Then
                                                        con_sfr = "n4"
                                                    ElseIf con_sfr >= 5 Then
                                                        con_sfr = "n5"
                                                    End If

                                                    DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)
                                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                    If d_price <> Nothing Then
                                                        If unit_2 <> Nothing Then
                                                            pr_un1 = d_price / unit_2
                                                        Else
                                                            pr_un1 = d_price
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                    Else
                                                        DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                                    End If

                                                ElseIf kk1 > 0 Then

                                                    ' Several trem10 matches open the picker the same
                                                    ' way.
                                                    mow_data1_row = ron
                                                    DataGridView1.Enabled = False
                                                    Panel3.Visible = True
                                                    Panel3.BringToFront()
                                                    Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                    Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                    Panel3.Select()
                                                    drd = 1
                                                    TextBox10.Text = p1
                                                    DataGridView2.Select()
                                                    DataGridView2.Focus()
                                                    Exit Sub
                                                ElseIf kk1 <> Val("0") Then
                                                    Dim p12 As String
                                                    p12 = p1
                                                    Dim cellt11u, cellt11n As DataGridViewComboBoxCell
                                                    cellt11u = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                    cellt11n = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                                    ' Reached only when the trem10 search found nothing.
                                                    ' trem11 is searched next, and one match selects
                                                    ' unit 3.
                                                    strSQL1 = "select * from treetable1 where trem11 like '%' + @p + '%' and mchek = '1' or trem11 like '%' + @p + '%' and mchek = 4 or trem11 like '%' + @p + '%' and mchek = 5 or trem11 like '%' + @p + '%' and mchek = 6"
                                                    data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p12)
                                                    data_set1 = New System.Data.DataSet
                                                    data_adapter1.Fill(data_set1)
                                                    kk1 = data_set1.Tables(0).Rows.Count - 1
                                                    cellt11u.Items.Clear()
                                                    cellt11n.Items.Clear()
                                                    If kk1 = Val("0") Then
                                                        data_row1 = data_set1.Tables(0).Rows(kk1)
                                                        ' Column1 takes the trem11 value that matched, not
                                                        ' the item number.
                                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem11")
                                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                                        If Custom10 = "حربه" Then
                                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                            End If
                                                        End If
                                                        cellt11u.Dispose()
                                                        cellt11n.Dispose()

                                                        cellt11u.Items.Add(data_row1.Item("unite1"))


                                                        If data_row1.Item("unite2") <> "" Then
                                                            cellt11u.Items.Add(data_row1.Item("unite2"))
                                                        End If
                                                        If data_row1.Item("unite3") <> "" Then
                                                            cellt11u.Items.Add(data_row1.Item("unite3"))
                                                        End If

                                                        cellt11n.Items.Add(data_row1.Item("trem25"))

                                                        If data_row1.Item("trem28") <> "" Then
                                                            cellt11n.Items.Add(data_row1.Item("trem28"))
                                                        End If
                                                        If data_row1.Item("trem29") <> "" Then
                                                            cellt11n.Items.Add(data_row1.Item("trem29"))
                                                        End If


                                                        cellt11u.Value = data_row1.Item("unite3")
                                                        cellt11n.Value = data_row1.Item("trem29")

                                                        Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)

                                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                                        If bas653 = "1" Then
                                                            If bas191 = "1" Then
                                                                If Pvat = "0" Then
                                                                    v1per1 = 1
                                                                ElseIf Pvat.Length = 1 Then
                                                                    v1per1 = "1.0" & Pvat
                                                                ElseIf Pvat.Length = 2 Then
                                                                    v1per1 = "1." & Pvat
                                                                Else
                                                                    v1per1 = 1 + Val(Pvat) / 100
                                                                End If


                                                                d_price_i = d_price / v1per1
                                                                d_price_i = Format(d_price_i, countn)
                                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                                End If
                                                                If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                                    DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                                End If

                                                            Else
                                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                                End If
                                                            End If

                                                        Else
                                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                            End If
                                                        End If
                                                        DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                                        If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                                            DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                                        End If
                                                        If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                                        End If
                                                        unit_2 = Val(data_row1.Item("trem27"))
                                                        If unit_2 <= 0 Then
                                                            MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                                        End If

                                                        con_sfr = Val(data_row1.Item("trem32"))
                                                        If con_sfr = "0" Then
                                                            con_sfr = "n0"
                                                        ElseIf con_sfr = "1" Then
                                                            con_sfr = "n1"
                                                        ElseIf con_sfr = "2" Then
                                                            con_sfr = "n2"
                                                        ElseIf con_sfr = "3" Then
                                                            con_sfr = "n3"
                                                        ElseIf con_sfr = 4 Then
                                                            con_sfr = "n4"
                                                        ElseIf con_sfr >= 5 Then
                                                            con_sfr = "n5"
                                                        End If


                                                        DataGridView1.Rows(uu).Cells("Column5").Value = Format(unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value, con_sfr)
                                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                        DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                        If d_price <> Nothing Then
                                                            If unit_2 <> Nothing Then
                                                                pr_un1 = d_price / unit_2
                                                            Else
                                                                pr_un1 = d_price
                                                            End If
                                                            DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                        Else
                                                            DataGridView1.Rows(uu).Cells("Column24").Value = "0"
                                                        End If
                                                    ElseIf kk1 <> Val("0") Then
                                                        ' No match and several matches both open the picker
                                                        ' here, so an unknown code still ends with the
                                                        ' search panel open.
                                                        mow_data1_row = ron
                                                        DataGridView1.Enabled = False
                                                        Panel3.Visible = True
                                                        Panel3.BringToFront()
                                                        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                                        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                                        Panel3.Select()
                                                        drd = 1
                                                        TextBox10.Text = p1
                                                        DataGridView2.Select()
                                                        DataGridView2.Focus()
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If
                                        End If

                                    End If
                                End If

                            End If
                        End If
                    ElseIf greencolumn = 1 Or greencolumn = 2 Then


                        ' Columns 1 and 2: a name was typed. It is looked up exactly, then as part
                        ' of trem2.
                        Dim cell119, cell419 As DataGridViewComboBoxCell
                        cell119 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                        cell419 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                        If p2 <> "" Then
                            ' Name lookup runs only when bnshow is not 0.
                            If bnshow <> 0 Then
                                If bnshow <> 0 Then
                                    ' close_lan 2 searches the other-language name (trem1); 1 and
                                    ' 3 search mname.
                                    If close_lan = 1 Then
                                        strSQL1 = "select * from treetable1 where mchek = '1' and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p or mchek = 6 and mname = @p "
                                    ElseIf close_lan = 2 Then
                                        strSQL1 = "select * from treetable1 where mchek = '1' and trem1 = @p or mchek = 4 and trem1 = @p or mchek = 5 and trem1 = @p or mchek = 6 and trem1 = @p"
                                    ElseIf close_lan = 3 Then
                                        strSQL1 = "select * from treetable1 where mchek = '1' and mname = @p or mchek = 4 and mname = @p or mchek = 5 and mname = @p or mchek = 6 and mname = @p"
                                    End If
                                    data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p2)
                                    data_set1 = New System.Data.DataSet
                                    data_adapter1.Fill(data_set1)
                                    kk1 = data_set1.Tables(0).Rows.Count - 1
                                    Try
                                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                    Catch ex As Exception
                                        wd3 = ""
                                    End Try


                                    cell119.Items.Clear()
                                    cell419.Items.Clear()
                                    ' An exact name sets the code from the unit: unit 2 uses
                                    ' trem10 and unit 3 trem11 when those have values, otherwise
                                    ' the item number.
                                    If kk1 = Val("0") Then

                                        data_row1 = data_set1.Tables(0).Rows(kk1)

                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                        DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                        If Custom10 = "حربه" Then
                                            If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                            End If
                                        End If


                                        cell119.Dispose()
                                        cell419.Dispose()

                                        cell119.Items.Add(data_row1.Item("unite1"))


                                        If data_row1.Item("unite2") <> "" Then
                                            cell119.Items.Add(data_row1.Item("unite2"))
                                        End If
                                        If data_row1.Item("unite3") <> "" Then
                                            cell119.Items.Add(data_row1.Item("unite3"))
                                        End If

                                        cell419.Items.Add(data_row1.Item("trem25"))

                                        If data_row1.Item("trem28") <> "" Then
                                            cell419.Items.Add(data_row1.Item("trem28"))
                                        End If
                                        If data_row1.Item("trem29") <> "" Then
                                            cell419.Items.Add(data_row1.Item("trem29"))
                                        End If

                                        ' Example: a line already in unit 2 whose item has trem10
                                        ' "B2" gets Column1 "B2" and the trem28 entry.
                                        If wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            cell119.Value = data_row1.Item("unite1")
                                            cell419.Value = data_row1.Item("trem25")
                                        ElseIf wd3 = data_row1.Item("unite2").ToString.Trim Or wd3 = data_row1.Item("trem28").ToString.Trim Then
                                            If data_row1.Item("trem10") <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem10")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            End If
                                            cell119.Value = data_row1.Item("unite2")
                                            cell419.Value = data_row1.Item("trem28")
                                        ElseIf wd3 = data_row1.Item("unite3") Or wd3 = data_row1.Item("trem29").ToString.Trim Then
                                            If data_row1.Item("trem11").ToString.Trim <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem11")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            End If
                                            cell119.Value = data_row1.Item("unite3")
                                            cell419.Value = data_row1.Item("trem29")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            cell119.Value = data_row1.Item("unite1")
                                            cell419.Value = data_row1.Item("trem25")
                                        End If
                                        ' The item number, not the unit code, goes to Get_price,
                                        ' so the price lookup is the same for every unit.
                                        Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                        If bas653 = "1" Then
                                            If bas191 = "1" Then
                                                If Pvat = "0" Then
                                                    v1per1 = 1
                                                ElseIf Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If


                                                d_price_i = d_price / v1per1
                                                d_price_i = Format(d_price_i, countn)
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                End If
                                                If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                End If

                                            Else
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If
                                            End If

                                        Else
                                            If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            End If
                                        End If
                                        DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                        If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                            DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                        End If
                                        If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                        End If
                                        unit_2 = Val(data_row1.Item("trem27"))
                                        If unit_2 <= 0 Then
                                            MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                        End If
                                        con_sfr = Val(data_row1.Item("trem32"))
                                        If con_sfr = "0" Then
                                            con_sfr = "n0"
                                        ElseIf con_sfr = "1" Then
                                            con_sfr = "n1"
                                        ElseIf con_sfr = "2" Then
                                            con_sfr = "n2"
                                        ElseIf con_sfr = "3" Then
                                            con_sfr = "n3"
                                        ElseIf con_sfr = 4 Then
                                            con_sfr = "n4"
                                        ElseIf con_sfr >= 5 Then
                                            con_sfr = "n5"
                                        End If


                                        If bas565 = "" Then

                                            mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                            If bas566 = "" Then
                                                mmma = Format(mmma, con_sfr)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                            ElseIf bas566 = "1" Then
                                                mmma = Format(mmma, con_sfr)
                                                mmmaQ = Math.Ceiling(mmma)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                            If d_price <> Nothing Then
                                                If unit_2 <> Nothing Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                        ElseIf bas565 = "1" Then
                                            mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                            If bas566 = "" Then
                                                mmma = Format(mmma, con_sfr)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                            ElseIf bas566 = "1" Then
                                                mmma = Format(mmma, con_sfr)
                                                mmmaQ = Math.Ceiling(mmma)
                                                DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                            DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                            If d_price <> Nothing Then
                                                If unit_2 <> Nothing Then
                                                    pr_un1 = d_price / unit_2
                                                Else
                                                    pr_un1 = d_price
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column24").Value = Val(0)
                                            End If

                                            DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                        End If
                                    Else
                                        ' No exact name: trem2 is searched for the text anywhere.
                                        strSQL1 = "select * from treetable1 where trem2 like '%' + @p + '%' and mchek = '1' or trem2 like '%' + @p + '%' and mchek = 4 or trem2 like '%' + @p + '%' and mchek = 5 or trem2 like '%' + @p + '%' and mchek = 6"
                                        data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p2)
                                        data_set1 = New System.Data.DataSet
                                        data_adapter1.Fill(data_set1)
                                        kk1 = data_set1.Tables(0).Rows.Count - 1
                                        Try
                                            wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                        Catch ex As Exception
                                            wd3 = ""
                                        End Try

                                        cell119.Items.Clear()
                                        cell419.Items.Clear()
                                        If kk1 = Val("0") Then
                                            data_row1 = data_set1.Tables(0).Rows(kk1)
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                            DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                            If Custom10 = "حربه" Then
                                                If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                                    DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                                End If
                                            End If

                                            cell119.Dispose()
                                            cell419.Dispose()

                                            cell119.Items.Add(data_row1.Item("unite1"))
                                            If data_row1.Item("unite2") <> "" Then
                                                cell119.Items.Add(data_row1.Item("unite2"))
                                            End If
                                            If data_row1.Item("unite3") <> "" Then
                                                cell119.Items.Add(data_row1.Item("unite3"))
                                            End If

                                            cell419.Items.Add(data_row1.Item("trem25"))
                                            If data_row1.Item("trem28") <> "" Then
                                                cell419.Items.Add(data_row1.Item("trem28"))
                                            End If
                                            If data_row1.Item("trem29") <> "" Then
                                                cell419.Items.Add(data_row1.Item("trem29"))
                                            End If

                                            ' A line with no unit gets unit 1 and the item number.
                                            If wd3 = "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                cell119.Value = data_row1.Item("unite1")
                                                cell419.Value = data_row1.Item("trem25")
                                            ElseIf wd3 = data_row1.Item("unite1") Or wd3 = data_row1.Item("trem25") Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                cell119.Value = data_row1.Item("unite1")
                                                cell419.Value = data_row1.Item("trem25")
                                            ElseIf wd3 = data_row1.Item("unite2") Or wd3 = data_row1.Item("trem28") Then
                                                If data_row1.Item("trem10").ToString.Trim <> "" Then
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem10")
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                End If
                                                cell119.Value = data_row1.Item("unite2")
                                                cell419.Value = data_row1.Item("trem28")
                                            ElseIf wd3 = data_row1.Item("unite3") Or wd3 = data_row1.Item("trem29") Then
                                                If data_row1.Item("trem11").ToString.Trim <> "" Then
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("trem11")
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1.Item("mnumber")
                                                End If
                                                cell119.Value = data_row1.Item("unite3")
                                                cell419.Value = data_row1.Item("trem29")
                                            End If
                                            Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                            DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                            If bas653 = "1" Then
                                                If bas191 = "1" Then
                                                    If Pvat = "0" Then
                                                        v1per1 = 1
                                                    ElseIf Pvat.Length = 1 Then
                                                        v1per1 = "1.0" & Pvat
                                                    ElseIf Pvat.Length = 2 Then
                                                        v1per1 = "1." & Pvat
                                                    Else
                                                        v1per1 = 1 + Val(Pvat) / 100
                                                    End If


                                                    d_price_i = d_price / v1per1
                                                    d_price_i = Format(d_price_i, countn)
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price_i
                                                    End If
                                                    If DataGridView1.Rows(uu).Cells("Column44").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column44").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column44").Value = d_price

                                                    End If

                                                Else
                                                    If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    End If
                                                End If

                                            Else
                                                If DataGridView1.Rows(uu).Cells("Column7").Value = "0" Then
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                End If
                                            End If
                                            DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                            If DataGridView1.Rows(uu).Cells("Column29").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                            End If
                                            If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                                DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                            End If
                                            unit_2 = Val(data_row1.Item("trem27"))
                                            If unit_2 <= 0 Then
                                                MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                            End If
                                            con_sfr = Val(data_row1.Item("trem32"))
                                            If con_sfr = "0" Then
                                                con_sfr = "n0"
                                            ElseIf con_sfr = "1" Then
                                                con_sfr = "n1"
                                            ElseIf con_sfr = "2" Then
                                                con_sfr = "n2"
                                            ElseIf con_sfr = "3" Then
                                                con_sfr = "n3"
                                            ElseIf con_sfr = 4 Then
                                                con_sfr = "n4"
                                            ElseIf con_sfr >= 5 Then
                                                con_sfr = "n5"
                                            End If


                                            If bas565 = "" Then

                                                mmma = unit_2 * DataGridView1.Rows(uu).Cells("Column3").Value
                                                If bas566 = "" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                ElseIf bas566 = "1" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    mmmaQ = Math.Ceiling(mmma)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                    DataGridView1.Rows(uu).Cells("Column3").Value = mmma / unit_2
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                If d_price <> Nothing Then
                                                    If unit_2 <> Nothing Then
                                                        pr_un1 = d_price / unit_2
                                                    Else
                                                        pr_un1 = d_price
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                End If

                                                DataGridView1.Rows(uu).Cells("Column28").Value = data_row1.Item("trem27")
                                            ElseIf bas565 = "1" Then
                                                mmma = DataGridView1.Rows(uu).Cells("Column3").Value / unit_2
                                                If bas566 = "" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmma
                                                ElseIf bas566 = "1" Then
                                                    mmma = Format(mmma, con_sfr)
                                                    mmmaQ = Math.Ceiling(mmma)
                                                    DataGridView1.Rows(uu).Cells("Column5").Value = mmmaQ
                                                    DataGridView1.Rows(uu).Cells("Column3").Value = mmma * unit_2
                                                End If
                                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")
                                                DataGridView1.Rows(uu).Cells("Column20").Value = data_row1.Item("trem26")
                                                If d_price <> Nothing Then
                                                    If unit_2 <> Nothing Then
                                                        pr_un1 = d_price / unit_2
                                                    Else
                                                        pr_un1 = d_price
                                                    End If
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = Format(pr_un1, countn)
                                                Else
                                                    DataGridView1.Rows(uu).Cells("Column24").Value = 0
                                                End If
                                            End If
                                        ElseIf kk1 <> Val("0") Then
                                            ' Zero or several trem2 matches open the picker with
                                            ' the typed name in TextBox10. This path does not move
                                            ' focus to DataGridView2.
                                            mow_data1_row = ron
                                            DataGridView1.Enabled = False
                                            Panel3.Visible = True
                                            Panel3.BringToFront()
                                            Panel3.Top = Me.Height / 2 - Panel3.Height / 2
                                            Panel3.Left = Me.Width / 2 - Panel3.Width / 2
                                            Panel3.Select()
                                            drd = 1
                                            TextBox10.Text = p2
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    ElseIf greencolumn > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Or greencolumn > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = "" Or greencolumn > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = "" And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "" Then
                        ' Leaving columns past 1 while the remembered row has no code or name
                        ' sends the user back to row 0. The test uses the old mow_data1_row before
                        ' it is replaced with ron.
                        mow_data1_row = ron

                        DataGridView1.Select()
                        ' Column1 is used when it is visible, otherwise Column2.
                        If Column1.Visible = True Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                        Else
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                        End If
                        Exit Sub
                    End If

11:                 Refdata()

                End If

            End If
            ' The QR image is rebuilt after every edit, even when basee skipped the body, so it
            ' shows the current totals.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2126")
        End Try
    End Sub

    ''' <summary>
    ''' The earliest expiry date (v_end) of item t1 that still has stock, into now_date_exp; as in
    ''' Form176.
    ''' </summary>
    Sub Chek_date_ex(t1 As String)
        Try
            Dim start_date As String
            ' now_date_exp starts at ffdate. If no stocked date is found, the caller gets ffdate.
            start_date = ffdate
            Dim in_in As Decimal = 0
            Dim in_out As Decimal = 0
            Dim has_jard As Decimal = 0
            Dim thet As Decimal = 0
            Dim r_has_jard As Decimal = 0

            Dim table_n As String
            Dim has_end As String

            Dim now_data, r1 As String

            Dim r4 As String
            now_date_exp = ffdate
            Dim sub1, sub2 As Decimal
            Dim unite1, unite2, unite3 As String

            ' The code may be the item number or either barcode, but only a single match
            ' continues. Otherwise the handler exits with ffdate.
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                sub1 = data_row3("sub1")
                sub2 = data_row3("sub2")
                unite1 = data_row3("unite1")
                unite2 = data_row3("unite2")
                unite3 = data_row3("unite3")
            Else
                Exit Sub
            End If


            ' The item's stock table is read sorted by v_end, so the loop meets the earliest
            ' expiry first.
            table_n = Get_t(t1, 1)
            query3 = "select * from " & table_n & " order by v_end"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The rows are kept in a local table because jard_exp refills the shared data_set3 and
            ' data_row3 on each call.
            Dim exp_table As DataTable = data_set3.Tables(0)

            ' Each distinct expiry date is tested once. The first date whose stock up to and
            ' including it is positive wins.
            For i = 0 To kk3
                data_row3 = exp_table.Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3("v_end")
                    ' Example: date D1 has 10 in and 10 out, giving 0, so it is skipped. D2 adds 5
                    ' in, the total up to D2 is 5, and D2 is chosen.
                    Dim tsm_jard As Decimal = jard_exp(table_n, r1_n1)
                    If tsm_jard > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    End If
                    ' r1_n2 remembers the last date tested, so rows with the same v_end are not
                    ' tested again.
                    r1_n2 = r1_n1
                    Continue For
                End If
                r1_n1 = data_row3("v_end")
                ' A new date is tested. A repeat goes straight to the next row.
                If r1_n1 <> r1_n2 Then
                    Dim tsm_jard As Decimal = jard_exp(table_n, r1_n1)
                    If tsm_jard > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    End If
                    r1_n2 = r1_n1
                Else
                    Continue For
                End If


            Next

        Catch ex As Exception
            ' An error shows a message and leaves now_date_exp at the last value set.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3010")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Net stock of table t1 up to date t2; as in Form176.
    ''' </summary>
    Public Function jard_exp(ByVal t1 As String, ByVal t2 As String)
        Try
            ' Reads every row of table t1 with v_end up to and including t2.
            query3 = "select * from " & t1 & " where v_end <= @t2"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The strings "0" become Decimal zeros for the totals.
            Dim a_in As Decimal = "0"
            Dim a_out As Decimal = "0"
            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                ' Adds up a_in and a_out. With 10 + 5 in and 8 out the function returns 7.
                a_in += data_row3("a_in")
                a_out += data_row3("a_out")
            Next
            Return a_in - a_out
        Catch ex As Exception
            ' Any error, such as a missing table, gives 0, so the caller treats that date as
            ' having no stock.
            Return CDec("0")
        End Try
    End Function
End Class
