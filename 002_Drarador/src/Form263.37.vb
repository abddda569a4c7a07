' Runs a sales invoice screen whose DataGridView1 holds one line per item. Editing a line's code,
' name, unit, quantity or total looks the item up in treetable1 and prices it through Get_price or
' Get_price_un. It then converts between units and calls Refdata, and the invoice QR is rebuilt
' afterwards. Results pass between methods through shared fields such as d_price, Pvat, vat_k,
' unit_2 and cr11, so each caller reads them right after the call that sets them. Other handlers
' fill the customer from membership or phone lookups, pick card accounts and save logo and QR
' images for printing. The flags dg_doo and basee keep the code's own cell writes from re-pricing
' lines.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.IO
Imports ZXing
Imports ZXing.QrCode.Internal
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signature for a handler that receives a form id together with the DataRowView of the chosen
    ''' record.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

    ''' <summary>
    ''' Re-prices a line when the current cell is in column 14 or 15. It fetches the price for the
    ''' line's item, customer, price level and unit through Get_price_un, rounds it with countn and
    ''' writes br11 into Column1. It splits out VAT when prices include it, then copies unit_X, the
    ''' tax rate and vat_k into the row. Any other column leaves the row untouched. Errors are shown
    ''' in a message box.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Dim colum_ind As Integer
        ' Static keeps this flag between calls on the same form instance, so it acts as a re-entry
        ' lock across the nested CellValueChanged events that the cell writes below raise.
        Static recalc_busy As Boolean
        If recalc_busy Then Exit Sub
        Try
            ' dg_doo = 2 also marks writes made by other handlers, such as
            ' ToolStripComboBox3_SelectedIndexChanged. Unlike the recalc_busy check above, this
            ' exit lies inside the Try, so the Finally still runs and sets dg_doo back to 1. A
            ' caller that writes several cells must therefore set dg_doo = 2 again before each
            ' write.
            If dg_doo = 2 Then Exit Sub
            Try
                ' Column index 0 is skipped, so an edit in column 0 leaves colum_ind at its
                ' default of 0 and nothing is re-priced.
                If DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                    colum_ind = DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception
                ' With no current cell the exception path assumes column 4, which is not one of
                ' the two re-pricing columns, so nothing is re-priced in that case either.
                colum_ind = 4
            End Try
            Try
                ' ron is an Integer field, so the index text converts back to a number. With no
                ' current row it falls back to row 0.
                ron = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                ron = "0"
            End Try

            ' colum_ind is an Integer, so VB turns the string literals into numbers and compares
            ' them: 14 = "14" is True. Only these two columns re-price the line.
            If colum_ind = "14" Or colum_ind = "15" Then

                ' dg_doo = 2 and recalc_busy make the CellValueChanged events raised by the cell
                ' writes below exit at the top instead of repricing again. recalc_busy stops them
                ' before the Finally, which would set dg_doo back to 1 for the next write.
                dg_doo = 2
                recalc_busy = True
                Dim reso As String = DataGridView1.Rows(ron).Cells("Column1").Value 'reso
                Dim resoC As String = DataGridView1.Rows(ron).Cells("Column2").Value 'Code
                Dim unit As String = DataGridView1.Rows(ron).Cells("Column4").Value 'unit
                ' Get_price_un receives the following arguments in order: the name from Column2
                ' (the column CellEndEdit fills with mname), the customer account in TextBox2, the
                ' price level in ComboBox6, the unit, the Column1 code, the Column19 value and the
                ' row. After it returns, this code reads d_price, br11, unit_X and vat_k.
                Get_price_un(resoC, TextBox2.Text.Trim, ComboBox6.Text, unit, reso, DataGridView1.Rows(ron).Cells("Column19").Value, ron)
                ' Rounds d_price by formatting it with countn and parsing the text back: with
                ' countn "n2", 12.3456 becomes 12.35.
                d_price = CDbl(d_price.ToString(countn))
                DataGridView1.Rows(ron).Cells("Column1").Value = br11

                ' Only bas653 = "1" together with bas191 = "1" treats d_price as VAT-inclusive.
                ' That combination stores the net price in Column7 and the gross price in
                ' Column44. Every other combination puts d_price, untouched, into Column7.
                If bas653 = "1" Then
                    If bas191 = "1" Then
                        If Pvat = "0" Then
                            v1per1 = 1
                        Else
                            ' Pvat is a whole-number rate turned into a multiplier as text: "5"
                            ' gives "1.05" and "15" gives "1.15". A rate of three or more
                            ' characters, such as 2.5, gives 1 plus the rate divided by 100.
                            If Pvat.Length = 1 Then
                                v1per1 = "1.0" & Pvat
                            ElseIf Pvat.Length = 2 Then
                                v1per1 = "1." & Pvat
                            Else
                                v1per1 = 1 + Val(Pvat) / 100
                            End If
                        End If
                        ' Net price = gross / multiplier. With Pvat "15", v1per1 is 1.15, so a
                        ' d_price of 115 puts 100 in Column7 (after rounding with countn) while
                        ' Column44 keeps 115.
                        d_price_i = d_price / v1per1
                        d_price_i = CDbl(Format(d_price_i, countn))
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price_i

                        ' Column44 keeps the VAT-inclusive price even when Column7 already had a
                        ' value, because this branch writes both without checking.
                        DataGridView1.Rows(ron).Cells("Column44").Value = d_price
                    Else
                        ' With Lode_inv = "N" the new price always replaces Column7. Any other
                        ' value keeps a price already on the line and fills Column7 only when it
                        ' holds "0".
                        If Lode_inv = "N" Then
                            DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                        Else
                            If DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                                DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                            End If
                        End If
                    End If
                Else
                    ' Without the VAT-inclusive settings only a "0" price is filled in, so a price
                    ' the user typed survives the change of this column.
                    If DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                    End If
                End If

                ' Column28 takes unit_X. This is the factor DataGridView1_CellEndEdit reads back
                ' as unit_2 when Column5 is edited.
                DataGridView1.Rows(ron).Cells("Column28").Value = unit_X

                ' For these two sale kinds in ComboBox21 the line's tax rate in Column29 is forced
                ' to 0. For any other kind, a rate of "0" is replaced by Pvat and a non-zero rate
                ' is kept.
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = 0
                Else
                    If DataGridView1.Rows(ron).Cells("Column29").Value = "0" Then
                        DataGridView1.Rows(ron).Cells("Column29").Value = Pvat
                    End If
                End If

                ' Column55 receives vat_k, the field Get_price fills from the item's trem62. Here
                ' it holds whatever the last pricing call left in it.
                DataGridView1.Rows(ron).Cells("Column55").Value = vat_k

            End If
            ' Exit Sub inside a Try still runs the Finally, so dg_doo and recalc_busy are reset on
            ' every path that got past the first check.
            Exit Sub
        Catch ex As Exception
            ' The message carries a fixed code so the failing handler can be told apart from the
            ' others that use MsgBox in the same way.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4617")
        Finally
            dg_doo = 1
            recalc_busy = False
        End Try
    End Sub


    ''' <summary>
    ''' Describes one field of a selectable list: its database column name, its display caption, its
    ''' delimiter, whether it is a select field and/or a display field, and its horizontal
    ''' alignment. The constructor copies its six arguments into these fields.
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

    ''' <summary>
    ''' Looks up a membership card by the mobile number in TextBox31 when the box loses focus. A
    ''' number passes the check only if Val of it has at least 9 digits, and Val drops leading
    ''' zeros. So "0123456789" becomes 123456789 (9 digits) and is accepted, while "01234" becomes
    ''' 1234 and triggers the warning.
    ''' </summary>
    Private Sub TextBox31_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox31.Leave
        Try


            ' An empty box is not an error; leaving it blank skips the lookup and the warning.
            If TextBox31.Text.Trim.Length = 0 Then Exit Sub
            If Val(TextBox31.Text.Trim).ToString.Length < 9 Then
                MsgBox("الرجاء التحقق من رقم الجوال يجب ان يكون من 10 ارقام", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' The query compares taa05 with the Val form of the text, so a stored number must also
            ' lack leading zeros to match. When several cards match, the last row returned is
            ' used.
            strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 >= 0 Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43.Item("taa05")
                TextBox19.Text = data_row43.Item("taa04")
                TextBox32.Text = data_row43.Item("taa06")
                Label78.Text = data_row43.Item("taa02")
                Label82.Text = data_row43.Item("taa10")
                TextBox18.Text = data_row43.Item("taa10")
                ' Label82 and TextBox18 show taa10 and per_point1 takes taa09. cli = "0" followed
                ' by Button4_Click switches the discount mode into its percentage state with
                ' TextBox18 visible, so the card's value is shown and used.
                per_point1 = data_row43.Item("taa09")
                cli = "0"
                Button4_Click(sender, e)
            Else
                ' Any answer except OK clears the card caption, the values and per_point1. OK
                ' passes the typed number to Form198 through moubb198 and opens it without
                ' waiting, so this handler ends at once.
                If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Label78.Text = ""
                    Label82.Text = "0"
                    TextBox18.Text = "0"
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
        ' Escape hides the suggestion list and clears the name. Clearing raises TextChanged with
        ' empty text, which keeps the list hidden.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListView5.Visible = False
            TextBox19.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        Try
            ' Searches membership cards as a name is typed in TextBox19. The list is rebuilt from
            ' scratch on every keystroke. Text shorter than two characters hides the list and
            ' stops, so a single letter never queries the database.
            ListView5.Items.Clear()

            Dim dal As String = TextBox19.Text.Trim
            If dal = "" Then
                ListView5.Visible = False
                Exit Sub
            End If
            If dal.Length < 2 Then
                ListView5.Visible = False
                Exit Sub
            End If

            ' First an exact match on name plus the mobile number already in TextBox31 is tried.
            ' Exactly one row fills the card fields at once and hides the list.
            strSQL43 = "select * from libraa08 where taa04 = @dal and taa05 = @mobile order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@dal", dal)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@mobile", TextBox31.Text.Trim)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' kk43 = 0 means exactly one row. No match and several matches both fall through to
            ' the broader search below.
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
                Exit Sub
            End If

            ' The same parameter feeds all three LIKE tests, so with dal "ab" each test becomes
            ' '%ab%' and matches the text anywhere in the number, the name or taa06. Rows come
            ' sorted by number.
            strSQL43 = "select * from libraa08 where taa05 like @pattern or taa04 like @pattern or taa06 like @pattern order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@pattern", "%" & dal & "%")
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' No match hides the list. Any match fills it and brings it in front of the controls
            ' it overlaps.
            If kk43 < 0 Then
                ListView5.Visible = False
            ElseIf kk43 >= 0 Then
                For i43 As Integer = "0" To kk43
                    data_row43 = data_set43.Tables(0).Rows(i43)
                    ' Each item shows taa05 with taa04 and taa02 as sub-items.
                    ' ListView5_DoubleClick later reads sub-item 0 back as the key for an exact
                    ' lookup.
                    item = ListView5.Items.Add(data_row43.Item("taa05"))
                    item.SubItems.Add(data_row43.Item("taa04"))
                    item.SubItems.Add(data_row43.Item("taa02"))
                Next
                ListView5.Visible = True
                ListView5.BringToFront()
            End If
            ' bal123 alternates 1, 2, 1, 2, so list positions 0, 2, 4 are LemonChiffon and 1, 3, 5
            ' are White. Errors while colouring are ignored.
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
            ' Selecting the first item when the list gets focus lets Enter pick it at once through
            ' ListView5_KeyPress.
            ListView5.Items.Item(0).Selected = True
        End If
    End Sub

    Private Sub ListView5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView5.KeyPress
        ' Enter runs the double-click selection. Escape hides the list and returns to the name box
        ' with its text selected, ready to be retyped.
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
            ' reso ends as sub-item 0 of the last selected item. With nothing selected it stays
            ' Nothing, so the query receives an empty string.
            For Each item As ListViewItem In ListView5.SelectedItems
                reso = item.SubItems(0).Text.Trim
                item.SubItems(1).Text.Trim()
            Next
            strSQL43 = "select * from libraa08 where taa05 = @reso order by taa05 asc"
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            ' The card is loaded again from libraa08 by its number rather than from the list text,
            ' so the fields show the stored values.
            data_adapter43.SelectCommand.Parameters.AddWithValue("@reso", If(reso, ""))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            kk43 = data_set43.Tables(0).Rows.Count - 1
            ' Only a single matching row fills the card fields and switches the discount mode
            ' through Button4_Click. The list is hidden in every case, including no match.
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
            ' Centres the pop-up panels and group boxes after each resize. The Double results
            ' convert to Integer with banker's rounding: a form 1001 wide and a panel 300 wide
            ' give 350.5, placed at 350. Layout errors are ignored.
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
        ' A non-empty number shorter than 10 characters, such as "12345", shows a warning. The
        ' focus is then put back into TextBox43 with the caret at the end, so the user corrects it
        ' before going on. An empty box passes.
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
            ' Enter looks up the customer in drarador49 by phone. taa10 is matched against both
            ' the Val form (leading zeros dropped) and the typed text, so the number is found
            ' whichever way it was stored.
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                strSQL3 = "select * from drarador49 where taa10 = @phone_val or taa10 = @phone "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@phone_val", CStr(Val(TextBox43.Text.Trim)))
                data_adapter3.SelectCommand.Parameters.AddWithValue("@phone", TextBox43.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' With several matches the last row is used. It sets the account in TextBox2,
                    ' sets ado to "1", and fills taa11 and taa12 into TextBox44 and TextBox28.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox2.Text = data_row3.Item("taa05")
                    ado = "1"
                    TextBox44.Text = data_row3.Item("taa11")
                    TextBox28.Text = data_row3.Item("taa12")
                    ' The address joins taa18 to taa21 with " - ": parts A, B, C and D give "A - B
                    ' - C - D". qr01 later prints TextBox15 as the buyer's address.
                    TextBox15.Text = (data_row3.Item("taa18") & " - " & data_row3.Item("taa19")) & " - " & data_row3.Item("taa20") & " - " & data_row3.Item("taa21")
                Else
                    ' No match clears the three buyer boxes but leaves TextBox2 as it was.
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
            ' Applies the employee picked in ToolStripComboBox3. It reads the employee's kinds and
            ' rate into per_kind, per_kind1, per_amou and per_dou. When taa83 is "1" it also
            ' requires both commission accounts taa84 and taa85, and closes the form if either is
            ' missing. The two kinds are then copied into every line; an unknown name sets neutral
            ' defaults.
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
                ' An empty taa86 falls back to kind 3; any other value is used as it is.
                If data_row11.Item("taa86") = "" Then
                    per_kind1 = 3
                Else
                    per_kind1 = data_row11.Item("taa86")
                End If
                ' per_amou takes the employee's a_percent as stored.
                per_amou = data_row11.Item("a_percent")

                ' per_dou keeps the taa83 value only when it is "1". Any other value gives 0 and
                ' the two accounts are not checked.
                If data_row11.Item("taa83") = "1" Then
                    per_dou = data_row11.Item("taa83")
                    If data_row11.Item("taa84") = "" Then
                        MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ' Closing the form ends the selection here. The values read so far, such
                        ' as per_kind and per_amou, stay in the shared fields.
                        Me.Close()
                        Exit Sub
                    Else
                        ' per_accc1 and per_accc2 take the two accounts only after both are known
                        ' to be non-empty.
                        per_accc1 = data_row11.Item("taa84")
                    End If
                    If data_row11.Item("taa85") = "" Then
                        MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Me.Close()
                        Exit Sub
                    Else
                        per_accc2 = data_row11.Item("taa85")
                    End If
                Else
                    per_dou = 0
                End If

                ' Lap_datagridveiw1 runs before the loop, which then covers rows 0 to cr11.
                Lap_datagridveiw1()
                '--------- datagrid--------
                For i98 As Integer = "0" To cr11
                    ' Each write raises DataGridView1_CellValueChanged, whose Finally sets dg_doo
                    ' back to 1. So dg_doo is set to 2 again before every write, which makes that
                    ' handler return without acting.
                    dg_doo = 2
                    DataGridView1.Rows(i98).Cells("Column62").Value = per_kind
                    dg_doo = 2
                    DataGridView1.Rows(i98).Cells("Column68").Value = per_kind1
                Next


            Else
                ' With no matching employee, the kinds fall back to "1", the amount to "0" and
                ' commission is off with no accounts.
                per_kind = "1"
                per_kind1 = "1"
                per_amou = "0"
                per_dou = 0
                per_accc1 = ""
                per_accc2 = ""
            End If
            ' Refdata runs whether or not the employee was found, after the lines carry the new
            ' kinds.
            Refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5497")
        End Try
    End Sub

    Private Sub DataGridView1_CellContextMenuStripChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContextMenuStripChanged

    End Sub

    ' ---- Handlers and routines as in the sibling invoice named in each summary. ----

    ' The fields of the price and payment routines below, as form253 declares them.
    Dim scub_exist As Integer
    ''' <summary>
    ''' The connection and adapter groups below are shared scratch state for Get_price and
    ''' Deflt_price. Each lookup replaces the previous adapter and row, so their contents are valid
    ''' only right after the call that filled them.
    ''' </summary>
    Dim sql_connection34 As SqlConnection
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_row34 As DataRow
    Dim data_row12 As DataRow
    ''' <summary>
    ''' kk34 and kk12 hold the row count minus one, so -1 means no row and 0 means exactly one.
    ''' </summary>
    Dim kk34 As Integer
    Dim kk12 As Integer
    Dim strSQL13 As String
    ''' <summary>
    ''' cost is filled by Get_price, first from trem35 and then from the newest mmed in the item's
    ''' movement table.
    ''' </summary>
    Dim cost As Decimal
    ''' <summary>
    ''' vat_k is an Integer, so the Val result of trem62 assigned in Get_price is rounded to a whole
    ''' number: 1.6 becomes 2.
    ''' </summary>
    Dim vat_k As Integer
    Dim query34 As String
    Dim k_name1 As String
    Dim k_name2 As String
    ''' <summary>
    ''' br11 is written into Column1 after each Get_price_un call in this file.
    ''' </summary>
    Dim br11 As String
    Dim da34 As Integer
    Dim strsql12 As String
    ''' <summary>
    ''' unit_X is copied into Column28 by DataGridView1_CellValueChanged.
    ''' </summary>
    Dim unit_X As Decimal
    ''' <summary>
    ''' d_price_A is d_price raised by sdnshow percent and rounded to two places; Get_price sets it.
    ''' </summary>
    Dim d_price_A As Decimal
    Dim matnamex As String
    Dim dates As String
    ''' <summary>
    ''' pmony2 carries the raw price text inside Deflt_price and keeps its value between calls.
    ''' </summary>
    Dim pmony2 As String
    Dim first_update, pay_push As Integer
    Dim name34 As String

    ''' <summary>
    ''' The screen is set up by Process5_Exited (title, accounts, a new invoice), which Load calls
    ''' as Form217 and Form176 do; ttranim1 "rr" makes the grid edit on the first keystroke.
    ''' </summary>
    Private Sub Form263_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With ttranim1 = "rr", typing on a selected cell starts editing at once. Otherwise the
        ' grid keeps the edit mode set in the designer.
        If ttranim1 = "rr" Then
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If
        Process5_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' hoo is a one-shot flag set by the account picker: the picked name in uio goes into TextBox2
    ''' once, as in Form176 and Form115.
    ''' </summary>
    Private Sub Form263_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub

    ''' <summary>
    ''' Logs the exit in libraa21, the counterpart of the "دخول" row Process5_Exited writes, as
    ''' Form115 and Form177 do; a logging failure never stops the close.
    ''' </summary>
    Private Sub Form263_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The record carries the date as yyyy/MM/dd and the time twice, as 12-hour with AM/PM
            ' and as 24-hour. It also carries the user, the Arabic and English action and screen
            ' captions, and the PC name and IP address. The trailing slots are empty strings.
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
    ''' Saves the invoice (Process2_Exited), and the purchase request too when CheckBox3 is ticked;
    ''' as in form253.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The payment box is hidden first. tajahl = "1" is then in force while Process2_Exited
        ' saves.
        GroupBox22.Visible = False
        tajahl = "1"
        Process2_Exited(sender, e)
        ' The purchase request is written only after the invoice save has returned, and only when
        ' CheckBox3 is ticked.
        If CheckBox3.Checked = True Then
            Process6_Exited(sender, e)
        End If
        ' tajahl stays "1" only when dkyf is also "1"; every other combination resets it to "0".
        If Not (tajahl = "1" And dkyf = "1") Then
            tajahl = "0"
        End If
        ' clos1 = "0" after saving resets the cash box (TextBox23, Label99, Label102, TextBox16).
        ' It also hides Panel2 and re-enables the grid that ToolStripButton10_Click disabled.
        If clos1 = "0" Then
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the payment box; as in form253.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        ' Focusing the grid after hiding GroupBox22 returns the user to the lines without saving
        ' anything.
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Payment kind; as in form253.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The inner Try moves the cursor to row cr11 + 1, the row after the last one
            ' Lap_datagridveiw1 counts. The cell is Column1 when bas62 = "1" and Column2
            ' otherwise. If that row does not exist the error is ignored and the payment handling
            ' below still runs.
            Try
                If bas62 = "1" Then
                    Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                Else
                    Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                End If
            Catch ex As Exception
            End Try
            ' Credit and cash both enable ToolStripButton10 and hide the card tab. Card shows the
            ' tab and selects it.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = False
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = False
            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = True
                TabControl1.SelectedTab = TabItem2
                ' Label91 is the sum of the four payment boxes (see TextBox22_TextChanged). While
                ' it is 0, the whole amount in TextBox17 goes into TextBox22, the second entry of
                ' ComboBox12 is preselected, and the focus moves to TextBox9.
                If Val(Label91.Text) = "0" Then
                    TextBox22.Text = Val(TextBox17.Text)
                    ' Items(1) is read only when ComboBox12 has more than one item, so index 1
                    ' exists whenever it is used.
                    If ComboBox12.Items.Count > 1 Then
                        ComboBox12.Text = ComboBox12.Items(1).ToString
                    End If
                    TextBox9.Select()
                    TextBox9.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4494")
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' When Column11 and Column18 are both hidden, every line from 0 to cr11 takes the header
        ' values of ComboBox2 and ComboBox13. With either column visible, the lines keep their own
        ' values.
        Lap_datagridveiw1()
        If Column11.Visible = False And Column18.Visible = False Then
            Dim j5 As Integer = "0"
            For j2 As Integer = j5 To cr11
                DataGridView1.Rows(j2).Cells("Column11").Value() = ComboBox2.Text
                DataGridView1.Rows(j2).Cells("Column18").Value() = ComboBox13.Text
            Next
        End If
        Try
            ' The same cursor move as in ComboBox1's handler: to row cr11 + 1, in Column1 or
            ' Column2 by bas62. Errors are ignored.
            If bas62 = "1" Then
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
            Else
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' The cursor move is wrapped in its own Try, so the mirror into ComboBox18 below runs even
        ' if the move fails.
        Try
            If bas62 = "1" Then
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
            Else
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
            End If
        Catch ex As Exception
        End Try
        ' ComboBox18's handler copies its text back into ComboBox4, so the two boxes show the same
        ' value.
        ComboBox18.Text = ComboBox4.Text
    End Sub

    ''' <summary>
    ''' Price level: re-prices the lines; as in form253.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Re-prices every line when the price level changes, but only when add_fa11 is not "0" and
        ' hoo1 is "1". Arabic screens (close_lan 1 or 3) ask only when msg1_103 = "1"; English
        ' screens (close_lan 2) always ask. Yes runs Get_price_un for each row 0 to cr11, writes
        ' the rounded d_price into Column7, then calls Refdata.
        If add_fa11 <> "0" Then
            If hoo1 = "1" Then
                If close_lan = "1" Or close_lan = "3" Then
                    If msg1_103 = "1" Then
                        If MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.No Then
                            Lap_datagridveiw1()
                            Dim j5 As Integer = "0"
                            For j2 As Integer = j5 To cr11
                                ' Per row the arguments are: the name from Column2, the account in
                                ' TextBox2, the new level, the unit in Column4, the code in
                                ' Column1, Column19 and the row index. Only Column7 is written
                                ' back, so the line's discount, tax and Column44 stay as they
                                ' were.
                                Get_price_un(DataGridView1.Rows(j2).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(j2).Cells("Column4").Value, _
                                 DataGridView1.Rows(j2).Cells("Column1").Value, DataGridView1.Rows(j2).Cells("Column19").Value, j2)
                                DataGridView1.Rows(j2).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                            Next
                            Refdata()
                        End If
                    End If
                ElseIf close_lan = "2" Then
                    If MessageBox.Show("Do you want to update the material prices?", "Warning", MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.No Then
                        Lap_datagridveiw1()
                        Dim j5 As Integer = "0"
                        For j2 As Integer = j5 To cr11
                            Get_price_un(DataGridView1.Rows(j2).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(j2).Cells("Column4").Value, _
                             DataGridView1.Rows(j2).Cells("Column1").Value, DataGridView1.Rows(j2).Cells("Column19").Value, j2)
                            DataGridView1.Rows(j2).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                        Next
                        Refdata()
                    End If
                End If
                ' And binds tighter than Or, so this reads (no customer in TextBox2 and the Arabic
                ' last-sale-to-customer level) or (TextBox20 empty and the English one). Either
                ' case switches the box to the plain last-sale level in the screen's language.
                If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Or TextBox20.Text.Trim = "" And ComboBox6.Text = "Last sale customer" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = "Last sale"
                    End If
                End If
                Try
                    ' After re-pricing, the cursor goes to the first empty row as in the other
                    ' combo handlers; a missing row is ignored.
                    If bas62 = "1" Then
                        Lap_datagridveiw1()
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                    Else
                        Lap_datagridveiw1()
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                    End If
                Catch ex As Exception
                End Try
                ' hoo1 is set to "1" again at the end of a handled change.
                hoo1 = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        ' The same copy as in ComboBox2's handler, triggered by ComboBox13. Here Lap_datagridveiw1
        ' runs only when both columns are hidden.
        If Column11.Visible = False And Column18.Visible = False Then
            Lap_datagridveiw1()
            Dim j5 As Integer = "0"
            For j2 As Integer = j5 To cr11
                DataGridView1.Rows(j2).Cells("Column11").Value() = ComboBox2.Text
                DataGridView1.Rows(j2).Cells("Column18").Value() = ComboBox13.Text
            Next
        End If
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub ComboBox18_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        ' The mirror of ComboBox4_SelectedIndexChanged, which copies this text back.
        ComboBox4.Text = ComboBox18.Text
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' Before an edit in column 6, wd1 keeps the row's current unit from Column4; any other
            ' column clears wd1. Errors, for example with no current cell, are ignored.
            Dim CurrentColumn As Integer = Me.DataGridView1.CurrentCell.ColumnIndex
            Dim n15 As Integer = DataGridView1.CurrentRow.Index.ToString
            If CurrentColumn = "6" Then
                wd1 = DataGridView1.Rows(n15).Cells("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label40.Click
        ' Label40 triggers Button2_Click with the same arguments.
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        TextBox17.Select()
        ' The menu item moves the focus into TextBox17.
        TextBox17.Focus()
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub lode_hd1hd2(ByVal t1 As String)
        ' ser_read guards the delete in each catch below. It is reset before each block, so a
        ' failure in one block cannot delete by the serial an earlier block read, which Erorr_ser
        ' would still hold.
        Dim ser_read As Boolean = False
        Try
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' Exactly one row (kk4 = 0) is needed. No row, or several rows, clears PictureBox1.
            If kk4 = "0" Then
                Dim MyData As Byte()
                MyData = data_set4.Tables(0).Rows(kk4).Item("photo")
                ' The serial is read before decoding, so if FromStream fails the catch deletes
                ' that same row. A NULL photo throws before the serial is read, so ser_read stops
                ' that delete.
                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True
                Dim stream As New IO.MemoryStream(MyData)
                ' The picture is decoded from the bytes through a MemoryStream. A stored value
                ' that is not an image makes FromStream throw, and the catch below removes that
                ' row.
                Me.PictureBox1.Image = System.Drawing.Image.FromStream(stream)
            Else
                Me.PictureBox1.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة مبيعات الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        Try
            ' The second logo uses a fixed txt key rather than t1 and fills PictureBox6.
            ' R_print_photo saves that picture when PRLOG = 2.
            strSQL4 = "select * from hamzaph where txt = 'فاتورة نقطة بيع' "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' As above, one row is needed; otherwise PictureBox6 is cleared.
            If kk4 = "0" Then
                Dim MyData As Byte()
                MyData = data_set4.Tables(0).Rows(kk4).Item("photo")
                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True
                Dim stream As New IO.MemoryStream(MyData)
                Me.PictureBox6.Image = System.Drawing.Image.FromStream(stream)
            Else
                Me.PictureBox6.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة نقطة بيع الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        Try
            ' The third logo is read only when bas733 = "2", from hamzaph1 into PictureBox3.
            ' R_print_photo writes that picture to hamzaphp1 under the same setting.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaph1 where txt = @txt "
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim MyData As Byte()
                    MyData = data_set4.Tables(0).Rows(kk4).Item("photo")
                    Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                    ser_read = True
                    Dim stream As New IO.MemoryStream(MyData)
                    Me.PictureBox3.Image = System.Drawing.Image.FromStream(stream)
                Else
                    Me.PictureBox3.Image = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("الرجاء التحقق من شعار الفاتورة في لوحة التحكم معالج التقارير", MsgBoxStyle.Exclamation, "تنبيه")
            ' The delete targets hamzaph1 here, matching the table the failing row came from.
            If ser_read Then delet_record2("hamzaph1", "serial", Erorr_ser)
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub R_print_photo(ByVal r_photo As String)
        ' Copies the logo chosen by PRLOG into hamzaphp as JPEG bytes. PRLOG = 1 saves
        ' PictureBox1, and also PictureBox3 into hamzaphp1 when bas733 = "2". PRLOG = 2 saves
        ' PictureBox6. Each table is emptied with Delet_hamzaphp before its insert, and any other
        ' PRLOG value does nothing.
        If PRLOG = 1 Then
            Try
                Delet_hamzaphp("hamzaphp")
                Dim ms As New MemoryStream()
                ' The table is already emptied when this check runs. So with no PictureBox1 image
                ' hamzaphp stays empty, and the Exit Sub also skips the hamzaphp1 part below.
                If PictureBox1.Image Is Nothing Then Exit Sub
                PictureBox1.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                Dim data() As Byte = ms.ToArray()
                ms.Close()
                Dim CN1 As New SqlConnection(CSUD)
                Dim CMD As New SqlCommand

                Dim SQLstatement As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
                Dim objCmd As New System.Data.SqlClient.SqlCommand(SQLstatement, CN1)
                ' The bytes go in as a SqlDbType.Image parameter, so no text conversion of the
                ' picture takes place.
                objCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data

                CN1.Open()
                objCmd.ExecuteNonQuery()
                CN1.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5208")
            End Try
            Try
                If bas733 = "2" Then
                    Delet_hamzaphp("hamzaphp1")
                    Dim ms1 As New MemoryStream()
                    ' Here a missing PictureBox3 image does not stop the insert: ms stays empty
                    ' and a zero-length byte array is stored.
                    If PictureBox3.Image IsNot Nothing Then
                        PictureBox3.Image.Save(ms1, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End If
                    Dim data1() As Byte = ms1.ToArray()
                    ms1.Close()
                    Dim CN11 As New SqlConnection(CSUD)
                    Dim CMD1 As New SqlCommand

                    Dim SQLstatement1 As String = "INSERT INTO hamzaphp1(Photo)VALUES (@Photo)"
                    Dim objCmd1 As New System.Data.SqlClient.SqlCommand(SQLstatement1, CN11)
                    objCmd1.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data1

                    CN11.Open()
                    objCmd1.ExecuteNonQuery()
                    CN11.Close()

                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5188")
            End Try
        ElseIf PRLOG = 2 Then
            Try
                Delet_hamzaphp("hamzaphp")
                Dim ms As New MemoryStream()
                ' Without a PictureBox6 image a zero-length array is inserted, as in the
                ' PictureBox3 case.
                If PictureBox6.Image IsNot Nothing Then
                    PictureBox6.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
                Dim data() As Byte = ms.ToArray()
                ms.Close()
                Dim CN1 As New SqlConnection(CSUD)
                Dim cmd As New SqlCommand

                Dim SQLstatement As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
                Dim objCmd As New System.Data.SqlClient.SqlCommand(SQLstatement, CN1)
                objCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data

                CN1.Open()
                objCmd.ExecuteNonQuery()
                CN1.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5207")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub R_print_photo1(ByVal r_photo As String)
        Try
            Dim ms As New MemoryStream()
            ' Adds PictureBox4 as JPEG to hamzaphp without emptying the table first, so the row
            ' joins any rows already there. With no image nothing is written.
            If PictureBox4.Image Is Nothing Then Exit Sub
            PictureBox4.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim data() As Byte = ms.ToArray()
            ms.Close()
            Dim CN1 As New SqlConnection(CSUD)
            Dim CMD As New SqlCommand

            Dim SQLstatement As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim objCmd As New System.Data.SqlClient.SqlCommand(SQLstatement, CN1)
            objCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data

            CN1.Open()
            objCmd.ExecuteNonQuery()
            CN1.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub R_print_photoQR(ByVal r_photo As String)
        Try
            ' Stores the invoice QR as PNG in drarador_phqr under the invoice number (taa01),
            ' ToolStripComboBox2 (taa02) and tarkhname (taa03).
            Dim taa01 As String = ToolStripTextBox1.Text.Trim
            Dim taa02 As String = ToolStripComboBox2.Text.Trim
            Dim taa03 As String = tarkhname
            ' Rows with the same taa03 are deleted before the image check, so a missing picture
            ' leaves no row for this taa03.
            Delet_record92("drarador_phqr", "taa03", taa03)
            Dim conn As SqlConnection = Nothing
            Dim cmd As SqlCommand
            Dim param As SqlParameter
            Dim imgdata As Byte()
            Dim ms As New MemoryStream()
            ' Print_b = 2 takes PictureBox8 and any other value PictureBox7. qr02 puts the same
            ' bitmap in both, while qr01 fills only PictureBox7.
            If Print_b = 2 Then
                If PictureBox8.Image Is Nothing Then Exit Sub
                PictureBox8.Image.Save(ms, ImageFormat.Png)
            Else
                If PictureBox7.Image Is Nothing Then Exit Sub
                PictureBox7.Image.Save(ms, ImageFormat.Png)
            End If
            imgdata = ms.ToArray()

            conn = New SqlConnection(CSUD)
            cmd = New SqlCommand("INSERT INTO drarador_phqr (photo,taa01,taa02,taa03) VALUES ( @Image,@taa01,@taa02,@taa03)", conn)
            ' The image parameter is sized to the byte count of the PNG.
            param = New SqlParameter("@Image", SqlDbType.Image, imgdata.Length)
            param.Value = imgdata
            cmd.Parameters.Add(param)
            cmd.Parameters.AddWithValue("@taa01", taa01)
            cmd.Parameters.AddWithValue("@taa02", taa02)
            cmd.Parameters.AddWithValue("@taa03", If(taa03, ""))
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub Update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' The table and column names are joined into the text; only the values are parameters. The
        ' rows updated are those whose hamza40 equals tarkhname.
        Dim SQL As String = "update " & table_name & " set " & t1 & " = @t2 where hamza40 = @hamza40 "
        ' uCmd2 uses oCmd.Connection, which must already be set. Update_20 and Update_record33 set
        ' it to CSUD; Delet_record11 and Insert_record15 set it to CSQD. So the database used
        ' depends on which of them ran last.
        Dim uCmd2 As New SqlClient.SqlCommand(SQL, oCmd.Connection)
        uCmd2.Parameters.AddWithValue("@t2", If(t2, ""))
        uCmd2.Parameters.AddWithValue("@hamza40", If(tarkhname, ""))

        Try
            oCmd.Connection.Open()
            uCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            ' The connection is closed in Finally, also after a failed update.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub Update_20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Sets tba46, tba9 and tba38 to t2, t3 and t4 on the rows whose tba49 equals t1, over a
        ' new CSUD connection. A Nothing argument is sent as an empty string.
        Dim SQL As String = "update " & table_name & " set tba46 = @t2, tba9 = @t3, tba38 = @t4 where tba49 = @t1"
        Dim uCmd2 As New SqlClient.SqlCommand(SQL, oCmd.Connection)
        uCmd2.Parameters.AddWithValue("@t2", If(t2, ""))
        uCmd2.Parameters.AddWithValue("@t3", If(t3, ""))
        uCmd2.Parameters.AddWithValue("@t4", If(t4, ""))
        uCmd2.Parameters.AddWithValue("@t1", If(t1, ""))

        Try
            oCmd.Connection.Open()
            uCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub Get_price(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        ' Sets d_price for item number t1, customer account t2 and price level t3, and also cost,
        ' Pvat, vat_k and d_price_A. Only a single treetable1 row is priced; otherwise d_price is
        ' 0. The result is divided by TextBox1 and rounded with countn. Errors show a message and
        ' leave the fields as far as they got.
        Try
            'select price type 
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Or t2 = "" And t3 = "Last sale customer" Then
                ' With no customer the per-customer level cannot be looked up, so it is swapped
                ' for the plain last-sale level. close_lan 1 and 3 use the Arabic caption, 2 the
                ' English one.
                If close_lan = "1" Or close_lan = "3" Then
                    t3 = "آخر بيع"
                ElseIf close_lan = "2" Then
                    t3 = "Last sale"
                End If
            End If
            'select price type end
            strsql12 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 = 0 means exactly one item row. Anything else falls to the Else at the end and
            ' sets d_price to 0.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' cost starts from trem35 but is replaced below by the movement table's mmed, or
                ' by 0.
                cost = Val(data_row12("trem35"))
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' The tax rate is chosen by comparing the invoice date with three cut-off dates.
                ' Both sides are yyyy/MM/dd text, so string order matches date order. Up to bas719
                ' uses trem61, up to bas722 trem68, up to bas725 trem69. The last test holds for
                ' any date, so anything later takes trem70.
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                    Pvat = Val(data_row12("trem70"))
                End If
                ' vat_k takes trem62, rounded to a whole number because the field is an Integer.
                vat_k = Val(data_row12("trem62"))
                ' The item's movement table is named by passing mcom through Modify_table three
                ' times. The same chain is used wherever that table is needed below.
                name2 = Modify_table(data_row12("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' The newest movement on or before the invoice date, with ties broken by the
                ' highest orderz, supplies cost from mmed. With none, cost is 0.
                strSQL13 = "select top 1 * from " & name2 & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_adapter13.SelectCommand.Parameters.AddWithValue("@bdate", If(datese_vat, ""))
                data_set13 = New DataSet()
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 < 0 Then
                    cost = "0"
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = CDec(data_row13("mmed"))
                End If
                'cost_lastbill
                'd_price selct price type
                If data_row12("pricing") = "0" Then
                    d_price = CDec(data_row12("pro6"))
                ElseIf data_row12("pricing") = "1" Then
                    If cost > 0 Then
                        d_price = CDec(cost + ((cost * data_row12("pro6")) / 100))
                    Else
                        d_price = CDec("0")
                    End If

                End If
                ' d_price_A adds sdnshow percent to this price and rounds to two places: 100 with
                ' sdnshow 10 gives 110.
                d_price_A = CDec(d_price + ((d_price * sdnshow) / 100))
                d_price_A = CDec(CDbl(d_price_A.ToString("N2")))

                ' Each named level uses its own column with the same fixed-or-markup rule:
                ' Customer pro6, Retail pro5, Export pro4, Distributor pro3, Half wholesale pro2,
                ' Wholesale pro1. Both the Arabic and English captions are accepted. A level not
                ' listed keeps the pro6 result computed above.
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro6"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro6")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro5"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            ' Example: cost 80, pricing "1" and a Retail pro5 of 20 give 80 + 16 =
                            ' 96.
                            d_price = CDec(cost + ((cost * data_row12("pro5")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro4"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro4")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro3"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro3")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    'd_price selct price type
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro2"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro2")) / 100))
                        Else
                            d_price = CDec("0")
                        End If

                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    'd_price selct price type
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro1"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro1")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    'd_price selct price type
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' Last sale: the newest movement whose mat11 is i1, i2 or i18 (newest bdate,
                    ' then highest orderz) gives ppu. This query has no date limit, unlike the
                    ' cost lookup above.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        ' With no such sale, pro6 is used as a fixed price whatever the pricing
                        ' setting.
                        d_price = CDec(data_row12("pro6"))
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = CDec(data_row13("ppu"))
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' Average price returns cost, the mmed found above, or 0 when there was none.
                    d_price = cost
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    ' Last purchase: rows of the two purchase kinds are sorted oldest first, so
                    ' the last row is the newest and its ppu is the price. With none the price is
                    ' 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = CDec("0")
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = CDec(data_row13("ppu"))
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then
                    ' Last sale to this customer reads bill2 lines of account t2 and item t1 of
                    ' kinds i1, i2 or i18, sorted oldest first. Each And group repeats acount and
                    ' amo1 because And binds tighter than Or.
                    query34 = "select * from bill2 where acount = @acount and bill16 = 'i1' and amo1 = @amo1 or acount = @acount and bill16 ='i2' and amo1 = @amo1 or acount = @acount and bill16 ='i18' and amo1 = @amo1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@amo1", If(t1, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    ' The last, newest line's lpay is the price. With none, the fixed pro6 is
                    ' used.
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = CDec(data_row34("lpay"))
                    Else
                        d_price = CDec(data_row12("pro6"))
                    End If
                End If
                ' The price is divided by TextBox1: with TextBox1 at 3.75, a price of 375 becomes
                ' 100. An empty or zero TextBox1 makes this line throw, so the catch shows a
                ' message and d_price keeps the undivided price.
                d_price = CDec(d_price / CDbl(TextBox1.Text.Trim))
                ' The rounding to countn is applied after the division, so the stored price has
                ' countn's digits.
                d_price = CDec(CDbl(d_price.ToString(countn)))
            Else
                ' No single item row: the price is 0, while cost, Pvat and vat_k keep their
                ' previous values.
                d_price = CDec("0")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try

    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Public Sub Deflt_price(ByVal matnamex As String, ByVal ac As String)
        'old price check
        'query of Selection1
        If smony = "0" Or smony = "1" Or smony = 2 Or smony = 3 Or smony = 4 Or smony = 5 Or smony = 10 Then
            ' Sets d_price from the source chosen by smony, for the item whose mcom is matnamex,
            ' through pmony2. smony 0 to 5 and 10 read a price column of the item: 0 pro6, 1 pro5,
            ' 2 pro4, 3 pro3, 4 pro2, 5 pro1, 10 trem6. smony mixes string and number tests; VB
            ' compares them as numbers.
            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
            data_set34 = New DataSet()
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            ' With several rows the last is used. With none, pmony2 keeps the value it had from
            ' the previous call.
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                If smony = "0" Then
                    pmony2 = data_row34("pro6")
                ElseIf smony = "1" Then
                    pmony2 = data_row34("pro5")
                ElseIf smony = 2 Then
                    pmony2 = data_row34("pro4")
                ElseIf smony = 3 Then
                    pmony2 = data_row34("pro3")
                ElseIf smony = 4 Then
                    pmony2 = data_row34("pro2")
                ElseIf smony = 5 Then
                    pmony2 = data_row34("pro1")
                ElseIf smony = 10 Then
                    pmony2 = data_row34("trem6")
                End If
            End If
        ElseIf smony = 6 Or smony = 7 Or smony = 8 Or smony = 9 Then
            'query of Selection2
            name34 = Modify_table(matnamex)
            ' smony 6 to 9 read the item's movement table, sorted oldest first so the last row is
            ' the newest. 6 takes the last sale's lpay, falling back to pro6. 7 takes the last
            ' row's mmed. 8 takes the last purchase's lsel. 9 takes the last sale to account ac,
            ' falling back to pro6.
            name34 = Modify_table(name34)
            name34 = Modify_table(name34)
            If smony = 6 Then
                query34 = "select * from " & name34 & " where bkind = 'مبيع آجل' or bkind ='مبيع نقدي' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
                ' A fallback row with an empty pro6 gives "0" here.
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 7 Then
                query34 = "select * from " & name34 & " order by bdate, orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    ' smony 7 takes the newest row of any kind, so its mmed reflects the latest
                    ' movement.
                    pmony2 = data_row34("mmed")
                Else
                    pmony2 = "0"
                End If
            ElseIf smony = 8 Then
                query34 = "select * from " & name34 & " where bkind = 'شراء نقدي' or bkind ='شراء آجل' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lsel")
                Else
                    pmony2 = "0"
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 9 Then
                ' And binds tighter than Or, so each sale kind is paired with its own acount =
                ' @acount test.
                query34 = "select * from " & name34 & " where acount = @acount and bkind = 'مبيع آجل' or acount = @acount and bkind ='مبيع نقدي'order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(ac, ""))
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
            End If
        End If
        ' An empty price becomes "0" before rounding. Text that is not a number makes CDbl throw
        ' to the caller, since this method has no Try.
        If pmony2 = "" Then
            pmony2 = "0"
        End If
        ' Rounds through countn as text and back: with countn "n2", 12.3456 gives 12.35.
        d_price = CDec(CDbl(CDbl(pmony2).ToString(countn)))
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each discount-mode button re-runs Refdata when its state changes; RadioButton3 and
        ' RadioButton4 below do the same.
        Refdata()
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub

    ''' <summary>
    ''' As in form253.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Hands the invoice context to Form78 through the tzkeer fields: payment kind, the fixed
        ' text "مبيع", TextBox1, the invoice date as yyyy/MM/dd and TextBox3.
        tzkeer1 = ComboBox1.Text.Trim
        tzkeer8 = "مبيع"
        tzkeer2 = TextBox1.Text.Trim
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim
        Dim F78 As New Form78
        ' Form78 is shown without waiting, so it reads the tzkeer fields as they were when it
        ' opened.
        F78.Show()
    End Sub

    ''' <summary>
    ''' Lists the returns made against this invoice (Form181); as in Form103.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim s As New Form181
        ' Val drops leading zeros and anything after the digits, so "00123" is shown as 123.
        s.Label3.Text = Val(ToolStripTextBox1.Text.Trim)
        s.Label4.Text = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        s.Show()
    End Sub

    ''' <summary>
    ''' Spreads the amount in TextBox6 over the lines; as in Form103.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Spreads the amount in TextBox6 over the lines in proportion to their prices. The rate is
        ' amount / Label22, rounded to six places; each line's Column8 becomes Column7 × rate,
        ' rounded with countn. Example: 10 over a Label22 of 200 gives 0.05. A line at 50 × 2 then
        ' gets 2.5 (uses 5), a line at 100 × 1 gets 5 (uses 5), and the remainder is 0.
        Try
            Dim n1 As Decimal
            ' تقوم بحساب وقسمة اجمالي سعر المواد قيد الشراء
            Dim n = CDec(Val(TextBox6.Text.Trim))

            ' A zero or negative amount is reset to "0" and nothing is spread.
            If n <= 0 Then

                TextBox6.Text = "0"

                Exit Sub
            End If
            Dim currentas = CDec(Val(Label22.Text))
            ' A Label22 of 0 makes this division throw, and the empty catch ends the method with
            ' no line changed.
            n1 = n / currentas

            ' Format with "n6" rounds to six decimals as text, which converts back into the
            ' Decimal.
            n1 = Format(n1, "n6")

            Lap_datagridveiw1()
            Dim distribute_iyal_tiatle As Decimal = "0"

            Dim i As Integer = "0"
            Dim r As Decimal
            For i = 0 To cr11
                r = CDec(Val(DataGridView1.Rows(i).Cells("Column7").Value)) * n1

                r = Format(r, countn)
                DataGridView1.Rows(i).Cells("Column8").Value = r

                ' The part used by a line is its Column8 times its quantity in Column3, added up
                ' over all lines.
                distribute_iyal_tiatle = distribute_iyal_tiatle + (r * Val(DataGridView1.Rows(i).Cells("Column3").Value))

            Next
            ' What rounding left over goes back into TextBox6, so a second click can spread the
            ' rest.
            TextBox6.Text = n - distribute_iyal_tiatle
            Refdata()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the lines as a purchase request; as in Form103.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' invoice_id is set first, because Process6_Exited writes it into every libraa07 row.
        invoice_id = ToolStripTextBox1.Text.Trim
        Process6_Exited(sender, e)

        MsgBox("لقد تم حفظ طلب الشراء الحال بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        ' Button9_Click closes the payment box once the message has been acknowledged.
        Button9_Click(sender, e)

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim d198 As New Form198
        ' Form198 opens without waiting and with no number passed in, unlike the membership
        ' lookups, which set moubb198 first.
        d198.Show()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click

        ' Clears ListView6, hides GroupBox1 and returns the focus to the lines.
        ListView6.Items.Clear()

        GroupBox1.Visible = False
        DataGridView1.Select()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        ' Selects card 1. An empty choice clears its captions, its amount in TextBox22 and its
        ' reference in TextBox9, and stops.
        If ComboBox12.Text.Trim = "" Then
            ar_card1 = ""


            en_card1 = ""

            TextBox22.Text = "0"
            TextBox9.Text = ""
            Exit Sub
        End If
        ' Otherwise drarador021 is searched by Arabic (taa03) or English (taa04) name. The last
        ' match supplies the rest of the card's data.
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card1 = data_row2("taa03")


            en_card1 = data_row2("taa04")

            ' The commission rate is per_bank1 (taa05, through Val), the card account card_acc1
            ' (taa06), the commission account per_acc1 (taa07), and Top_acc1 comes from taa08.
            per_bank1 = Val(data_row2("taa05"))

            card_acc1 = data_row2("taa06")

            per_acc1 = data_row2("taa07")
            Top_acc1 = Val(data_row2("taa08"))

            ' bank1_acc and bank1_Commission are the two accounts passed through Modify_table
            ' three times, the same chain Get_price uses for item tables.
            bank1_acc = Modify_table(card_acc1)
            bank1_acc = Modify_table(bank1_acc)
            bank1_acc = Modify_table(bank1_acc)

            bank1_Commission = Modify_table(per_acc1)
            bank1_Commission = Modify_table(bank1_Commission)
            bank1_Commission = Modify_table(bank1_Commission)


        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        ' Only these two values change TabItem5: the first hides it and the second shows it. Any
        ' other text leaves it as it was.
        If ComboBox14.Text = "مباشر" Then
            TabItem5.Visible = False

        ElseIf ComboBox14.Text = "أمر تسليم" Then


            TabItem5.Visible = True

        End If


    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged

        ' Card 2 works like ComboBox12's handler for card 1 and fills the ar/en_card2, per_bank2,
        ' card_acc2, per_acc2, Top_acc2 and bank2 fields. Here taa05 is stored without Val.
        If ComboBox16.Text.Trim = "" Then
            ar_card2 = ""
            en_card2 = ""
            TextBox25.Text = "0"
            TextBox24.Text = ""


            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox16.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card2 = data_row2("taa03")


            en_card2 = data_row2("taa04")

            per_bank2 = data_row2("taa05")
            card_acc2 = data_row2("taa06")
            per_acc2 = data_row2("taa07")
            Top_acc2 = Val(data_row2("taa08"))

            bank2_acc = Modify_table(card_acc2)
            bank2_acc = Modify_table(bank2_acc)
            bank2_acc = Modify_table(bank2_acc)

            bank2_Commission = Modify_table(per_acc2)
            bank2_Commission = Modify_table(bank2_Commission)
            bank2_Commission = Modify_table(bank2_Commission)

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        ' Card 3 works the same way and fills the ar/en_card3, per_bank3, card_acc3, per_acc3,
        ' Top_acc3 and bank3 fields. An empty choice clears TextBox27 and TextBox26.
        If ComboBox17.Text.Trim = "" Then
            ar_card3 = ""
            en_card3 = ""

            TextBox27.Text = "0"
            TextBox26.Text = ""

            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox17.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card3 = data_row2("taa03")


            en_card3 = data_row2("taa04")

            per_bank3 = data_row2("taa05")
            card_acc3 = data_row2("taa06")
            per_acc3 = data_row2("taa07")
            Top_acc3 = Val(data_row2("taa08"))

            bank3_acc = Modify_table(card_acc3)
            bank3_acc = Modify_table(bank3_acc)
            bank3_acc = Modify_table(bank3_acc)

            bank3_Commission = Modify_table(per_acc3)
            bank3_Commission = Modify_table(bank3_Commission)
            bank3_Commission = Modify_table(bank3_Commission)

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try
            ' Stores the current line's Column1 in i_kode, which PictureBox2 and
            ' ToolStripMenuItem29 pass to Form27. An empty Column1 (Nothing) throws at ToString
            ' and is ignored.
            Dim i As Integer = CInt(DataGridView1.CurrentRow.Index.ToString)

            i_kode = DataGridView1.Rows(i).Cells("Column1").Value.ToString
            If DataGridView1.Rows(i).Cells("Column2").Value = Nothing Then
                Exit Sub
            End If
            ' Infooo runs for the row only when it has a name in Column2 and a code longer than
            ' two characters, so partly typed codes do not trigger it.
            If DataGridView1.Rows(i).Cells("Column2").Value.ToString.Trim <> "" And i_kode.Length > 2 Then


                Infooo(i)

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint

        Try
            ' Runs after each row is painted but always works on the current row, not the painted
            ' one. So i_kode and Infooo follow the cursor every time the grid repaints. Errors are
            ' ignored.
            Dim i As Integer = CInt(DataGridView1.CurrentRow.Index.ToString)
            i_kode = DataGridView1.Rows(i).Cells("Column1").Value.ToString

            If DataGridView1.Rows(i).Cells("Column2").Value = Nothing Then
                Exit Sub
            End If

            If DataGridView1.Rows(i).Cells("Column2").Value.ToString.Trim <> "" And i_kode.Length > 2 Then

                Infooo(i)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        ' When dooo_103 is 2, adding rows leaves colours and numbering alone. Any other value
        ' recolours and renumbers the whole grid after each add.
        If dooo_103 <> 2 Then
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Try
            ' lode_mat11 passes the code last stored in i_kode to Form27. Failures to open are
            ' shown in a message box.
            lode_mat11 = i_kode


            Dim F127 As New Form27
            F127.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4034")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the lines to libraa07 as a purchase request; as in Form103.
    ''' </summary>
    Private Sub Process6_Exited(sender As Object, e As EventArgs) Handles Process6.Exited

        ' Writes the checked items of ListView3 (lstv103 = 3) or ListView2 (lstv103 = 2) into
        ' libraa07, one Insert_record30 call per checked item. Each row carries the invoice date,
        ' invoice_id, ToolStripComboBox2, the store in ComboBox2 and ToolStripLabel3. Any other
        ' lstv103 writes nothing. An error stops the loop with a message and keeps the rows
        ' already written.
        Try

            Dim date_iss1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim code_mat, unit_mat, qty_mat, price_mat, sanf_mat, maxz_mat, rkm_bar, typ_mat, avz_ps_mat, smo_mkzn_mat As String
            Dim t242_mkzn As String
            If lstv103 = 3 Then


                For i = 0 To CInt(ListView3.Items.Count - 1)


                    ' Unchecked items are skipped.
                    If ListView3.Items(i).Checked Then

                        code_mat = ListView3.Items(i).SubItems(1).Text.Trim

                        unit_mat = ListView3.Items(i).SubItems(2).Text.Trim

                        ' In ListView3 the quantity is sub-item 9 and the price sub-item 5;
                        ' ListView2 uses 3 and 4. The two lists hold their fields at different
                        ' positions.
                        qty_mat = ListView3.Items(i).SubItems(9).Text.Trim

                        price_mat = ListView3.Items(i).SubItems(5).Text.Trim

                        sanf_mat = ListView3.Items(i).SubItems(3).Text.Trim

                        maxz_mat = ListView3.Items(i).SubItems(4).Text.Trim

                        rkm_bar = ListView3.Items(i).SubItems(12).Text.Trim

                        smo_mkzn_mat = ListView3.Items(i).SubItems(7).Text.Trim

                        t242_mkzn = ListView3.Items(i).SubItems(8).Text.Trim

                        typ_mat = ListView3.Items(i).SubItems(13).Text.Trim

                        avz_ps_mat = ListView3.Items(i).SubItems(15).Text.Trim

                        Insert_record30("libraa07", "1", date_iss1, invoice_id, code_mat, unit_mat, ToolStripComboBox2.Text, ComboBox2.Text, ToolStripLabel3.Text, qty_mat, price_mat, sanf_mat, maxz_mat, rkm_bar, smo_mkzn_mat, t242_mkzn, avz_ps_mat, "1", typ_mat, "", "", "", "", "", "", "", "", "", "", "", "")

                    End If
                Next
            ElseIf lstv103 = 2 Then

                For i = 0 To CInt(ListView2.Items.Count - 1)


                    If ListView2.Items(i).Checked Then

                        code_mat = ListView2.Items(i).SubItems(1).Text.Trim

                        unit_mat = ListView2.Items(i).SubItems(2).Text.Trim

                        qty_mat = ListView2.Items(i).SubItems(3).Text.Trim

                        price_mat = ListView2.Items(i).SubItems(4).Text.Trim

                        sanf_mat = ListView2.Items(i).SubItems(5).Text.Trim

                        maxz_mat = ListView2.Items(i).SubItems(8).Text.Trim

                        t242_mkzn = ListView2.Items(i).SubItems(6).Text.Trim

                        typ_mat = ListView2.Items(i).SubItems(7).Text.Trim


                        ' The slots that the ListView3 branch fills from rkm_bar, smo_mkzn_mat and
                        ' avz_ps_mat are empty strings here.
                        Insert_record30("libraa07", "1", date_iss1, invoice_id, code_mat, unit_mat, ToolStripComboBox2.Text, ComboBox2.Text, ToolStripLabel3.Text, qty_mat, price_mat, sanf_mat, maxz_mat, "", "", t242_mkzn, "", "1", typ_mat, "", "", "", "", "", "", "", "", "", "", "", "")


                    End If
                Next
            End If




        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4363")
        End Try


    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        ' A negative amount is replaced by "0", which raises this handler again with the new text.
        If Val(TextBox22.Text.Trim) < 0 Then
            TextBox22.Text = "0"
            TextBox22.Select()
            TextBox22.Focus()
        End If


        ' Label91 is the sum of the four payment boxes TextBox22, TextBox25, TextBox27 and
        ' TextBox29.
        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        ' Label92 shows Label91 less the total in TextBox17, rounded with countn.
        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        ' A surplus is shown with a leading "+" and Label93 made visible; a shortfall or an exact
        ' amount hides Label93. Example: 60 and 50 against a total of 100 show "+10".
        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged
        ' The same check and totals as TextBox22_TextChanged, run when TextBox25 changes, so
        ' editing any of the four boxes keeps Label91 and Label92 current.
        If Val(TextBox25.Text.Trim) < 0 Then
            TextBox25.Text = "0"
            TextBox25.Select()
            TextBox25.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        ' The same totals again, for TextBox27.
        If Val(TextBox27.Text.Trim) < 0 Then
            TextBox27.Text = "0"
            TextBox27.Select()
            TextBox27.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged
        ' The same totals again, for TextBox29.
        If Val(TextBox29.Text.Trim) < 0 Then
            TextBox29.Text = "0"
            TextBox29.Select()
            TextBox29.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox31.KeyPress
        Try

            ' Escape clears the number and keeps the focus in TextBox31.
            If e.KeyChar = Chr(Keys.Escape) Then
                TextBox31.Text = ""
                TextBox31.Select()
                TextBox31.Focus()

            ElseIf e.KeyChar = Chr(13) Then

                ' Enter runs the same membership lookup as TextBox31_Leave but without its length
                ' check, so a short number is looked up directly. The number is again compared
                ' after Val, without leading zeros.
                strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "

                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)

                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                kk43 = data_set43.Tables(0).Rows.Count - 1
                If kk43 >= 0 Then
                    data_row43 = data_set43.Tables(0).Rows(kk43)

                    TextBox31.Text = data_row43("taa05")

                    TextBox19.Text = data_row43("taa04")
                    TextBox32.Text = data_row43("taa06")
                    Label78.Text = data_row43("taa02")
                    Label82.Text = data_row43("taa10")
                    TextBox18.Text = data_row43("taa10")
                    per_point1 = data_row43("taa09")
                    cli = "0"
                    ' As in the Leave handler, cli = "0" followed by Button4_Click puts the
                    ' discount in its percentage state.
                    Button4_Click(sender, e)
                Else


                    Dim result As DialogResult = MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    ' OK opens Form198 with the typed number in moubb198. Any other answer clears
                    ' the card fields and per_point1.
                    If result = DialogResult.OK Then
                        moubb198 = TextBox31.Text.Trim
                        Dim d198 As New Form198
                        d198.Show()
                    Else

                        Label78.Text = ""
                        Label82.Text = "0"
                        TextBox18.Text = "0"
                        per_point1 = "0"


                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4476")

        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try


            ' This fills ToolStripComboBox4 from drarador026, and ToolStripComboBox4's handler does
            ' the reverse lookup.
            query13 = "select * from drarador026 where taa01=@taa01 "

            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", ToolStripComboBox2.Text)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)



                ' When several drarador026 rows match, the last one's taa02 is shown.
                ToolStripComboBox4.Text = data_row13("taa02")

            End If


            ' Lod_c12 runs even when no drarador026 row matched.
            Lod_c12()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4164")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try
            ' The reverse of the ToolStripComboBox2 lookup: a taa02 value sets ToolStripComboBox2
            ' to the matching taa01. Lod_c12 is not called here.
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox4.Text)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)

                ToolStripComboBox2.Text = data_row13("taa01")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4163")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        ' Shows GroupPanel1 in front of the other controls; Form103_Resize keeps it centred.
        GroupPanel1.Visible = True
        GroupPanel1.BringToFront()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Public Sub Update_record33(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' A single-column update: sets column t1 to t2 on the rows where column t3 equals t4.
            ' Table and column names are joined into the text and only the values are parameters;
            ' a Nothing value is sent as an empty string.
            Dim str As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            ' oCmd is replaced with a new CSUD connection, which a later Update_record8 call will
            ' reuse.
            Dim cm As New SqlCommand(str, oCmd.Connection)
            cm.Parameters.AddWithValue("@t2", If(t2, ""))
            cm.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd.Connection.Open()
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4389")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If ucbos = "0" Then
            ' ucbos = "0" stops users without the item-card right before Form104 opens.
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim form104 As New Form104()
        ' tex10 receives TextBox10 before Form104 is shown modally; this handler waits until that
        ' form closes.
        tex10 = TextBox10.Text.Trim
        form104.ShowDialog()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Toggles the discount mode. cli "0" switches to the percentage state (RadioButton3,
        ' percentage caption, TextBox18 and its labels shown) and sets cli to "2". cli "2"
        ' switches back to value discount (RadioButton1, TextBox18 hidden and zeroed) and sets cli
        ' to "0". cli "1" changes nothing. The membership lookups set cli to "0" before calling,
        ' so they land in the percentage state.
        If cli = CStr("0") Then
            cli = CStr("2")

            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالضرب"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount rate"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالضرب"
            End If
            ' Checking RadioButton3 raises its CheckedChanged, which re-runs Refdata with the new
            ' mode.
            RadioButton3.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Label120.Visible = True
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
            RadioButton1.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Label120.Visible = False
            TextBox18.Visible = False
            ' TextBox18 is zeroed when hidden, so a value from an earlier card no longer shows.
            TextBox18.Text = 0
            Label107.Visible = False
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If bas62 = "1" Then
                ' Afterwards the cursor goes to the first empty row, in Column1 or Column2 by
                ' bas62. A missing row is ignored.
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
    ''' As in Form103.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        new_name10 = ""
        ' new_name10 is cleared before Form102's default instance is shown modally.
        Form102.ShowDialog()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            ' Starts payment by payment kind. Cash with no customer opens the cash box Panel2, and
            ' cash with a customer is refused. Credit with a customer opens a pre-filled Form8
            ' receipt. Card with no customer saves at once through Process2_Exited. Any other
            ' combination, such as credit with no customer, does nothing.
            saveeee = 2
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If TextBox7.Text = "" Then
                ' An empty TextBox7 takes the invoice number and sets scub_exist to 1, recording
                ' that the number was filled in here.
                scub_exist = CStr("1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                TextBox7.Text = ToolStripTextBox1.Text.Trim
            End If
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If ComboBox1.Text = "نقدي" And TextBox2.Text.Trim = "" Or ComboBox1.Text = "Cash" And TextBox2.Text.Trim = "" Then
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                TextBox16.Text = "0"
                ' Label102 is the total in Label99 less the amount in TextBox16, which starts at
                ' 0, so it first shows the full total.
                Label102.Text = CDbl(Label99.Text) - CDbl(TextBox16.Text.Trim)
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Panel2.Visible = True
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                If close_lan = CStr("1") Then
                    Button6.Text = "إضافة"
                ElseIf close_lan = CStr("2") Then
                    Button6.Text = "Save"
                ElseIf close_lan = CStr("3") Then
                    Button6.Text = "إضافة"
                End If
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Enabled = False
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Panel2.BringToFront()
                ' Panel2 is centred on the form, with the half sizes converted to whole pixels.
                Panel2.Top = Height / 2 - Panel2.Height / 2
                Panel2.Left = Width / 2 - Panel2.Width / 2
                Panel2.Select()
                TextBox16.Focus()
                ' depk = "1" is set once the cash box is open.
                depk = CStr("1")
            Else
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                If ComboBox1.Text = "نقدي" And TextBox2.Text.Trim <> "" Or ComboBox1.Text = "Cash" And TextBox2.Text.Trim <> "" Then
                    MsgBox("عذراً لايمكن حفظ فاتورة على دفعتين لزبون معلوم ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ElseIf ComboBox1.Text = "آجل" And TextBox2.Text.Trim <> "" Or ComboBox1.Text = "Credit" And TextBox2.Text.Trim <> "" Then
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    Dim form817 As New Form8()
                    form817.Show()
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    form817.DateTimePicker1.Value = DateTimePicker1.Value
                    form817.DataGrid1.Select()
                    form817.DataGrid1.Focus()
                    ' The old DataGrid indexes as (row, column), so row 0 gets the customer
                    ' account in column 1 and the payment note in column 2. The note carries the
                    ' invoice number through Val, with leading zeros dropped. The focus then goes
                    ' to cell 0, 0.
                    form817.DataGrid1.Item(0, 1) = TextBox2.Text.Trim
                    form817.DataGrid1.Item(0, 2) = "دفعة على الفاتورة رقم " & Val(ToolStripTextBox1.Text.Trim)
                    form817.TextBox2.Text = "دفعة على الفاتورة رقم " & Val(ToolStripTextBox1.Text.Trim)
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    form817.DataGrid1.Select()
                    form817.DataGrid1.Focus()
                    form817.DataGrid1.CurrentCell = New DataGridCell(0, 0)
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Else
                    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                    If ComboBox1.Text = "بطاقة" And TextBox2.Text.Trim = "" Or ComboBox1.Text = "card" And TextBox2.Text.Trim = "" Then

                        ' depk is set to "1" and save11 is "1" only while Process2_Exited saves;
                        ' save11 returns to "0" afterwards.
                        depk = CStr("1")
                        save11 = CStr("1")
                        Process2_Exited(sender, e)
                        save11 = CStr("0")

                    End If
                End If
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1689")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        ' Rebuilds the plist table from the lines. It is emptied first; then each line with a name
        ' in Column2 whose Column1 number finds an item adds a row of serial, name, number and ten
        ' zeros. Form58 opens afterwards, and any error ends the method silently.
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Lap_datagridveiw1()
            Delet_record11("plist")
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            For n1 As Integer = 0 To cr11 Step 1
                ' Lines with an empty name are skipped. A line whose number finds no item adds
                ' nothing.
                If DataGridView1.Rows(n1).Cells("Column2").Value <> "" Then
                    query3 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Convert.ToString(DataGridView1.Rows(n1).Cells("Column1").Value))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        Insert_record15("plist", data_row3("serial"), data_row3("mname"), data_row3("mnumber"), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0), CStr(0))
                    End If
                End If
            Next
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Dim cp As New Form58
            cp.Show()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Delet_record11(ByVal table_name As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        ' Deletes every row of table_name over a new CSQD connection. The connection opens before
        ' the Try, so a failure to connect goes to the caller, while a failed delete shows a
        ' message.
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd.Connection.Open()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text11 As String
        ' Without a WHERE clause, the table is emptied.
        query_text11 = "delete from " & table_name
        Dim cmd_query11 As New SqlCommand(query_text11, oCmd.Connection)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            cmd_query11.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4181")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Sub Insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim query_text4 As String
        ' Inserts t1 to t13 into table_name with no column list, so the values are matched to the
        ' table's columns by position. A Nothing argument is sent as an empty string.
        query_text4 = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim cmd_query4 As New SqlCommand(query_text4, oCmd.Connection)
        cmd_query4.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd_query4.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd_query4.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd_query4.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd_query4.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd_query4.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd_query4.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd_query4.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd_query4.Parameters.AddWithValue("@t9", If(t9, ""))
        cmd_query4.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd_query4.Parameters.AddWithValue("@t11", If(t11, ""))
        cmd_query4.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd_query4.Parameters.AddWithValue("@t13", If(t13, ""))
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            oCmd.Connection.Open()
            cmd_query4.ExecuteNonQuery()
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4182")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Enter runs ToolStripTextBox1_Leave at once, without the focus leaving the box.
            Call ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        ' Inserts a blank line above the current one, uu being the current row index, then
        ' recolours and renumbers.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        ' Inserts a blank line below the current one (uu + 1), then recolours and renumbers.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        ' Removes the current line and renumbers the rest; a grid with no current row throws to
        ' the caller.
        DataGridView1.Rows.RemoveAt(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens the item card of the line (Form27); as in Form176.
    ''' </summary>
    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        Try
            ' lode_mat11 passes the code last stored in i_kode to Form27.
            lode_mat11 = i_kode
            Dim od = New Form27()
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
        ' Print_b = 3 makes R_print_photoQR take PictureBox7.
        Print_b = 3
        temp1 = "d"
        Dim r_bill = "فاتورة"
        Dim printer2 As Integer = "1"

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        Dim key_value As String
        ' temp1 is set to "d" just above, so the printer row here is looked up by taa164 = "1",
        ' the invoice kind and the branch in snnb3. The taa04 branch serves other values of temp1.
        If temp1 = "d" Then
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
        If kk12 >= 0 Then

            data_row12 = data_set12.Tables(0).Rows(kk12)

            ' The printer is taa416 of the last matching row, or the system default when that is
            ' blank. With no row, the printer setting stays as it was.
            If data_row12("taa416").ToString.Trim <> "" Then
                Dim ii1 = data_row12("taa416").ToString.Trim
                Me.PrintDocument1.PrinterSettings.PrinterName = ii1
            Else
                Me.PrintDocument1.PrinterSettings.PrinterName = DefaultPrinterName
            End If
        End If


        ' The QR is rebuilt just before printing: bas764 = "0" gives the tag-length-value code,
        ' any other value the readable text code.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If

        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' As in Form176.
    ''' </summary>
    Private Sub ToolStripSplitButton3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        ' A drop-down item prints with temp1 set to the item's text. It does no printer lookup and
        ' does not rebuild the QR, so the printer and QR already set are used.
        temp1 = e.ClickedItem.Text.ToString

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        PrintDocument1.Print()
    End Sub

    Private ReadOnly Property DefaultPrinterName() As String
        Get
            ' A new PrinterSettings starts on the system's default printer, so its PrinterName is
            ' that printer.
            Dim oPS As New System.Drawing.Printing.PrinterSettings

            DefaultPrinterName = oPS.PrinterName
        End Get
    End Property

    ''' <summary>
    ''' Text parts of the two QR builders. qr002, qr004 and qr005 are written by both qr02 and qr01,
    ''' and each call reassigns them.
    ''' </summary>
    Dim qr001, qr002, qr003, qr004, qr005, qr006, qr007, qr008, qr009, qr010 As String

    ''' <summary>
    ''' Builds the tag-length-value tax QR (seller, VAT number, time stamp, total with VAT, VAT)
    ''' into PictureBox7 and PictureBox8, as Form167's qr02 does.
    ''' </summary>
    Private Sub qr02()
        'qr02 tamam
        Try

            ' Each value present becomes one tag-length-value field in hex: tag 01 from bas740, 02
            ' from bas741, 03 the time stamp, 04 the total and 05 the VAT. The fields are joined
            ' in tag order, turned into bytes and then Base64 text in TextBox49, and that text is
            ' encoded as a 390 by 390 QR with error correction H.
            Dim template_d As String
            Dim template_t As String

            Dim qr1 As String = ""
            Dim qr2 As String = ""

            template_d = ""
            template_t = ""
            ' An empty bas740 or bas741 leaves its field out rather than writing a zero length.
            If bas740 <> "" Then
                ' convertTohex("01", "ABC") gives the tag "01", the length "03" and the bytes
                ' "414243", so "0103414243".
                template_d = convertTohex("01", bas740)
            End If
            If bas741 <> "" Then
                template_t = convertTohex("02", bas741)
            End If
            ' ------------------
            Dim template_3 As String = ""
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
            ' This variant keeps no VAT on the invoice: tag 04 takes the amount due in TextBox17
            ' and tag 05 a VAT of 0, as qr01 shows them.
            qr004 = TextBox17.Text
            If qr004 <> "" Then
                template_4 = convertTohex("04", qr004)
            End If
            ' ------------------
            Dim template_5 As String = ""
            qr005 = "0"
            If qr005 <> "" Then
                template_5 = convertTohex("05", qr005)
            End If
            ' ----------------
            Dim template As String = template_d & template_t & template_3 & template_4 & template_5
            ' HexToBase64 turns "0103414243" into the bytes 01 03 41 42 43 and then into
            ' "AQNBQkM=".
            TextBox49.Text = HexToBase64(template)
            ' ------------------

            Try

                ' A logo is laid on the code only when bas763 = "1" and PictureBox9 holds an
                ' image; otherwise the plain code is drawn.
                If bas763 = "1" And PictureBox9.Image IsNot Nothing Then
                    Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(TextBox49.Text, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    ' Define logo size and position
                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' The logo is at most the code's enclosing width and height divided by 3.5,
                    ' and never larger than the logo itself; 350 / 3.5 = 100.
                    ' getEnclosingRectangle returns left, top, width and height. Error correction
                    ' level H lets the code be read with its centre covered.
                    Dim logoSize As New System.Drawing.Size(
           Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
           Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
                    ' The logo is centred: with a 390 pixel bitmap and a 100 pixel logo it starts
                    ' at (390 - 100) / 2 = 145.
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
                    ' Both picture boxes get the same Bitmap object, so R_print_photoQR saves the
                    ' same image whichever Print_b selects.
                    PictureBox8.Image = finalBitmap
                Else
                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(TextBox49.Text, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    ' Without a logo the finished bitmap is only a 32-bit copy of the plain code.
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

    ''' <summary>
    ''' Builds one tag-length-value field: the tag, then the UTF-8 byte length of mtxt as at least
    ''' two hex digits, then the bytes as hex. decValue is reset here and counted up inside
    ''' StrToHex, so StrToHex must run before Hex(decValue) reads it.
    ''' </summary>
    Public Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        Dim x As String = ""
        decValue = 0
        Dim strUTF As String = StrToHex(mtxt)
        x = Hex(decValue)
        ' One hex digit is padded to two: a length of 9 gives "09", while 26 gives "1A". A length
        ' of 256 or more gives three digits, for example 300 gives "12C".
        If Len(x) = 1 Then
            x = "0" & x
        End If
        convertTohex = mtag & x & strUTF
    End Function

    ''' <summary>
    ''' Turns text into lowercase hex of its UTF-8 bytes, one character at a time, and adds each
    ''' character's byte count to decValue. "A" adds 1 and "41"; "ع" adds 2 and "d8b9".
    ''' </summary>
    Public Function StrToHex(ByRef Datastring As String) As String
        Dim strText As String
        Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim encodedBytes() As Byte
        encodedBytes = utf8.GetBytes(Datastring)
        ' Encoding and decoding leaves the text of ordinary characters as it was; the loop below
        ' does the work.
        strText = utf8.GetString(encodedBytes)
        Dim s As String = ""
        Dim s2 As String = ""
        Dim str As String = ""
        While strText.Length > 0
            ' Substring(0, 1) takes one UTF-16 unit. Its UTF-8 form is 1 byte for ASCII and 2 or 3
            ' bytes for other characters of the basic plane.
            s = strText.Substring(0, 1).ToString
            decValue += ToByteArray(s).Length
            s2 = ToHex(ToByteArray(s))
            strText = strText.Substring(1, strText.Length - 1)
            str = str & s2
        End While
        StrToHex = str

    End Function

    Public Function ToByteArray(ByVal data As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function

    Public Function ToHex(ByVal data As Byte()) As String
        Dim s As New System.Text.StringBuilder(String.Empty)
        For Each b As Byte In data
            ' Each byte is written as two lowercase digits: 10 becomes "0a", 255 becomes "ff".
            s.Append(b.ToString("x2"))
        Next
        ToHex = s.ToString()
    End Function

    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            ' Reads the hex two digits at a time into bytes and returns them as Base64. An odd
            ' final digit is dropped by the integer division, and a pair that is not hex makes the
            ' function return "-1".
            Dim arrBytes = New Byte(strInput.Length \ 2 - 1) {}
            For i = 0 To arrBytes.Length - 1
                Dim substring = strInput.Substring(i * 2, 2)
                arrBytes(i) = Convert.ToByte(substring, 16)
            Next
            HexToBase64 = System.Convert.ToBase64String(arrBytes)
        Catch ex As Exception
            HexToBase64 = "-1"
        End Try
    End Function

    ''' <summary>
    ''' Builds the readable invoice QR into PictureBox7, as Form167's qr01 does for quotations.
    ''' </summary>
    Private Sub qr01()

        Try

            ' Builds a readable text of the invoice in TextBox42: seller, tax number, address,
            ' invoice number, date, time, buyer, buyer tax number and address, and the totals. The
            ' text is encoded as a 500 by 500 QR with error correction H into PictureBox7, with
            ' the PictureBox9 logo centred on it when there is one.
            nline = Environment.NewLine

            Dim writer As New MultiFormatWriter()
            Dim hints As New Dictionary(Of EncodeHintType, Object)
            hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
            ' qr001 takes Val of the invoice number, so leading zeros are dropped. The time is
            ' 12-hour with AM/PM.
            qr001 = Val(ToolStripTextBox1.Text.Trim())
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            qr003 = Format(DateTimePicker2.Value, "hh:mm tt")
            ' The pre-tax amount comes from Label26 and the inclusive total from TextBox17. The
            ' buyer comes from TextBox9, its tax number from TextBox28 and its address from
            ' TextBox15, the last two filled by TextBox43_KeyPress. The VAT line is "0".
            qr004 = Val(Label26.Text.Trim())
            qr005 = "0"
            qr006 = TextBox17.Text.Trim()
            qr007 = TextBox9.Text.Trim()
            qr008 = TextBox28.Text.Trim()
            qr009 = TextBox15.Text.Trim()
            qr010 = bas746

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

            ' UTF-8 is set as the character set so the Arabic captions in the text are encoded as
            ' such.
            Dim matrix As Common.BitMatrix = writer.encode(TextBox42.Text, BarcodeFormat.QR_CODE, 500, 500, hints)
            ' Create QR code bitmap
            Dim barcodeWriter As New BarcodeWriter
            Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)
            ' With no logo in PictureBox9 the code is shown without one.
            If PictureBox9.Image Is Nothing Then PictureBox7.Image = qrBitmap : Exit Sub
            Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

            ' Define logo size and position
            Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

            ' The logo is sized as in qr02: an enclosing width of 420 allows 420 / 3.5 = 120
            ' pixels, or less if the logo is smaller.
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
    ''' <summary>
    ''' Lookup state of DataGridView1_CellEndEdit: the 37 group serves the quantity columns, the 45
    ''' group the libraa14 search. Each search replaces what the previous one left.
    ''' </summary>
    Private data_adapter45 As System.Data.SqlClient.SqlDataAdapter
    Private data_row37 As DataRow
    Private data_row45 As DataRow
    Private kk37 As Integer
    Private kk45 As Integer
    ''' <summary>
    ''' rd1 holds the Column1 code for the quantity-column lookups.
    ''' </summary>
    Private rd1 As String
    Dim strSQL37 As String
    Dim strSQL45 As String
    ''' <summary>
    ''' con_sfr holds the number format for Column5, built from the item's trem32: 0 gives "n0", 2
    ''' gives "n2", 5 or more gives "n5".
    ''' </summary>
    Dim con_sfr As String
    Dim l_u_nm1 As String
    ''' <summary>
    ''' now_date_exp receives the expiry date chosen by Chek_date_ex, or ffdate when none is found.
    ''' </summary>
    Dim now_date_exp As String
    ''' <summary>
    ''' mmma is the computed Column5 quantity; mmmaQ is its value rounded up.
    ''' </summary>
    Dim mmma As Decimal
    Dim mmmaQ As Decimal
    ''' <summary>
    ''' uu and ron are both set to the current row index in DataGridView1_CellEndEdit. uu is also
    ''' the row the context-menu items insert at or remove.
    ''' </summary>
    Dim uu, ron As Integer
    ''' <summary>
    ''' unit_2 is the item's unit factor, from trem27 or Column28, used to convert between Column3
    ''' and Column5.
    ''' </summary>
    Dim unit_2 As Decimal
    ''' <summary>
    ''' pr_un1 is the price per Column5 unit written into Column24.
    ''' </summary>
    Dim pr_un1 As Decimal
    ''' <summary>
    ''' v1per1 is the VAT multiplier, for example 1.15 for a rate of 15.
    ''' </summary>
    Dim v1per1 As Decimal
    Dim d_price_i As Decimal
    ''' <summary>
    ''' r1_n1 and r1_n2 hold the current and previous expiry dates while Chek_date_ex walks them.
    ''' </summary>
    Dim r1_n1 As String
    Dim r1_n2 As String

    ''' <summary>
    ''' Takes the item typed or scanned on a line (code, barcode or name): fills its name, units,
    ''' price, tax and expiry, then the totals; as in Form176, whose lines have the same columns.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Works only while basee is 0; steps that write cells set basee to 1 and reset it in their
        ' Finally. The edited column decides the work: 20 and 22 recompute prices from Column10 or
        ' Column5, 8 and 9 the quantities, 12 the unit conversions, 10 and 11 re-price after a
        ' unit change, 0 finds the item from a code, and 1 or 2 find it from a name.
        Try

            If basee = Val("0") Then
                Dim greencolumn, kk1 As Integer
                Try
                    ' With no current cell, column 4 is assumed, which matches none of the steps.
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
                ' A line with no code, no name in Column2 and nothing in Column15 is left alone.
                If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then
                    Exit Sub
                Else
                    ' Empty numeric cells get defaults before any arithmetic: the quantities
                    ' Column3 and Column5 become 1 and the others 0. A value that Val reads as 0,
                    ' such as "abc", is replaced too.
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
                    cell = CType(DataGridView1.Rows(uu).Cells("Column11"), DataGridViewComboBoxCell)
                    ' Empty Column11 and Column18 combos on the line take the header values of
                    ' ComboBox2 and ComboBox13.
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
                        ' p1 is the line's code. A null cell throws at ToString and leaves p1 as
                        ' "".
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
                        ' p2 is the name used for searching: Column2 on Arabic screens (close_lan
                        ' 1 or 3) and Column15 on English ones (2).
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
                        ' Entering a line total in Column10 sets the unit price Column9 = total /
                        ' quantity. With a discount in Column8, Column7 becomes the price before
                        ' discount: RadioButton1 adds the value, RadioButton3 divides by (100 -
                        ' percent) / 100, and RadioButton4 multiplies. Example: 90 for 3 gives 30;
                        ' with 10 under RadioButton3, 30 × 100 / 90 = 33.33.
                        If greencolumn = 20 Then
                            If Val(DataGridView1.Rows(ron).Cells("Column10").Value) > 0 Then
                                basee = Val("1")
                                Dim unit_1 As Decimal

                                unit_1 = Val(DataGridView1.Rows(ron).Cells("Column10").Value) / Val(DataGridView1.Rows(ron).Cells("Column3").Value)


                                ' ToString(countn) rounds as text, which converts back into the
                                ' Decimal.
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
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        ' The Finally resets basee even when the step failed, so the next edit is
                        ' not ignored.
                        basee = Val("0")
                    End Try
                    Try
                        ' For an edit of Column5, unit_2 comes from Column28. With bas565 empty,
                        ' Column3 = Column5 / unit_2, so 24 with a factor of 12 gives 2. With "1"
                        ' it multiplies instead and also sets Column24 = Column9 × unit_2.
                        ' Column10 becomes Column3 × Column7, and Column7 is then worked out as
                        ' for column 20.
                        If greencolumn = 22 Then

                            If Val(DataGridView1.Rows(ron).Cells("Column5").Value) > 0 Then
                                basee = Val(1)
                                Dim unit_1 As Decimal


                                unit_2 = Val(DataGridView1.Rows(ron).Cells("Column28").Value)
                                If unit_2 > 0 Then

                                    If bas565 = "" Then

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

                            ' The column-20 work is repeated for row ron - 1. On the first row
                            ' that index is -1; the access throws and the empty catch skips it.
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
                    ' Columns 8 or 9: the item is looked up again by Column1 among mchek kinds 1,
                    ' 4, 5 and 6, and exactly one row is needed. Get_price refreshes d_price,
                    ' unit_2 comes from trem27 and con_sfr from trem32.
                    If greencolumn = 8 Or greencolumn = 9 Then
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
                                Get_price(data_row37.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                unit_2 = Val(data_row37.Item("trem27"))
                                ' A factor of 0 or less only warns; the work continues with that
                                ' factor.
                                If unit_2 <= 0 Then
                                    MsgBox("عذراً يجب التحقق من عامل التحويل للوحدة العددية لهذه المادة في دليل المواد يجب ان يكون أكبر من الصفر ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                End If
                                ' trem32 from 0 to 4 maps to "n0" through "n4", and 5 or more to
                                ' "n5". Val turns "2.0" into 2, which compares equal to "2".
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


                                If bas565 = "" Then

                                    ' mmma = unit_2 × Column3, for example 12 × 2.5 = 30,
                                    ' formatted with con_sfr. With bas566 = "1", Column5 shows the
                                    ' ceiling, so 12 × 0.3 = 3.6 shows 4, and Column3 is set to
                                    ' mmma / unit_2.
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
                                    ' Column3 is then recalculated from Column5 and unit_2, and
                                    ' Column10 from Column3 × Column7, so the line total follows
                                    ' the formatted quantity.
                                    If unit_2 > 0 Then
                                        DataGridView1.Rows(ron).Cells("Column3").Value = Format(DataGridView1.Rows(ron).Cells("Column5").Value / unit_2, countn)
                                    End If

                                    DataGridView1.Rows(ron).Cells("Column10").Value = DataGridView1.Rows(ron).Cells("Column3").Value * DataGridView1.Rows(ron).Cells("Column7").Value

                                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row37.Item("trem8")
                                    DataGridView1.Rows(uu).Cells("Column20").Value = data_row37.Item("trem26")

                                    ' For a Decimal, <> Nothing means <> 0. Column24 = d_price /
                                    ' unit_2, so 24 with a factor of 12 gives 2. A zero factor
                                    ' keeps the full price.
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
                                    ' With bas565 = "1" the direction is reversed: Column5 =
                                    ' Column3 / unit_2. Column3 is rebuilt from Column5 × unit_2
                                    ' only while Column5 is visible.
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


                                    If Column5.Visible = True Then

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
                    ' Column 12: Column5 is recalculated from Column3 and the factor, and Column24
                    ' is the line's own Column7 / unit_2. Get_price is not called in this step, so
                    ' d_price is only tested for zero, with the value the last pricing call left.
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
                        ' Columns 10 or 11: Get_price_un re-prices for the line's name, unit
                        ' (Column4) and code, and Column1 takes br11. Column7 is filled only when
                        ' it is 0 and l_u_nm1 differs from the unit in Column4.
                        If greencolumn = 10 Or greencolumn = 11 Then

                            basee = Val("1")
                            Dim b1, b2, c As String
                            c = DataGridView1.Rows(ron).Cells("Column1").Value
                            b1 = DataGridView1.Rows(ron).Cells("Column2").Value
                            b2 = DataGridView1.Rows(ron).Cells("Column4").Value
                            Get_price_un(b1, TextBox2.Text.Trim, ComboBox6.Text, b2, c, DataGridView1.Rows(ron).Cells("Column4").Value, ron)
                            DataGridView1.Rows(ron).Cells("Column1").Value = br11
                            If l_u_nm1 <> b2 Then
                                If Val(DataGridView1.Rows(ron).Cells("Column7").Value) = 0 Then

                                    DataGridView1.Rows(ron).Cells("Column7").Value = d_price.ToString(countn)
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    Finally
                        basee = Val("0")
                    End Try


                    ' Code column. p1 is tried in order as exact item number, exact trem10, exact
                    ' trem11, a libraa14 entry, then partial matches on number, trem10 and trem11.
                    ' The first single match fills the line; several partial matches open the
                    ' Panel3 picker and stop. An empty code does nothing.
                    If greencolumn = 0 Then
                        If p1 = "" Then
                        Else
                            Dim cell5, cell6 As DataGridViewComboBoxCell
                            cell5 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                            cell6 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                            strSQL1 = "select * from treetable1 where mchek = '1' and mnumber = @p or mchek = 4 and mnumber = @p or mchek = 5 and mnumber = @p or mchek = 6 and mnumber = @p"
                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                            data_set1 = New System.Data.DataSet
                            data_adapter1.Fill(data_set1)
                            kk1 = data_set1.Tables(0).Rows.Count - 1
                            Try
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch ex As Exception
                                wd3 = ""
                            End Try


                            ' Both unit combos are emptied before the result is known. With no
                            ' single row they stay empty until a later search branch refills them.
                            cell5.Items.Clear()
                            cell6.Items.Clear()
                            If kk1 = Val("0") Then
                                data_row1 = data_set1.Tables(0).Rows(kk1)

                                ' The unit lists are unite1 to unite3 in Column4 and trem25,
                                ' trem28 and trem29 in Column19; empty second and third units are
                                ' skipped.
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

                                ' The unit already on the line (wd3) is kept when it matches. A
                                ' second or third unit is kept only when the item has no trem10 or
                                ' trem11 respectively. In those cases, and when nothing matches,
                                ' the first unit is set.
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

                                ' mname goes into Column2, trem1 into Column15 and trem33 into
                                ' Column25. When Custom10 holds that one value, an empty Column12
                                ' also takes the name.
                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1.Item("mname")
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1.Item("trem1")
                                DataGridView1.Rows(uu).Cells("Column25").Value = data_row1.Item("trem33")
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(uu).Cells("Column12").Value = data_row1.Item("mname")
                                    End If
                                End If

                                ' Get_price runs before the VAT split below, which reads the
                                ' d_price and Pvat it leaves.
                                Get_price(data_row1.Item("mnumber"), TextBox2.Text, ComboBox6.Text)
                                DataGridView1.Rows(uu).Cells("Column6").Value = data_row1.Item("trem8")

                                ' Unlike DataGridView1_CellValueChanged, Column7 is filled only
                                ' while it is "0" and Column44 only while it is empty or "0", so a
                                ' price already on the line stays when the code is entered again.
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


                                ' Column55 always takes vat_k. The tax rate and the item's default
                                ' discount are copied only into cells that are still 0.
                                DataGridView1.Rows(uu).Cells("Column55").Value = vat_k
                                If Val(DataGridView1.Rows(uu).Cells("Column29").Value) = 0 Then
                                    DataGridView1.Rows(uu).Cells("Column29").Value = Pvat
                                End If
                                If DataGridView1.Rows(uu).Cells("Column8").Value = "0" Then
                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(data_row1.Item("discount"))
                                End If
                                ' With bas20 = "1", the earliest stocked expiry from Chek_date_ex
                                ' replaces Column17 only while Column17 still shows today's date.
                                ' Otherwise Column17 is set to the current time.
                                If bas20 = "1" Then
                                    Chek_date_ex(p1)
                                    If Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd") = Format(Date.Now, "yyyy/MM/dd") Then
                                        DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                    End If
                                Else
                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now
                                End If
                                ' unit_2, con_sfr and Column5 are recomputed here after pricing,
                                ' as for the quantity columns 8 and 9.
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
                                ' Second try: p1 as trem10, the code written into Column1 when the
                                ' second unit is chosen.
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


                                    ' A trem10 match sets the second unit, unite2 and trem28,
                                    ' without looking at wd3.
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

                                    ' Here Column5 is unit_2 × Column3 with con_sfr digits; the
                                    ' bas565 and bas566 settings are not applied in this branch.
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
                                    ' Third try: p1 as trem11, which sets the third unit, unite3
                                    ' and trem29, on a match.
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
                                        ' Fourth try: libraa14 maps p1 (taa03) to an item number
                                        ' (taa02). unt_us is set to 1 and the item is loaded by
                                        ' that number with the same unit rules as the exact match.
                                        strSQL45 = "select * from libraa14 where taa03 = @p"
                                        data_adapter45 = New SqlDataAdapter(strSQL45, Global.Drarador.Module1.CSUD)
                                        data_adapter45.SelectCommand.Parameters.AddWithValue("@p", p1)
                                        data_set45 = New System.Data.DataSet
                                        data_adapter45.Fill(data_set45)
                                        kk45 = data_set45.Tables(0).Rows.Count - 1
                                        If kk45 >= 0 Then
                                            unt_us = Val("1")
                                            data_row45 = data_set45.Tables(0).Rows(kk45)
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

                                            ' cell5 and cell6 are the unit combos of this same
                                            ' row, taken at the start of the code branch.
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
                                                ' Column1 is rewritten with mnumber, replacing the
                                                ' code that was typed.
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

                                        ' Reached when libraa14 had no entry or its item was not a
                                        ' single row; kk1 still holds the last count. The search
                                        ' falls back to a partial match on mnumber.
                                        If kk1 <> Val("0") Then

                                            Dim cellx7, cellx8 As DataGridViewComboBoxCell
                                            cellx7 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                            cellx8 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
                                            ' The LIKE patterns are '%' + @p + '%', so "12"
                                            ' matches any number containing 12.
                                            strSQL1 = "select * from treetable1 where mnumber like '%' + @p + '%' and mchek = '1' or mnumber like '%' + @p + '%' and mchek = 4 or mnumber like '%' + @p + '%' and mchek = 5 or mnumber like '%' + @p + '%' and mchek = 6"
                                            data_adapter1 = New SqlDataAdapter(strSQL1, Global.Drarador.Module1.CSUD)
                                            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", p1)
                                            data_set1 = New System.Data.DataSet
                                            data_adapter1.Fill(data_set1)
                                            kk1 = data_set1.Tables(0).Rows.Count - 1
                                            cellx7.Items.Clear()
                                            cellx8.Items.Clear()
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
                                                ' Only this branch sets Column26, from Location_i
                                                ' for the item and the store in ComboBox2.
                                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1.Item("mnumber"), ComboBox2.Text)

                                            ElseIf kk1 > 0 Then

                                                ' Several partial matches: the row is remembered in
                                                ' mow_data1_row, the grid is disabled, and Panel3 is
                                                ' shown centred with p1 in TextBox10 and drd = 1.
                                                ' The focus moves to DataGridView2 for the choice.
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
                                            ElseIf kk1 < 0 Then
                                                ' No partial number match leads to a partial trem10
                                                ' search; one match writes trem10 into Column1 and
                                                ' sets the second unit.
                                                Dim cellt10u, cellt10n As DataGridViewComboBoxCell
                                                cellt10u = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                cellt10n = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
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
                                                    ' Reached only when the trem10 search found nothing;
                                                    ' it tries a partial trem11 search.
                                                    Dim p12 As String
                                                    p12 = p1
                                                    Dim cellt11u, cellt11n As DataGridViewComboBoxCell
                                                    cellt11u = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                                                    cellt11n = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)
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
                                                        ' A single trem11 match writes trem11 into Column1
                                                        ' and sets the third unit.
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
                                                        ' This branch covers both no match and several
                                                        ' matches of the trem11 search, so the picker opens
                                                        ' even when nothing was found.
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


                        ' Name columns 1 or 2: work is done only when p2 is not empty and bnshow
                        ' is not 0. The name is matched exactly on mname, or on trem1 for English
                        ' screens.
                        Dim cell119, cell419 As DataGridViewComboBoxCell
                        cell119 = CType(DataGridView1.Rows(uu).Cells("Column4"), DataGridViewComboBoxCell)
                        cell419 = CType(DataGridView1.Rows(uu).Cells("Column19"), DataGridViewComboBoxCell)

                        If p2 <> "" Then
                            If bnshow <> 0 Then
                                If bnshow <> 0 Then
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

                                        ' The line's unit decides the code. The first unit writes
                                        ' mnumber. The second writes trem10 and the third trem11
                                        ' when those are not empty, otherwise mnumber.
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
                                        ' No exact name: partial search on trem2 with p2. One
                                        ' match fills the line, and with no unit yet (wd3 empty)
                                        ' the first unit is set.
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
                                            ' When wd3 matches none of the three units, Column1
                                            ' and the unit combos keep their values; pricing still
                                            ' runs.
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
                                            ' No match or several matches: the Panel3 picker opens
                                            ' with p2 in TextBox10. Unlike the code searches, the
                                            ' focus is not moved to DataGridView2.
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
                        ' Reached for other columns after 2 when row mow_data1_row lacks a code or
                        ' a name (And binds tighter than Or). mow_data1_row becomes this row, and
                        ' the cursor jumps to row 0 in Column1, or in Column2 when Column1 is
                        ' hidden.
                        mow_data1_row = ron

                        DataGridView1.Select()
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
            ' The QR is rebuilt after every edit that neither exits early nor fails: bas764 = "0"
            ' builds the tag-length-value code, any other value the readable text code.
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
        ' Finds the earliest expiry date in the item's stock table whose cumulative stock is
        ' positive and puts it in now_date_exp, which starts as ffdate. The item must match
        ' exactly one row by number, trem10 or trem11; otherwise the method stops with ffdate.
        Try
            Dim start_date As String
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


            ' Get_t gives the item's expiry table, and its rows are read earliest expiry first.
            table_n = Get_t(t1, 1)
            query3 = "select * from " & table_n & " order by v_end"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The rows are kept in exp_table because jard_exp refills data_set3 and data_row3 on
            ' each call. Reading through data_set3 inside the loop would see jard_exp's rows
            ' instead.
            Dim exp_table As DataTable = data_set3.Tables(0)

            For i = 0 To kk3
                data_row3 = exp_table.Rows(i)
                ' Each distinct v_end is tested once: the first row always, later rows only when
                ' their date differs from the one in r1_n2. jard_exp counts every movement up to
                ' that date, so the test is cumulative. If D1 has 10 in and 10 out (0) and D2 adds
                ' 5 in (5), D2 is chosen.
                If i = 0 Then
                    r1_n1 = data_row3("v_end")
                    Dim tsm_jard As Decimal = jard_exp(table_n, r1_n1)
                    If tsm_jard > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    End If
                    r1_n2 = r1_n1
                    Continue For
                End If
                r1_n1 = data_row3("v_end")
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
            ' A failure shows a message, and now_date_exp keeps ffdate or the date found before
            ' the error.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3010")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Net stock of table t1 up to date t2; as in Form176.
    ''' </summary>
    Public Function jard_exp(ByVal t1 As String, ByVal t2 As String)
        ' Returns the sum of a_in minus a_out over the rows of table t1 with v_end on or before
        ' t2. Any error, such as a null amount, returns 0. It overwrites query3, data_set3, kk3
        ' and data_row3.
        Try
            query3 = "select * from " & t1 & " where v_end <= @t2"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim a_in As Decimal = "0"
            Dim a_out As Decimal = "0"
            For i As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                a_in += data_row3("a_in")
                a_out += data_row3("a_out")
            Next
            ' Example: rows with a_in 10, 5 and a_out 10, 0 up to the date give 15 - 10 = 5.
            Return a_in - a_out
        Catch ex As Exception
            Return CDec("0")
        End Try
    End Function
End Class
