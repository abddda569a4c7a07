' Runs the account, branch, store and currency lookups behind a sales-invoice form: text boxes and
' combo boxes query SQL Server through the shared connection string CSUD, and the results fill
' lists, the grid's store columns and the discount controls. Many members share class-level
' adapters, datasets and counters (data_adapter1/2, data_set1/2, kk1/kk2, data_row1/2), so each
' method overwrites what the last one loaded. The module flags ado and dao each suppress exactly
' one run of TextBox2_TextChanged and Lod_c4 and are then reset to "0". Lap_datagridveiw1 must run
' before the grid's current cell is moved, because cr11 points at the last row holding text.
Imports System.Data.SqlClient
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Column11 As DataGridViewComboBoxColumn
    Friend WithEvents Column18 As DataGridViewComboBoxColumn
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents TextBox18 As TextBox

    ''' <summary>
    ''' Shared SQL text, adapters and rows reused by several methods; none of them keeps its value
    ''' between calls in any dependable way.
    ''' </summary>
    Dim strsql11, strSQL, strSQL2 As String
    Dim data_adapter11, data_adapter As SqlDataAdapter
    Dim data_row11, data_row2, data_row1, data_row As DataRow
    Dim kk11 As Integer
    ''' <summary>
    ''' Public flag set to "N" by ToolStripButton1 before Process1_Exited is called.
    ''' </summary>
    Public Lode_inv As String

    ''' <summary>
    ''' Checks that the account table for an invoice setting can be read. The name from m_acount
    ''' goes through Modify_table three times in a row, and a "top 1" select is run on the result
    ''' only to see whether it fails. If it fails, msg2 (1 to 5) picks which notice to show and the
    ''' form closes; any other value closes the form with no notice.
    ''' </summary>
    Private Sub Mony_acounts(ByVal m_acount As String)
        Try
            Dim s_acount As String
            Dim m_recr As DataSet = New DataSet
            s_acount = Modify_table(m_acount)
            s_acount = Modify_table(s_acount)
            s_acount = Modify_table(s_acount)
            Try
                Dim strSQL As String = "select top 1 * from " & s_acount & ""
                Dim m_data_adapter0 As SqlDataAdapter = New SqlDataAdapter(strSQL, CSUD)
                m_recr = New DataSet()
                m_data_adapter0.Fill(m_recr)
            Catch ex As Exception
                If msg2 = "1" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 3 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فواتير المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 4 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الخصم الممنوح للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                ElseIf msg2 = 5 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب مصاريف نقل المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                End If
                Me.Close()
            End Try
        Catch ex As Exception
            ' Reached only by errors outside the probe query, such as a failure inside
            ' Modify_table.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2487")
        End Try
    End Sub

    ''' <summary>
    ''' Stops the grid from raising the error only when the context equals the combined
    ''' Formatting-and-PreferredSize value. Any other context, including Formatting alone, keeps the
    ''' default behavior.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then e.ThrowException = False
    End Sub
    Dim strSQL1 As String
    Dim data_adapter2 As SqlDataAdapter
    Dim kk2 As Integer

    Dim data_adapter1 As SqlDataAdapter
    Dim kk1, i As Integer
    ''' <summary>
    ''' Fills ComboBox4 and ComboBox18 with the same account names (acom) and sets both to selbox.
    ''' When dao is "1", this one call is skipped and dao is set back to "0", so the next call loads
    ''' again.
    ''' </summary>
    Public Sub Lod_c4()
        Try
            If dao = "1" Then
                dao = "0"
                Exit Sub
            End If
            Me.ComboBox4.Items.Clear()
            Me.ComboBox18.Items.Clear()
            strSQL1 = "select * from treetable where trea21 = '1' order by fraction asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' No accounts carry trea21 = '1', so every account with cchek 0 or 1 is loaded
            ' instead, still in fraction order.
            If kk1 < 0 Then
                strSQL1 = "select * from treetable where cchek = '0' or cchek = '1' order by fraction asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
            End If
            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                Me.ComboBox4.Items.Add(data_row1.Item("acom"))
                Me.ComboBox18.Items.Add(data_row1.Item("acom"))
            Next
            Me.ComboBox4.Text = selbox
            Me.ComboBox18.Text = selbox
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2515")
        End Try
    End Sub

    ''' <summary>
    ''' Loads branch names into three combo boxes: rows whose taa10 matches the branch in
    ''' ToolStripComboBox2, plus rows tagged with the fixed all-branches value. close_lan picks the
    ''' column: taa03 for 1 or 3, taa04 for 2. Each list starts with a single space entry, so with
    ''' rows A and B the items are " ", A, B.
    ''' </summary>
    Public Sub Lod_c12()
        Try
            Me.ComboBox12.Items.Clear()
            Me.ComboBox16.Items.Clear()
            Me.ComboBox17.Items.Clear()
            strSQL1 = "select * from drarador021 where taa10 = @taa10 or taa10 ='" & "جميع الفروع" & "' order by taa09"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", Me.ToolStripComboBox2.Text)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' With no rows the lists stay empty and the selection below is never reached.
            If kk1 < 0 Then Exit Sub
            For i As Integer = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = "0" Then
                    Me.ComboBox12.Items.Add(Chr(32))
                    Me.ComboBox16.Items.Add(Chr(32))
                    Me.ComboBox17.Items.Add(Chr(32))
                    If close_lan = "1" Or close_lan = "3" Then
                        Me.ComboBox12.Items.Add(data_row1.Item("taa03"))
                        Me.ComboBox16.Items.Add(data_row1.Item("taa03"))
                        Me.ComboBox17.Items.Add(data_row1.Item("taa03"))
                    ElseIf close_lan = "2" Then
                        Me.ComboBox12.Items.Add(data_row1.Item("taa04"))
                        Me.ComboBox16.Items.Add(data_row1.Item("taa04"))
                        Me.ComboBox17.Items.Add(data_row1.Item("taa04"))
                    End If
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        Me.ComboBox12.Items.Add(data_row1.Item("taa03"))
                        Me.ComboBox16.Items.Add(data_row1.Item("taa03"))
                        Me.ComboBox17.Items.Add(data_row1.Item("taa03"))
                    ElseIf close_lan = "2" Then
                        Me.ComboBox12.Items.Add(data_row1.Item("taa04"))
                        Me.ComboBox16.Items.Add(data_row1.Item("taa04"))
                        Me.ComboBox17.Items.Add(data_row1.Item("taa04"))
                    End If
                End If
            Next
            ' Item 1 is the first loaded row, because item 0 is the blank entry. If close_lan is
            ' not 1, 2 or 3, only the blank exists and the error is reported by the handler.
            Me.ComboBox12.Text = Me.ComboBox12.Items(1).ToString
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3002")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Lode_inv = "N"
        Process1_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Outputs of Acc_price: coust_p holds a price-category name and coos2 a discount flag read
    ''' from the account.
    ''' </summary>
    Dim coust_p, coos2 As String
    ''' <summary>
    ''' Reads the pricing fields of the account named in TextBox2. An empty box gives the default
    ''' category and coos2 "0". A single exact match gives trea1 and trea2. Zero or several matches
    ''' leave both values as they were on the last call.
    ''' </summary>
    Public Sub Acc_price()
        Try
            If Me.TextBox2.Text.Trim = "" Then
                coust_p = "مستهلك"
                coos2 = "0"
                Exit Sub
            End If
            Dim S0 As String = TextBox2.Text
            strsql11 = "select * from treetable where acom = @acom"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", S0)
            data_set11 = New DataSet()
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                coust_p = data_row11.Item("trea1")
                coos2 = data_row11.Item("trea2")
            End If
            ' A non-zero discount flag switches the form to rate-based discount. cli becomes "2",
            ' Button4 gets its caption in the language chosen by close_lan, and the
            ' RadioButton3/TextBox18/Label107 controls are enabled. Nothing here undoes this when
            ' the flag is zero.
            If coos2 <> 0 Then
                cli = "2"
                If close_lan = "1" Then
                    Me.Button4.Text = "خصم بالضرب"
                ElseIf close_lan = "2" Then
                    Me.Button4.Text = "Discount rate"
                ElseIf close_lan = "3" Then
                    Me.Button4.Text = "خصم بالضرب"
                End If
                Me.RadioButton3.Checked = True
                Me.TextBox18.Enabled = True
                Me.Label107.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2516")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the item grid to 400 blank, colored and numbered rows, then reloads the store combo
    ''' columns from stores1. dooo_103 is 2 only while the rows are added and 1 afterward, so other
    ''' code can tell this bulk add apart from normal row changes.
    ''' </summary>
    Public Sub Cler_datagrid()
        Me.DataGridView1.Rows.Clear()
        dooo_103 = 2
        Me.DataGridView1.Rows.Add(400)
        dooo_103 = 1
        Coloring_rows_DataGridView(Me.DataGridView1)
        AutoNumberDataGridRows(Me.DataGridView1)
        Application.DoEvents()
        ' Rows come sorted by sdef descending. Column11 gets sname and Column18 gets sname1 from
        ' the same row, so both lists stay in the same order.
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1

        Me.Column11.Items.Clear()
        Me.Column18.Items.Clear()

        For i = "0" To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Me.Column11.Items.Add(data_row2.Item("sname"))
            Me.Column18.Items.Add(data_row2.Item("sname1"))
        Next

    End Sub
    Dim acount_exist As Integer
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Val returns 0 for zero and for text that isn't a number, so the currency rate can never
        ' stay at 0. For example, "0.0" or "x" becomes "1".
        If Val(Me.TextBox1.Text.Trim) = "0" Then
            Me.TextBox1.Text = "1"
        End If

    End Sub

    Dim kk As Integer
    Dim datese22 As String
    ''' <summary>
    ''' Picks which missing-account notice Mony_acounts shows.
    ''' </summary>
    Dim msg2 As Integer
    ''' <summary>
    ''' Scans the item grid for rows with text in cell 0 or 1. cr11 ends as the index of the last
    ''' such row (-1 if none) and cr12 as their count. For example, if rows 0, 1 and 4 are filled,
    ''' cr11 is 4 and cr12 is 3. The scan stops silently at the first index past the grid's rows,
    ''' because the exception is swallowed.
    ''' </summary>
    Public Sub Lap_datagridveiw1()
        Try
            cr11 = -1
            cr12 = "0"
            For i As Integer = "0" To 1000
                With Me.DataGridView1
                    Dim S0 As String = .Rows(i).Cells(0).Value
                    Dim s1 As String = .Rows(i).Cells(1).Value
                    If Trim(S0) <> "" Or Trim(s1) <> "" Then
                        cr12 += 1
                        cr11 = i
                    End If
                End With
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets dr12 to the number of DataGridView2 rows with a non-empty cell 1, minus one. Three such
    ''' rows give 2. As above, running off the last row ends the loop through the empty Catch.
    ''' </summary>
    Public Sub Lap_datagridveiw2()
        Try
            dr12 = -1
            For i As Integer = "0" To 100000
                Dim S1 As String = Me.DataGridView2.Rows(i).Cells(1).Value
                If S1 <> "" Then
                    dr12 += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the exchange rate when the currency changes. The base currency bas42 forces a locked
    ''' rate of 1. Any other currency takes cnumber from its last matching currency row, or 1 if
    ''' none matches, and the box stays editable. Prev is then run again for the chosen account, and
    ''' focus moves to the first row after the last filled one.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Me.Label12.Text = Me.ComboBox3.Text
        Try
            If Me.ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", Me.ComboBox3.Text)
                data_set = New DataSet()
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= "0" Then
                    data_row = data_set.Tables(0).Rows(kk)
                    Me.TextBox1.Text = data_row.Item("cnumber")
                    If Me.TextBox1.Text.Trim = "" Then Me.TextBox1.Text = "1"
                Else
                    Me.TextBox1.Text = "1"
                End If
                Me.TextBox1.Enabled = True
            ElseIf Me.ComboBox3.Text = bas42 Then
                Me.TextBox1.Text = "1"
                Me.TextBox1.Enabled = False
            End If
            If Me.TextBox2.Text.Trim <> "" Then
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            End If
            Try
                ' bas62 picks the starting column: Column1 when it is "1", otherwise Column2. If
                ' cr11 + 1 is past the last row, the inner Catch leaves focus where it was.
                If bas62 = "1" Then
                    Lap_datagridveiw1()
                    Me.DataGridView1.Select()
                    Me.DataGridView1.Focus()
                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(cr11 + 1).Cells("Column1")
                Else
                    Lap_datagridveiw1()
                    Me.DataGridView1.Select()
                    Me.DataGridView1.Focus()
                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(cr11 + 1).Cells("Column2")
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2369")
        End Try
    End Sub
    Dim r As Integer
    ''' <summary>
    ''' Escape (27) hides the suggestions and clears the account box. Enter (13) moves into the
    ''' suggestion list only when it holds items.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If Asc(e.KeyChar) = "27" Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
            Exit Sub
        End If
        If Asc(e.KeyChar) = "13" Then
            If Me.ListBox2.Items.Count > 0 Then
                Me.ListBox2.Select()
                Me.ListBox2.Focus()
            Else
                Me.TextBox2.Select()
                Me.TextBox2.Focus()
            End If
        End If
    End Sub
    Dim name1 As String
    ''' <summary>
    ''' Order reference passed to Prev together with the account, date and currency.
    ''' </summary>
    Dim now_orderz As String
    ''' <summary>
    ''' Looks up the typed account name once at least three characters are entered. When ado is not
    ''' "0", the lookup is skipped for this one change and ado is then reset, so text set by code
    ''' doesn't reopen the list.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = "0" Then
                If Me.TextBox2.Text.Trim = "" Then Exit Sub
                Me.ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim
                If dd.Length < 3 Then
                    Me.ListBox2.Visible = False
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one exact match: hide the list and copy trea8 into TextBox15 only if
                ' that box is still empty. Two or more exact matches fall through to the LIKE
                ' search.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    Me.ListBox2.Visible = False
                    If Me.TextBox15.Text.Trim = "" Then Me.TextBox15.Text = data_row2.Item("trea8")
                Else
                    strSQL1 = "select * from treetable where acom like @acom and cchek = '1' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & dd & "%")
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' No partial match either: acount_exist is set to 1 and the caret goes to the
                    ' end of the text so typing can go on.
                    If kk2 < 0 Then
                        Me.ListBox2.Visible = False
                        Me.TextBox2.Focus()
                        Me.TextBox2.SelectionStart = Me.TextBox2.Text.Length
                        acount_exist = "1"
                        Exit Sub
                    ElseIf kk2 = "0" Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        Me.ListBox2.Items.Add(data_row2.Item("acom"))
                        Me.ListBox2.Visible = True
                        Me.ListBox2.BringToFront()
                    ElseIf kk2 > 0 Then
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Me.ListBox2.Items.Add(data_row2.Item("acom"))
                        Next
                        Me.ListBox2.Visible = True
                        Me.ListBox2.BringToFront()
                    End If
                End If
            End If
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1402")
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the name typed in TextBox20 against trea13. A single exact match fills the account,
    ''' display name, payment mode, branch and price category, and refreshes Prev with the picked
    ''' date. Otherwise partial matches are listed, or, when none exist, the user is offered a new
    ''' account through Form102, with the typed name handed over in new_name10.
    ''' </summary>
    Private Sub TextBox20_Leave(sender As Object, e As EventArgs) Handles TextBox20.Leave
        Try
            ' An empty box only resets Label29 to "0" and leaves the other fields alone.
            If Me.TextBox20.Text = "" Then
                Me.Label29.Text = "0"
                Exit Sub
            End If
            name1 = Me.TextBox20.Text.Trim
            Me.ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where trea13 = @trea13 and cchek = '1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting TextBox2 also fires TextBox2_TextChanged, which runs its own lookup if
                ' ado is "0".
                Me.TextBox2.Text = data_row2.Item("acom")
                Me.TextBox20.Text = data_row2.Item("trea11")
                ' trea3 sets the payment mode: 0 leaves ComboBox1 free, 1 locks it to Cash, 2
                ' locks it to Credit. Any other value leaves it unchanged.
                If data_row2.Item("trea3") = "0" Then
                    Me.ComboBox1.Enabled = True
                ElseIf data_row2.Item("trea3") = "1" Then
                    Me.ComboBox1.Text = "Cash"
                    Me.ComboBox1.Enabled = False
                ElseIf data_row2.Item("trea3") = 2 Then
                    Me.ComboBox1.Text = "Credit"
                    Me.ComboBox1.Enabled = False
                End If
                ToolStripComboBox3.Text = data_row2.Item("trea14")
                ' The date is formatted as year/month/day with slashes before it goes to Prev;
                ' datese22 keeps it for later Prev calls from the currency handler.
                datese22 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                Me.ComboBox6.Text = data_row2.Item("trea1")
                Me.ListBox2.Visible = False
            Else
                strSQL1 = "select * from treetable where trea13 like @trea13 and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", "%" & name1 & "%")
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    Me.ListBox2.Visible = False
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        new_name10 = Me.TextBox20.Text.Trim
                        Me.TextBox20.Text = ""
                        Form102.ShowDialog()
                    Else
                        Me.TextBox20.Text = ""
                        Me.TextBox20.Focus()
                        Exit Sub
                    End If
                Else
                    If kk2 >= 0 Then
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Me.ListBox2.Items.Add(data_row2.Item("trea13"))
                        Next
                        Me.ListBox2.Visible = True
                        Me.ListBox2.BringToFront()
                        Me.ListBox2.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4203")
        End Try
    End Sub
    ''' <summary>
    ''' Same keys as in TextBox2: Escape clears the name and hides the list, and Enter moves into
    ''' the list when it has entries.
    ''' </summary>
    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If Asc(e.KeyChar) = "27" Then
            ListBox2.Visible = False
            TextBox20.Text = ""
            TextBox20.Select()
            TextBox20.Focus()
        ElseIf Asc(e.KeyChar) = "13" Then
            If Me.ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                Me.TextBox20.Select()
                Me.TextBox20.Focus()
            End If
        End If
    End Sub

End Class
