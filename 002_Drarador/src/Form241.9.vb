' Finds an account typed into TextBox2 in treetable, offers the matching names in ListBox2, and
' once one account is settled shows its balance before the chosen date and order in Label29.
' Control passes between TextBox2's key, text and leave handlers and ListBox2's handlers, and
' every path that settles on a single account ends in a call to Prev. The shared ado flag lets
' handlers set TextBox2.Text without TextBox2_TextChanged running the search again. The esc_list
' flag stops ListBox2_Leave from picking an account when Esc closes the list. Lode_comb2 fills the
' store combo and Lap_datagridveiw1 counts the filled grid rows.
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Form241
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True only while Esc moves focus from ListBox2 back to TextBox2, so the Leave event
    ''' raised by that move is ignored.
    ''' </summary>
    Private esc_list As Boolean = False

    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    Public data_adapter35 As SqlDataAdapter
    Public data_adapter22 As SqlDataAdapter
    Public data_row35 As DataRow
    Public data_row22 As DataRow
    Public query35 As String
    Public query22 As String
    Public kk35 As Integer
    Public kk22 As Integer
    Public datese22 As String
    Public cr12 As Integer
    ''' <summary>
    ''' Set to 1 by TextBox2_TextChanged when the partial-name search finds no account at all.
    ''' </summary>
    Public acount_exist As Integer
    Dim now_orderz As String ' Order Jounal
    ''' <summary>
    ''' Sums debits minus credits over the rows of the account's own table that come before
    ''' strtdate/t4, converting amounts when a row's acunt4 differs from t3, and writes the result
    ''' to Label29.
    ''' </summary>
    Public Sub Prev(ByVal aco As String, ByVal strtdate As String, ByVal t3 As String, ByVal t4 As String)
        Try
            ' An empty account shows a zero balance and skips the query.
            If aco = "" Then
                Label29.Text = 0
                TextBox7.Focus()
                Exit Sub
            End If
            ' With no t3 chosen, bas42 is used, so rows whose acunt4 is bas42 or empty are taken
            ' as matching.
            If t3 = "" Then
                t3 = bas42
            End If
            ' The account name becomes a table name in the query text, because a table name cannot
            ' be passed as a SQL parameter, so it goes through Modify_table three times first.
            aco = Modify_table(aco)
            aco = Modify_table(aco)
            aco = Modify_table(aco)
            Dim data_set As New System.Data.DataSet
            ' AND binds before OR, so this reads as dedate < strtdate OR (dedate = strtdate AND
            ' orderz < t4): every earlier date plus the earlier orders on the same date.
            query35 = "select * from " & aco & " where dedate < @strtdate or dedate = @strtdate and orderz < @t4 order by dedate,orderz  "
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_adapter35.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter35.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set35 = New System.Data.DataSet
            data_adapter35.Fill(data_set35)
            ' Rows.Count - 1 gives -1 when the account has no earlier rows, which the check below
            ' reports as a zero balance.
            kk35 = data_set35.Tables(0).Rows.Count - 1
            Dim g5 As Integer
            Dim m As Decimal = 0
            Dim b As Decimal = 0
            Dim tr3 As Decimal = 0
            Dim tr4 As Decimal = 0
            Dim fo As Decimal = 0
            Dim tt As String
            Dim tr5 As Decimal
            If kk35 < 0 Then
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            Else
                For g5 = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(g5)
                    tt = data_row35.Item("acunt4")
                    If tt = "" Then
                        tt = bas42
                    End If
                    ' An empty or "0" acunt5 becomes a factor of 1, so the multiplication below
                    ' leaves the amount unchanged instead of wiping it out.
                    If data_row35.Item("acunt5") = "" Or data_row35.Item("acunt5") = "0" Then
                        tr5 = 1
                    ElseIf data_row35.Item("acunt5") <> "" Then
                        tr5 = data_row35.Item("acunt5")
                    End If
                    'Multi  Tree ............................
                    If tt = t3 And tt = bas42 Then
                        tr3 = Val(data_row35.Item("debt"))
                        tr4 = Val(data_row35.Item("credit"))
                    ElseIf tt = t3 And tt <> bas42 Then
                        If data_row35.Item("acunt2") = "" Then
                            tr3 = 0
                        ElseIf data_row35.Item("acunt2") <> "" Then
                            tr3 = Val(data_row35.Item("acunt2"))
                        End If
                        If data_row35.Item("acunt3") = "" Then
                            tr4 = 0
                        ElseIf data_row35.Item("acunt3") <> "" Then
                            tr4 = Val(data_row35.Item("acunt3"))
                        End If
                    ElseIf tt <> t3 And tt <> bas42 Then
                        If data_row35.Item("acunt2") = "" Then
                            tr3 = 0
                        ElseIf data_row35.Item("acunt2") <> "" Then
                            tr3 = Val(data_row35.Item("acunt2"))
                        End If
                        If data_row35.Item("acunt3") = "" Then
                            tr4 = 0
                        ElseIf data_row35.Item("acunt3") <> "" Then
                            tr4 = Val(data_row35.Item("acunt3"))
                        End If
                    ElseIf tt <> t3 And tt = bas42 Then
                        tr3 = Val(data_row35.Item("debt"))
                        tr4 = Val(data_row35.Item("credit"))
                    End If
                    'Multi  Tree ............................ end
                    If tt <> t3 And tt = bas42 Then
                        If tr3 > 0 Then
                            tr3 = tr3 / Val(TextBox1.Text)
                        End If
                        If tr4 > 0 Then
                            tr4 = tr4 / Val(TextBox1.Text)
                        End If
                    ElseIf tt <> t3 And tt <> bas42 Then
                        If tr3 > 0 Then
                            tr3 = tr3 * tr5 / Val(TextBox1.Text)
                        End If
                        If tr4 > 0 Then
                            tr4 = tr4 * tr5 / Val(TextBox1.Text)
                        End If
                    End If
                    m = m + tr3
                    b = b + tr4
                Next
            End If
            ' A positive balance means debits exceed credits. The value is rounded through the
            ' countn format string, then converted back to a number for display.
            fo = m - b
            Label29.Text = CDbl(fo.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5238")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox2 with store names from stores1 and preselects drepayp, or the last store in
    ''' sdef order when drepayp is empty.
    ''' </summary>
    Sub Lode_comb2()
        Try

            ComboBox2.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no stores defined, the user is warned, this form closes and Form62 opens with
            ' stor set to 1.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim f1 As New Form62
                Me.Close()
                stor = 1
                f1.Show()
                Exit Sub
            Else
                Dim g5 As Integer
                For g5 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(g5)
                    ComboBox2.Items.Add(data_row2.Item("sname"))
                Next
                Dim g6 As String
                data_row2 = data_set2.Tables(0).Rows(kk2)
                g6 = data_row2.Item("sname")
                If drepayp = "" Then
                    ComboBox2.Text = g6
                Else
                    ComboBox2.Text = drepayp
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5230")
        End Try
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Scans grid rows 0 to 1000 and counts those whose first or second cell has text into cr12,
    ''' with cr11 holding the index of the last such row, or -1 if there is none. Reading past the
    ''' grid's last row throws, and the empty Catch ends the scan with the counts gathered so far.
    ''' </summary>
    Public Sub Lap_datagridveiw1()
        Try
            Dim g11, g12 As Integer
            cr11 = -1
            cr12 = 0
            For g11 = 0 To 1000 '1000
                With DataGridView1
                    If CStr(.Rows(g11).Cells(0).Value) <> "" Or CStr(.Rows(g11).Cells(1).Value) <> "" Then
                        cr12 = cr12 + 1
                        cr11 = g11
                    End If
                End With
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Esc clears the entry and hides the suggestions. Enter moves focus into the list only
        ' when it holds suggestions.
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

    ''' <summary>
    ''' Runs the account search as the user types, but only while ado is 0. Handlers that set
    ''' TextBox2.Text themselves first set ado to 1, and this handler resets it to 0 at the end.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = 0 Then
                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                Else
                    Dim ch1 As String
                    ListBox2.Items.Clear()
                    ch1 = TextBox2.Text.Trim
                    strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", ch1)
                    data_set2 = New System.Data.DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' A single exact match on acom needs no suggestions. No match, or several
                    ' matches, falls through to the partial-name search.
                    If kk2 = 0 Then
                        ListBox2.Visible = False
                    Else
                        strSQL1 = "select * from treetable where acom like @acom and cchek = 1 order by aname asc"
                        data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & ch1 & "%")
                        data_set2 = New System.Data.DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 < 0 Then
                            ListBox2.Visible = False
                            TextBox2.Focus()
                            TextBox2.SelectionStart = TextBox2.Text.Length
                            ' Focus stays in the box with the caret at the end, so the user can
                            ' keep typing an account that does not exist yet.
                            acount_exist = 1
                        ElseIf kk2 = 0 Then
                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            ListBox2.Items.Add(data_row2.Item("acom"))
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                        ElseIf kk2 > 0 Then
                            Dim g6 As Integer
                            For g6 = 0 To kk2
                                data_row2 = data_set2.Tables(0).Rows(g6)
                                ListBox2.Items.Add(data_row2.Item("acom"))
                            Next
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                        End If
                    End If
                End If
            End If
            ado = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5248")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the box, a single exact match fills in the account's details and balance.
    ''' Otherwise the user gets a suggestion list, or is offered the chance to create the account.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Try
            Dim i As String
            If TextBox2.Text.Trim = "" Then
                Label29.Text = 0
                Exit Sub
            End If
            Dim i1 As String
            i1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", i1)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2.Item("acom")
                ' trea24 is shown in TextBox4, and a value that reads as zero is shown as blank.
                TextBox4.Text = data_row2.Item("trea24")
                If Val(TextBox4.Text.Trim) = 0 Then
                    TextBox4.Text = ""
                End If
                ' trea3 controls ComboBox1: 0 leaves it free, while 1 and 2 fix it to one of two
                ' set texts and lock it. Other values leave ComboBox1 as it was.
                If data_row2.Item("trea3") = 0 Then
                    ComboBox1.Enabled = True
                ElseIf data_row2.Item("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row2.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
                ' The date is stored in datese22 so that ListBox2_DoubleClick can reuse it later.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz) 'Order
                ListBox2.Visible = False
            Else
                strSQL1 = "select * from treetable where acom like @acom and cchek = 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", "%" & i1 & "%")
                data_set2 = New System.Data.DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    Dim ms As DialogResult
                    ms = MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo)
                    ' On Yes, the typed name is handed to Form102 through new_name10 and that form
                    ' is opened modally.
                    If ms = DialogResult.Yes Then
                        new_name10 = TextBox2.Text.Trim
                        TextBox2.Text = ""
                        Form102.ShowDialog()
                    Else
                        TextBox2.Text = ""
                        TextBox2.Focus()
                        Exit Sub
                    End If
                ElseIf kk2 >= 0 Then
                    Dim g6 As Integer
                    For g6 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(g6)
                        ListBox2.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5249")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the chosen name into TextBox2 with ado set to 1, so the search does not run again,
    ''' then loads that account's details and balance and moves on to TextBox7.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try
            ado = 1
            TextBox2.Text = ListBox2.SelectedItem
            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New System.Data.DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                If data_row22.Item("trea3") = 0 Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
                TextBox4.Text = data_row22.Item("trea24")
                If Val(TextBox4.Text.Trim) = 0 Then
                    TextBox4.Text = ""
                End If
            End If

            ' Uses datese22 as last stored by a Leave handler rather than reading DateTimePicker1
            ' again, so it may be empty if no Leave handler has run yet.
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5250")
        End Try
    End Sub

    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        ' Selecting the first item means Enter works at once without the user having to move the
        ' selection.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter reuses the double-click path, so both ways of choosing an item behave the
            ' same.
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ' TextBox2.Focus() raises ListBox2_Leave right away, and the flag must still be True
            ' while that happens so that no item is picked.
            esc_list = True
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
            esc_list = False
        End If
    End Sub

    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        Try
            If esc_list Then
                Exit Sub
            End If
            ' With exactly one suggestion, that suggestion is taken even if nothing is selected.
            ' Otherwise the selected item is used.
            If ListBox2.Items.Count - 1 = 0 Then
                ado = 1
                TextBox2.Text = ListBox2.Items(0)
            Else
                ado = 1
                TextBox2.Text = ListBox2.SelectedItem
            End If
            ' TextChanged has already run with ado at 1, so this reset only prepares for the next
            ' time the user types.
            ado = 0
            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New System.Data.DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                If data_row22.Item("trea3") = 0 Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
            End If
            ' Unlike the double-click path, this reads the date again from DateTimePicker1 before
            ' computing the balance, but does not refresh TextBox4.
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5251")
        End Try
    End Sub
End Class
