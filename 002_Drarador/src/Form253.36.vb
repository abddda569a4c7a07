' Handles events on a sales-entry form. It reprices a grid row when column 14 or 15 of the current
' cell changes, and finds a membership card by phone number, name or partial text, loading its
' holder and points into the form. It also looks up a customer from a mobile number and loads a
' sales representative's commission settings when one is picked. The card lookups reuse the shared
' data_adapter43, data_set43, data_row43 and kk43, so each handler refills them before reading.
' The shared flag dg_doo and the private reprice_busy keep CellValueChanged from repricing while
' code writes cells. Each handler catches its own exceptions and shows them in a message box
' tagged with its own code.
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while CellValueChanged writes the repriced row; it is tested before the Try, so
    ''' nested calls raised by those writes return without reaching the Finally that clears it.
    ''' </summary>
    Private reprice_busy As Boolean

    'كود تعديل الاسعار
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        If reprice_busy Then
            Exit Sub
        End If
        Try
            ' Code that writes cells sets dg_doo to 2 first, but this exit sits inside the Try, so
            ' the Finally still resets dg_doo to 1 and clears reprice_busy; that is why
            ' ToolStripComboBox3_SelectedIndexChanged sets dg_doo to 2 again before every write.
            If dg_doo = 2 Then
                Exit Sub
            End If

            ' coo1 stays 0 when the current cell is in column 0 and becomes 4 when there is no
            ' current cell; neither value triggers the reprice below.
            Dim coo1 As Integer
            Try
                If Me.DataGridView1.CurrentCell.ColumnIndex <> 0 Then
                    coo1 = Me.DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception
                coo1 = 4
            End Try

            Try
                ' Index of the current row, falling back to row 0 when it cannot be read.
                ron = CInt(Me.DataGridView1.CurrentRow.Index.ToString)
            Catch ex As Exception
                ron = CInt("0")

            End Try


            ' Only edits in column 14 or 15 reprice the row; other columns go straight to the
            ' Finally.
            If coo1 = "14" Or coo1 = "15" Then
                Dim aa36 As String
                ' Every cell write below raises CellValueChanged again, and reprice_busy makes
                ' those nested calls exit before the Try, so they leave dg_doo at 2. The Finally
                ' block of this call resets both.
                dg_doo = 2
                reprice_busy = True
                aa36 = DataGridView1.Rows(ron).Cells("Column1").Value

                Dim ay36 As String
                ay36 = DataGridView1.Rows(ron).Cells("Column2").Value

                Dim aqq As String
                aqq = DataGridView1.Rows(ron).Cells("Column4").Value



                ' Column2, TextBox2, ComboBox6, Column4, Column1 and Column19 of the row go into
                ' Get_price_un; after it returns, this method reads d_price, br11, unit_X and
                ' vat_k.
                Get_price_un(ay36, TextBox2.Text.Trim, ComboBox6.Text, aqq, aa36, DataGridView1.Rows(ron).Cells("Column19").Value, ron)


                ' Rounds d_price by formatting it with the countn format string and parsing the
                ' text back, so the grid holds the displayed precision.
                d_price = CDbl(d_price.ToString(countn))

                DataGridView1.Rows(ron).Cells("Column1").Value = br11

                ' With bas653 and bas191 both "1", d_price is treated as VAT-inclusive: the net
                ' price goes to Column7 and the gross price to Column44.
                If bas653 = "1" Then
                    If bas191 = "1" Then


                        ' Builds the divisor from the VAT percent text: "0" gives 1, "5" gives
                        ' "1.05", "15" gives "1.15", and longer text such as "7.5" gives 1 + 7.5 /
                        ' 100 = 1.075.
                        If Pvat = "0" Then
                            v1per1 = 1
                        ElseIf Pvat.Length = 1 Then
                            v1per1 = "1.0" & Pvat
                        ElseIf Pvat.Length = 2 Then
                            v1per1 = "1." & Pvat
                        Else
                            v1per1 = 1 + Val(Pvat) / 100
                        End If


                        ' For example, d_price 115 with Pvat "15" gives 115 / 1.15 = 100, which is
                        ' then rounded with countn and written to Column7.
                        d_price_i = d_price / v1per1

                        d_price_i = CDbl(Format(d_price_i, countn))
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price_i
                        DataGridView1.Rows(ron).Cells("Column44").Value = d_price

                    Else
                        ' Column7 is overwritten when Lode_inv is "N", or otherwise only while it
                        ' still holds "0", so a price already in the row is kept.
                        If Lode_inv = "N" Then
                            DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                        ElseIf DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                            DataGridView1.Rows(ron).Cells("Column7").Value = d_price

                        End If
                    End If
                Else
                    ' The same keep-existing rule applies when bas653 is not "1".
                    If DataGridView1.Rows(ron).Cells("Column7").Value = "0" Then
                        DataGridView1.Rows(ron).Cells("Column7").Value = d_price
                    End If
                End If

                DataGridView1.Rows(ron).Cells("Column28").Value = unit_X
                ' The two named sales types always get a VAT rate of 0; for any other type,
                ' Column29 takes Pvat only while it still holds "0".
                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = 0
                ElseIf DataGridView1.Rows(ron).Cells("Column29").Value = "0" Then
                    DataGridView1.Rows(ron).Cells("Column29").Value = Pvat
                End If
                DataGridView1.Rows(ron).Cells("Column55").Value = vat_k


            End If

            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4617")
        Finally
            dg_doo = 1
            reprice_busy = False

        End Try

    End Sub

    ''' <summary>
    ''' On leaving the phone box, loads the membership card whose taa05 equals the numeric value of
    ''' the text, or offers to create a card.
    ''' </summary>
    Private Sub TextBox31_Leave(sender As Object, e As System.EventArgs) Handles TextBox31.Leave

        Try

            If TextBox31.Text.Trim.Length = 0 Then
                Exit Sub
            End If

            ' Val drops a leading zero, so a 10-digit number starting with 0 has 9 digits and
            ' passes; anything under 9 digits stops here with a warning.
            If CStr(Val(TextBox31.Text.Trim)).Length < 9 Then
                MsgBox("الرجاء التحقق من رقم الجوال يجب ان يكون من 10 ارقام", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            ' kk43 is the last row index and is -1 when nothing matched; with several matches, the
            ' last row is the one loaded.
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
                cli = CInt("0")
                Button4_Click(sender, e)

            Else
                If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                    ' The typed number is left in moubb198 for Form198. That form opens modeless,
                    ' so this handler returns before any card is created.
                    moubb198 = TextBox31.Text.Trim
                    Dim hro As New Form198
                    hro.Show()

                Else

                    ' Declining clears the holder name and sets the points display and per_point1
                    ' to zero.
                    Label78.Text = ""
                    Label82.Text = "0"
                    TextBox18.Text = "0"
                    per_point1 = CDec("0")

                    Exit Sub
                End If

            End If

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4758")
        End Try

    End Sub

    Private Sub TextBox19_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox19.KeyPress
        ' Escape hides the suggestion list and empties the search text.
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView5.Visible = False
            TextBox19.Text = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Live card search as the user types. An entry under 2 characters hides the list. A single
    ''' exact match on taa04 together with the phone in TextBox31 is loaded at once. Otherwise a
    ''' substring search over taa05, taa04 and taa06 fills ListView5.
    ''' </summary>
    Private Sub TextBox19_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox19.TextChanged

        Try
            ' The list is cleared on every change, before any early exit, so stale suggestions
            ' never stay visible.
            ListView5.Items.Clear()
            Dim aaz As String
            aaz = TextBox19.Text.Trim

            If aaz = "" Then
                ListView5.Visible = False
                Exit Sub
            ElseIf aaz.Length < 2 Then
                ListView5.Visible = False
                Exit Sub
            End If

            strSQL43 = "select * from libraa08 where taa04 = @aaz and taa05 = @taa05 order by taa05 asc"

            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@aaz", aaz)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@taa05", TextBox31.Text.Trim)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)

            kk43 = data_set43.Tables(0).Rows.Count - 1

            ' Only exactly one row (kk43 = 0) loads directly; several exact matches fall through
            ' to the suggestion list.
            If kk43 = CDbl("0") Then

                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43("taa05")
                TextBox19.Text = data_row43("taa04")
                TextBox32.Text = data_row43("taa06")
                Label78.Text = data_row43("taa02")
                Label82.Text = data_row43("taa10")
                TextBox18.Text = data_row43("taa10")
                per_point1 = data_row43("taa09")
                cli = CInt("0")
                Button4_Click(sender, e)
                ListView5.Visible = False
                Exit Sub
            End If
            strSQL43 = "select * from libraa08 where taa05 like '%' + @aaz + '%' or taa04 like '%' + @aaz + '%' or taa06 like '%' + @aaz + '%' order by taa05 asc"

            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@aaz", aaz)
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)

            kk43 = data_set43.Tables(0).Rows.Count - 1

            If kk43 < 0 Then
                ListView5.Visible = False

            ElseIf kk43 >= 0 Then
                Dim U1 As Integer = CInt("0")
                For i = U1 To kk43

                    data_row43 = data_set43.Tables(0).Rows(i)

                    ' List columns, in order: taa05, taa04, taa02.
                    item = ListView5.Items.Add(data_row43("taa05"))

                    item.SubItems.Add(data_row43("taa04"))

                    item.SubItems.Add(data_row43("taa02"))

                Next
                ListView5.Visible = True
                ListView5.BringToFront()

            End If
            ' Alternates row colours, with LemonChiffon on the first item; gl33 only toggles
            ' between 1 and 2.
            Dim gl33 As Integer
            gl33 = CInt("1")

            Try
                For h = CInt("0") To ListView5.Items.Count - 1
                    If gl33 = CDbl("1") Then
                        ListView5.Items(h).BackColor = Color.LemonChiffon
                        gl33 = 2

                    ElseIf gl33 = 2 Then

                        ListView5.Items(h).BackColor = Color.White
                        gl33 = CInt("1")

                    End If
                Next

                gl33 = CInt("1")
            Catch ex As Exception

            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4644")
        End Try

    End Sub

    Private Sub ListView5_Enter(sender As Object, e As System.EventArgs) Handles ListView5.Enter
        ' Selecting the first item when the list gains focus lets Enter pick a card without
        ' clicking.
        If ListView5.Items.Count >= 1 Then
            ListView5.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView5_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListView5.KeyPress

        ' Enter reuses the double-click path, so both ways load the card the same way.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListView5_DoubleClick(sender, e)
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView5.Visible = False
            TextBox19.Focus()
            TextBox19.SelectAll()


            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the card for the selected list item by its taa05 value, then hides the list.
    ''' </summary>
    Private Sub ListView5_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView5.DoubleClick
        Try

            Dim aa As String
            ' With several items selected, aa ends as the last one's first column; with none it
            ' stays Nothing, and If() passes a blank value to the query instead.
            For Each item As ListViewItem In ListView5.SelectedItems
                aa = item.SubItems(0).Text.Trim
                Dim bb As String
                bb = item.SubItems(1).Text.Trim

            Next


            strSQL43 = "select * from libraa08 where taa05 = @aa order by taa05 asc"

            data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
            data_adapter43.SelectCommand.Parameters.AddWithValue("@aa", If(aa, ""))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)

            kk43 = data_set43.Tables(0).Rows.Count - 1

            ' As in the typed search, a card is loaded only when exactly one row matches; the list
            ' is hidden either way.
            If kk43 = CDbl("0") Then

                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox31.Text = data_row43("taa05")
                TextBox19.Text = data_row43("taa04")
                TextBox32.Text = data_row43("taa06")
                Label78.Text = data_row43("taa02")
                Label82.Text = data_row43("taa10")
                TextBox18.Text = data_row43("taa10")
                per_point1 = data_row43("taa09")
                cli = CInt("0")
                Button4_Click(sender, e)

            End If

            ListView5.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4220")
        End Try

    End Sub

    Private Sub Form103_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Try
            ' Keeps each panel and group box centred: a form 1000 wide and a panel 400 wide give X
            ' = 500 - 200 = 300.
            Panel3.Location = New System.Drawing.Point((Me.Width / 2) - (Panel3.Width / 2), (Me.Height / 2) - (Panel3.Height / 2))

            Panel2.Location = New System.Drawing.Point((Me.Width / 2) - (Panel2.Width / 2), (Me.Height / 2) - (Panel2.Height / 2))

            GroupBox23.Location = New System.Drawing.Point((Me.Width / 2) - (GroupBox23.Width / 2), (Me.Height / 2) - (GroupBox23.Height / 2))

            GroupBox22.Location = New System.Drawing.Point((Me.Width / 2) - (GroupBox22.Width / 2), (Me.Height / 2) - (GroupBox22.Height / 2))

            GroupBox1.Location = New System.Drawing.Point((Me.Width / 2) - (GroupBox1.Width / 2), (Me.Height / 2) - (GroupBox1.Height / 2))


            GroupPanel1.Location = New System.Drawing.Point((Me.Width / 2) - (GroupPanel1.Width / 2), (Me.Height / 2) - (GroupPanel1.Height / 2))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox43_Leave(sender As Object, e As System.EventArgs) Handles TextBox43.Leave
        ' A non-empty number shorter than 10 characters puts the focus back with the caret at the
        ' end; an empty box may be left freely.
        If TextBox43.Text.Trim.Length < 10 And TextBox43.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox43.Select()
            TextBox43.Focus()
            TextBox43.SelectionStart = TextBox43.Text.Length
            TextBox43.SelectionLength = CInt("0")

            Exit Sub


        End If

    End Sub

    Private Sub TextBox43_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox43.KeyPress
        Try
            ' Enter looks up drarador49 rows whose taa10 matches either the numeric value or the
            ' raw text of the box, and loads the last match.
            If e.KeyChar = ChrW(Keys.Enter) Then

                strSQL3 = "select * from drarador49 where taa10 = '" & Val(TextBox43.Text.Trim) & "' or taa10 = @taa10 "

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa10", TextBox43.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then

                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' The customer code goes to TextBox2, and ado is set to 1 alongside it.
                    TextBox2.Text = data_row3("taa05")
                    ado = CInt("1")

                    TextBox44.Text = data_row3("taa11")
                    TextBox28.Text = data_row3("taa12")
                    ' The address is built from taa18 through taa21 joined with " - ".
                    TextBox15.Text = data_row3("taa18") & " - " & data_row3("taa19") & " - " & data_row3("taa20") & " - " & data_row3("taa21")

                Else
                    ' No match clears the three detail boxes but leaves TextBox2 unchanged.
                    TextBox44.Text = ""
                    TextBox28.Text = ""
                    TextBox15.Text = ""

                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5367")
        End Try

    End Sub

    Private Sub ToolStripComboBox3_Click(sender As Object, e As System.EventArgs) Handles ToolStripComboBox3.Click

    End Sub

    ''' <summary>
    ''' Loads commission settings for the employee whose ename equals the chosen name into the per_
    ''' variables. It then writes per_kind and per_kind1 to rows 0 through cr11 of the grid and
    ''' calls Refdata.
    ''' </summary>
    Private Sub ToolStripComboBox3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        Try


            Dim hh55 As String
            hh55 = ToolStripComboBox3.Text


            strsql11 = "select * from employee where ename = @ename"
            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ename", hh55)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)

            kk11 = data_set11.Tables(0).Rows.Count - 1

            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                per_kind = data_row11("pro")

                ' An empty taa86 makes per_kind1 default to 3.
                If data_row11("taa86") = "" Then
                    per_kind1 = 3
                Else
                    per_kind1 = data_row11("taa86")
                End If

                per_amou = data_row11("a_percent")

                ' When taa83 is "1", both the debit account taa84 and the credit account taa85
                ' must be set; if either is blank, a message is shown and the form closes before
                ' the grid is touched.
                If data_row11("taa83") = "1" Then
                    per_dou = data_row11("taa83")
                    If data_row11("taa84") = "" Then
                        MsgBox("الرجاء تعيين حساب مدين مصروف العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                        Me.Close()
                        Exit Sub
                    Else
                        per_accc1 = data_row11("taa84")
                    End If
                    If data_row11("taa85") = "" Then
                        MsgBox("الرجاء تعيين حساب دائن مستحق العمولة للمندوب في دليل الموظفين", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                        Me.Close()
                        Exit Sub
                    Else
                        per_accc2 = data_row11("taa85")
                    End If
                Else
                    per_dou = 0
                End If
                Lap_datagridveiw1()
                ' dg_doo is set to 2 before each cell write, because each write raises
                ' CellValueChanged, whose Finally puts dg_doo back to 1.
                For h = CInt("0") To cr11
                    dg_doo = 2
                    DataGridView1.Rows(h).Cells("Column62").Value = per_kind
                    dg_doo = 2
                    DataGridView1.Rows(h).Cells("Column68").Value = per_kind1

                Next

            Else
                ' With no matching employee, the settings fall back to kind 1, amount 0, no
                ' commission posting and blank accounts; the grid rows are not rewritten.
                per_kind = CInt("1")
                per_kind1 = CInt("1")
                per_amou = CInt("0")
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
    ''' Holds one field's database name, caption, delimiter, select and display flags and alignment,
    ''' all of which the constructor sets.
    ''' </summary>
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

    ''' <summary>
    ''' Signature for handlers that receive a form identifier and the chosen DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(form_id As String, data_row_view As DataRowView)
End Class
