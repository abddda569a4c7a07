' Sets up and drives an entry form with a 400-row item grid: it fills account, branch-entry and
' warehouse pick lists from SQL Server tables, looks up a currency rate when the currency changes,
' and searches accounts as the user types, showing matches in ListBox2. Queries all go through
' CSUD and reuse class-level SQL strings, adapters, row holders and counters, plus shared datasets
' (data_set1, data_set2), so each query overwrites the previous one's results. Lap_datagridveiw1
' must run before the grid cursor is moved, because ComboBox3's handler positions the current cell
' from the cr11 it sets. Flags such as dao and ado let callers suppress one reload or one search.
Imports System.Data.SqlClient
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' Cler_datagrid fills these two grid combo columns from the same stores1 rows in the same
    ''' order, so item i in each comes from the same store row.
    ''' </summary>
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn

    ''' <summary>
    ''' Every query method reassigns these fields, so they only hold the result of the most recent
    ''' lookup and carry nothing meaningful between calls.
    ''' </summary>
    Dim strsql11 As String
    Dim strSQL As String
    Dim strSQL2 As String
    Dim data_adapter11 As SqlDataAdapter
    Dim data_adapter As SqlDataAdapter
    Dim data_row11 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim data_row As DataRow
    Dim kk11 As Integer
    ''' <summary>
    ''' ToolStripButton1 sets this to "N" just before running Process1_Exited.
    ''' </summary>
    Public Lode_inv As String
    Dim strSQL1 As String
    Dim data_adapter2 As SqlDataAdapter
    Dim kk2 As Integer
    Dim data_adapter1 As SqlDataAdapter
    Dim kk1 As Integer
    Dim i As Integer
    Dim name1 As String
    Dim now_orderz As String
    Dim r As Integer
    ''' <summary>
    ''' Passes the name through Modify_table three times in a row, then runs a "select top 1"
    ''' against the resulting table only to see whether it can be read. The filled dataset is never
    ''' used. If the query fails, a notice chosen by msg2 is shown and the form closes. The outer
    ''' handler catches failures from Modify_table itself.
    ''' </summary>
    Private Sub Mony_acounts(ByVal m_acount As String)
        Try
            Dim ds As New DataSet
            Dim m_acount1 As String
            Dim S As String
            m_acount1 = Modify_table(m_acount)
            m_acount1 = Modify_table(m_acount1)
            m_acount1 = Modify_table(m_acount1)
            Try
                S = "select top 1 * from " & m_acount1
                S = S & ""
                Dim adapt As New SqlDataAdapter(S, CSUD)
                ds = New DataSet
                adapt.Fill(ds)
            Catch ex As Exception
                If msg2 = "1" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 3 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فواتير المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 4 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الخصم الممنوح للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 5 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب مصاريف نقل المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                Me.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2487")
        End Try
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' This is an equality test, not a flag test, so the exception is suppressed only when the
        ' context is exactly Formatting combined with PreferredSize. Every other context keeps the
        ' grid's default error handling.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub Lod_c4()
#Enable Warning IDE1006 ' Naming Styles
        Try
            ' dao works as a one-shot switch: when it is "1", this call is skipped and the flag is
            ' reset, so the next call reloads normally.
            If dao = "1" Then
                dao = "0"
                Exit Sub
            End If
            ComboBox4.Items.Clear()
            ComboBox18.Items.Clear()
            strSQL1 = "select * from treetable where trea21 = '1' order by fraction asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' If no account is marked with trea21 = '1', the lists fall back to all rows whose
            ' cchek is '0' or '1'.
            If kk1 < 0 Then
                strSQL1 = "select * from treetable where cchek = '0' or cchek = '1' order by fraction asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
            End If
            ' The string "0" converts to 0. When the fallback query also returns nothing, kk1 is
            ' -1, the loop body never runs, and both combos stay empty.
            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
                ComboBox18.Items.Add(data_row1("acom"))
            Next
            ComboBox4.Text = selbox
            ComboBox18.Text = selbox
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2515")
        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub Lod_c12()
#Enable Warning IDE1006 ' Naming Styles
        Try
            ComboBox12.Items.Clear()
            ComboBox16.Items.Clear()
            ComboBox17.Items.Clear()
            ' Keeps rows whose taa10 matches the branch selected in ToolStripComboBox2, plus rows
            ' tagged with the fixed literal, ordered by taa09.
            strSQL1 = "select * from drarador021 where taa10 = @branch or taa10 ='" & "جميع الفروع" & "' order by taa09"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                Exit Sub
            End If
            For i As Integer = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' A blank entry is added once, ahead of the first row, so index 0 is blank and
                ' index 1 is the first data row. For example, 3 rows give 4 items: blank, row0,
                ' row1, row2.
                If i = "0" Then
                    ComboBox12.Items.Add("")
                    ComboBox16.Items.Add("")
                    ComboBox17.Items.Add("")
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox12.Items.Add(data_row1("taa03"))
                        ComboBox16.Items.Add(data_row1("taa03"))
                        ComboBox17.Items.Add(data_row1("taa03"))
                    ElseIf close_lan = "2" Then
                        ComboBox12.Items.Add(data_row1("taa04"))
                        ComboBox16.Items.Add(data_row1("taa04"))
                        ComboBox17.Items.Add(data_row1("taa04"))
                    End If
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox12.Items.Add(data_row1("taa03"))
                        ComboBox16.Items.Add(data_row1("taa03"))
                        ComboBox17.Items.Add(data_row1("taa03"))
                    ElseIf close_lan = "2" Then
                        ComboBox12.Items.Add(data_row1("taa04"))
                        ComboBox16.Items.Add(data_row1("taa04"))
                        ComboBox17.Items.Add(data_row1("taa04"))
                    End If
                End If
            Next
            ' Preselects the first real row and skips the leading blank.
            ComboBox12.Text = ComboBox12.Items(1).ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Clears the flag and then reuses the Process1_Exited handler directly instead of
        ' repeating its logic here.
        Lode_inv = "N"
        Process1_Exited(sender, e)
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Public Sub Acc_price()
#Enable Warning IDE1006 ' Naming Styles
        Try
            ' An empty customer box gives the fixed consumer label and a coos2 of "0", so the
            ' discount controls below stay untouched.
            If TextBox2.Text.Trim = "" Then
                coust_p = "مستهلك"
                coos2 = "0"
            Else
                Dim cust_nam As String = TextBox2.Text
                strsql11 = "select * from treetable where acom = @acom"
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", cust_nam)
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                ' kk11 = 0 means exactly one matching account. With zero or several matches,
                ' coust_p and coos2 keep whatever values they held from an earlier call.
                If kk11 = "0" Then
                    data_row11 = data_set11.Tables(0).Rows(kk11)
                    coust_p = data_row11("trea1")
                    coos2 = data_row11("trea2")
                End If
                ' A nonzero coos2 switches the form into discount mode: it sets cli to "2", sets
                ' the button caption for the current language, selects RadioButton3 and enables
                ' the TextBox18 input.
                If coos2 = 0 Then
                Else
                    cli = "2"
                    If close_lan = "1" Then
                        Button4.Text = "خصم بالضرب"
                    ElseIf close_lan = "2" Then
                        Button4.Text = "Discount rate"
                    ElseIf close_lan = "3" Then
                        Button4.Text = "خصم بالضرب"
                    End If
                    RadioButton3.Checked = True
                    TextBox18.Enabled = True
                    Label107.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2516")
        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' There is no error handler here, so a failing stores1 query propagates to the caller.
    ''' dooo_103 is 2 only while the 400 blank rows are added and is 1 afterwards. Coloring,
    ''' numbering and DoEvents run before the warehouse lists reload.
    ''' </summary>
    Public Sub Cler_datagrid()
#Enable Warning IDE1006 ' Naming Styles
        DataGridView1.Rows.Clear()
        dooo_103 = 2
        Me.DataGridView1.Rows.Add(400)
        dooo_103 = 1
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        System.Windows.Forms.Application.DoEvents()
        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column11.Items.Clear()
        Column18.Items.Clear()
        For i = "0" To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2("sname"))
            Column18.Items.Add(data_row2("sname1"))
        Next
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val gives 0 for empty, zero or non-numeric text such as "abc", so the rate box never
        ' stays at zero. The reassignment raises this event once more, and Val("1") ends it.
        If Val(TextBox1.Text.Trim) = "0" Then
            TextBox1.Text = "1"
        End If
    End Sub
    Dim kk As Integer
    Dim datese22 As String
    Dim msg2 As Integer
    Dim coust_p As String
    Dim coos2 As String
    Dim acount_exist As Integer
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Sets cr11 to the index of the last row whose first or second cell is non-blank, and cr12 to
    ''' the number of such rows. For example, with rows 0 and 2 filled, cr11 = 2 and cr12 = 2. An
    ''' empty grid leaves cr11 at -1.
    ''' </summary>
    Public Sub Lap_datagridveiw1()
#Enable Warning IDE1006 ' Naming Styles
        Try
            cr11 = -1
            cr12 = "0"
            ' The grid holds 400 rows after Cler_datagrid, so Rows(i) throws past the end. The
            ' empty Catch ends the scan there and keeps the counts gathered so far.
            For i As Integer = "0" To 1000
                With DataGridView1
                    Dim aaa As String = Convert.ToString(.Rows(i).Cells(0).Value)
                    Dim bbb As String = Convert.ToString(.Rows(i).Cells(1).Value)
                    If aaa.Trim <> "" Or bbb.Trim <> "" Then
                        cr12 = cr12 + 1
                        cr11 = i
                    End If
                End With
            Next
        Catch ex As Exception
        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' dr12 ends as the number of rows with a non-blank second cell minus one. The loop stops at
    ''' the first out-of-range index through the silently caught exception.
    ''' </summary>
    Public Sub Lap_datagridveiw2()
#Enable Warning IDE1006 ' Naming Styles
        Try
            dr12 = -1
            For i As Integer = "0" To 100000
                If CStr(DataGridView2.Rows(i).Cells(1).Value) <> "" Then
                    dr12 = dr12 + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text
        Try
            ' bas42 is treated as the base currency: choosing it fixes the rate at 1 and locks the
            ' box. Any other currency takes cnumber from the last matching currency row, falls
            ' back to "1" when the value is blank or missing, and leaves the rate editable.
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)
                    TextBox1.Text = data_row("cnumber")
                    If TextBox1.Text.Trim = "" Then
                        TextBox1.Text = "1"
                    End If
                Else
                    TextBox1.Text = "1"
                End If
                TextBox1.Enabled = True
            ElseIf ComboBox3.Text = bas42 Then
                TextBox1.Text = "1"
                TextBox1.Enabled = False
            End If
            ' Prev is rerun only when a customer is entered, using the date last stored in
            ' datese22 by TextBox20_Leave.
            If TextBox2.Text.Trim <> "" Then
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            End If
            ' Moves the cursor to the row after the last filled one; for example, an empty grid
            ' (cr11 = -1) lands on row 0. bas62 = "1" chooses Column1, anything else Column2. If
            ' that row does not exist, the inner Catch leaves the cursor where it was.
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
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Chr(27) is Escape, which hides the suggestions and clears the box. Chr(13) is Enter,
        ' which moves focus into ListBox2 only when it has suggestions.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
        ElseIf e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = "0" Then
                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                End If
                ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim
                ' Fewer than 3 trimmed characters hides the list without querying.
                If dd.Length < 3 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' An exact name with exactly one active account (cchek = '1') accepts it silently
                ' and fills TextBox15 from trea8 only if that box is empty. Two or more exact
                ' matches fall through to the substring search.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")
                    End If
                    Exit Sub
                End If
                ' The typed text is embedded between % signs, so any % or _ the user types also
                ' acts as a LIKE wildcard.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    ' No substring match marks the account as missing and returns the caret to the
                    ' end of the text.
                    acount_exist = "1"
                    Exit Sub
                End If
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                ElseIf kk2 > 0 Then
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1402")
        End Try
    End Sub
    Private Sub TextBox20_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.Leave
        Try
            ' Leaving the box empty resets Label29 to "0" and skips the lookup.
            If TextBox20.Text = "" Then
                Label29.Text = "0"
                Exit Sub
            Else
                name1 = TextBox20.Text.Trim
                ListBox2.Items.Clear()
                strSQL1 = "select * from treetable where trea13 = @trea13 and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one active account with this trea13 fills the customer fields directly.
                ' Setting TextBox2.Text raises TextBox2_TextChanged, which runs its own search
                ' when ado is "0".
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2("acom")
                    TextBox20.Text = data_row2("trea11")
                    ' trea3 sets the payment type: "0" leaves ComboBox1 free, "1" locks it to
                    ' Cash, and 2 locks it to Credit.
                    If data_row2("trea3") = "0" Then
                        ComboBox1.Enabled = True
                    ElseIf data_row2("trea3") = "1" Then
                        ComboBox1.Text = "Cash"
                        ComboBox1.Enabled = False
                    ElseIf data_row2("trea3") = 2 Then
                        ComboBox1.Text = "Credit"
                        ComboBox1.Enabled = False
                    End If
                    ToolStripComboBox3.Text = data_row2("trea14")
                    ' The date is stored in the shared field so that later currency changes on
                    ' ComboBox3 pass the same date to Prev.
                    datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                    ComboBox6.Text = data_row2("trea1")
                    ListBox2.Visible = False
                Else
                    strSQL1 = "select * from treetable where trea13 like '%' + @trea13 + '%' and cchek = '1' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' With no partial match either, the user can create the account. The typed
                    ' text is handed over in new_name10 before Form102 opens modally, and the box
                    ' is cleared either way.
                    If kk2 < 0 Then
                        ListBox2.Visible = False
                        If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                            new_name10 = TextBox20.Text.Trim
                            TextBox20.Text = ""
                            Form102.ShowDialog()
                            Exit Sub
                        Else
                            TextBox20.Text = ""
                            TextBox20.Focus()
                            Exit Sub
                        End If
                    End If
                    ' Several partial matches list their trea13 values and give ListBox2 focus so
                    ' one can be picked.
                    If kk2 >= 0 Then
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2("trea13"))
                        Next
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                        ListBox2.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4203")
        End Try
    End Sub
    Private Sub TextBox20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        ' Mirrors TextBox2_KeyPress for this box: Escape clears it and hides the list, and Enter
        ' moves into ListBox2 when it has items.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox20.Text = ""
            TextBox20.Select()
            TextBox20.Focus()
        ElseIf e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox20.Select()
                TextBox20.Focus()
            End If
        End If
    End Sub
End Class
