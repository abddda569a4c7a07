' Drives an account picker on the form: typing in TextBox20 searches treetable by trea13, clicking
' Label1 lists every active account's acom, and choosing from ListBox2 by double-click, Enter or
' leaving the list loads that account's fields into the form. Suggestions only offer rows with
' cchek = '1', while the final lookup matches acom or trea13 without that filter. The shared flag
' ado suppresses the TextBox20 search while code writes TextBox20 itself: the writer sets it to
' "1", and the TextChanged handler skips its search and resets it to "0". close_lan picks the
' label language, with "1" and "3" taking the Arabic texts and "2" the English ones.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows trea11 of the account chosen from ListBox2.
    ''' </summary>
    Friend WithEvents Label111 As System.Windows.Forms.Label

    Dim data_adapter22 As SqlClient.SqlDataAdapter
    Dim data_row22 As DataRow
    ''' <summary>
    ''' Row count minus one from the last account lookup: -1 for no match, 0 for exactly one, above
    ''' 0 for several; data_row22 is filled and read only when it is 0.
    ''' </summary>
    Dim kk22 As Integer

    Dim query22 As String

    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        Try

            ' When ado is "1" the whole search is skipped and only the reset at the end runs,
            ' which is how programmatic writes to TextBox20 avoid reopening the list.
            If ado = "0" Then
                ' A blank entry leaves the list and its items as they were.
                If Me.TextBox20.Text.Trim = "" Then

                    Exit Sub
                End If
                Me.ListBox2.Items.Clear()
                dd = TextBox20.Text.Trim
                ' An exact trea13 match is tried first; exactly one hit needs no list, so the list
                ' is hidden and only an empty TextBox15 is filled from trea8.
                strSQL1 = "select * from treetable where trea13 = @dd and cchek = '1' order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False

                    If Me.TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2.Item("trea8")
                    End If

                Else

                    ' Zero or several exact hits fall through to a substring search, so typing 12
                    ' lists every active trea13 containing 12 anywhere, such as 120 or 312.
                    strSQL1 = "select * from treetable where trea13 like '%' + @dd + '%' and cchek = '1' order by aname asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    ' No substring match: the list stays hidden, the caret goes back to the end of
                    ' the typed text and acount_exist is set to "1".
                    If kk2 < 0 Then
                        ListBox2.Visible = False
                        TextBox20.Focus()
                        TextBox20.SelectionStart = TextBox20.Text.Length

                        acount_exist = "1"

                    ElseIf kk2 = "0" Then

                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox2.Items.Add(data_row2.Item("trea13"))
                        ListBox2.Visible = True
                        ListBox2.BringToFront()

                    ElseIf kk2 > 0 Then

                        ' kk2 is the last row index, so the loop adds all kk2 + 1 rows in the
                        ' query's aname order.
                        For i = "0" To kk2

                            data_row2 = data_set2.Tables(0).Rows(i)

                            ListBox2.Items.Add(data_row2.Item("trea13"))

                        Next

                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    End If

                End If
            End If

            ' Nothing before this can fail when ado is "1", so one ado = "1" suppresses exactly
            ' one text change.
            ado = "0"


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4202")
        End Try

    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' Raised before any write to TextBox20 below so that write does not start a new
            ' search.
            ado = "1"

            Dim vend_sto As String
            vend_sto = ListBox2.SelectedItem

            ' The picked text goes to TextBox2 for languages 1 and 3 and to TextBox20 for 2; both
            ' are overwritten from the row when exactly one account matches.
            If close_lan = "1" Or close_lan = "3" Then
                TextBox2.Text = vend_sto
            ElseIf close_lan = "2" Then
                TextBox20.Text = vend_sto
            End If

            query22 = "select * from treetable where acom = @vend or trea13 = @vend "
            data_adapter22 = New SqlClient.SqlDataAdapter(query22, CSUD)
            ' If() substitutes an empty string when nothing is selected, so the parameter always
            ' has a value; this reaches the not-found branch unless some account has an empty acom
            ' or trea13.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@vend", If(vend_sto, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = "0" Then
                data_row22 = data_set22.Tables(0).Rows(kk22)

                TextBox2.Text = data_row22.Item("acom")

                If Me.TextBox44.Text.Trim = "" Then

                    TextBox44.Text = data_row22.Item("aname")
                End If
                Label111.Text = data_row22.Item("trea11")

                ' Set to "1" again because a TextBox20 write above, if it happened, has already
                ' made the handler reset it.
                ado = "1"
                TextBox20.Text = data_row22.Item("trea11")
                ado = "0"
                TextBox28.Text = data_row22.Item("trea24")

                ' trea3 fixes the payment type: 0 leaves ComboBox1 editable, 1 forces cash and 2
                ' forces credit, both locking the box; any other value changes nothing.
                If data_row22.Item("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "آجل"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Credit"
                    End If
                    ComboBox1.Enabled = False
                End If

                If Me.TextBox15.Text.Trim = "" Then
                    TextBox15.Text = data_row22.Item("trea8")
                End If
                ' coust_p and coos2 keep the account's trea1 and trea2 in shared state; a nonzero
                ' trea2 switches the form to the rate-discount mode shown by Button4,
                ' RadioButton3, TextBox18 and Label107.
                coust_p = data_row22.Item("trea1")
                coos2 = data_row22.Item("trea2")

                If coos2 <> 0 Then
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

            Else

                ' Only coos2 is cleared here; cli and the discount controls keep whatever state an
                ' earlier selection gave them, as they also do for a single match with trea2 of 0.
                coos2 = 0

            End If

            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' Prev receives TextBox2 after the row has overwritten it, so with one match it gets
            ' acom rather than the raw list text.
            Prev(Me.TextBox2.Text.Trim, datese22, Me.ComboBox3.Text, now_orderz)

            ' Without exactly one matching account the price level, ToolStripComboBox3 and TextBox4
            ' are left as they were.
            If kk22 = "0" Then
                ' trea1 codes 0 to 9 map to fixed price-level names in the current language; a
                ' code outside that range leaves ComboBox6 unchanged.
                If close_lan = "1" Or close_lan = "3" Then


                    If data_row22.Item("trea1") = "0" Then
                        ComboBox6.Text = "مستهلك"
                    ElseIf data_row22.Item("trea1") = "1" Then
                        ComboBox6.Text = "مفرق"
                    ElseIf data_row22.Item("trea1") = "2" Then
                        ComboBox6.Text = "تصدير"
                    ElseIf data_row22.Item("trea1") = "3" Then
                        ComboBox6.Text = "موزع"
                    ElseIf data_row22.Item("trea1") = "4" Then
                        ComboBox6.Text = "1/2جملة"
                    ElseIf data_row22.Item("trea1") = "5" Then
                        ComboBox6.Text = "جملة"
                    ElseIf data_row22.Item("trea1") = "6" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf data_row22.Item("trea1") = "7" Then
                        ComboBox6.Text = "سعرآخر بيع للزبون"
                    ElseIf data_row22.Item("trea1") = "8" Then
                        ComboBox6.Text = "السعر الوسطي"
                    ElseIf data_row22.Item("trea1") = "9" Then
                        ComboBox6.Text = "آخر شراء"
                    End If
                ElseIf close_lan = "2" Then


                    If data_row22.Item("trea1") = "0" Then
                        ComboBox6.Text = "Customer"
                    ElseIf data_row22.Item("trea1") = "1" Then
                        ComboBox6.Text = "Retail"
                    ElseIf data_row22.Item("trea1") = "2" Then
                        ComboBox6.Text = "Export"
                    ElseIf data_row22.Item("trea1") = "3" Then
                        ComboBox6.Text = "Distributor"
                    ElseIf data_row22.Item("trea1") = "4" Then
                        ComboBox6.Text = "Half wholesale"
                    ElseIf data_row22.Item("trea1") = "5" Then
                        ComboBox6.Text = "Wholesale"
                    ElseIf data_row22.Item("trea1") = "6" Then
                        ComboBox6.Text = "Last sale"
                    ElseIf data_row22.Item("trea1") = "7" Then
                        ComboBox6.Text = "Last sale customer"
                    ElseIf data_row22.Item("trea1") = "8" Then
                        ComboBox6.Text = "Average price"
                    ElseIf data_row22.Item("trea1") = "9" Then
                        ComboBox6.Text = "Last purchase"
                    End If
                End If

                ToolStripComboBox3.Text = data_row22.Item("trea14")

                TextBox4.Text = data_row22.Item("trea17")
            End If

            ' The list is hidden on every path that gets this far, whether or not an account
            ' matched.
            ListBox2.Visible = False

            TextBox7.Focus()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2448")
        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Preselecting the first item when the list gains focus gives Enter and double-click a
        ' SelectedItem to work with.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter reuses the double-click path, so both apply the same lookup.
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox2_DoubleClick(sender, e)
        End If

        ' Escape drops the list without a lookup and returns focus, with its text selected, to the
        ' field that the language setting writes the choice into.
        If e.KeyChar = ChrW(Keys.Escape) Then

            ListBox2.Visible = False
            If close_lan = "1" Or close_lan = "3" Then
                TextBox2.Focus()
                TextBox2.SelectAll()
            ElseIf close_lan = "2" Then
                TextBox20.Focus()
                TextBox20.SelectAll()
            End If
        End If
    End Sub

    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        Try
            ' Raised before TextBox20 is written below; the early exits further down leave it at
            ' "1", so the next TextBox20 change skips its search.
            ado = "1"

            Dim vend_sto As String

            ' With exactly one item it is taken even if unselected, so leaving a single suggestion
            ' accepts it.
            If (ListBox2.Items.Count - 1) = "0" Then
                vend_sto = ListBox2.Items.Item(0)
            Else
                vend_sto = ListBox2.SelectedItem
            End If

            ' An empty list with nothing selected ends here with the list cleared and hidden.
            If vend_sto = Nothing Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If

            If vend_sto = "" Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If
            ' Same lookup as the double-click, but only the fields up to ComboBox1 are applied;
            ' TextBox15, the discount mode, Prev, ToolStripComboBox3 and TextBox4 are left alone.
            query22 = "select * from treetable where acom = @vend or trea13 = @vend "
            data_adapter22 = New SqlClient.SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@vend", vend_sto)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = "0" Then
                data_row22 = data_set22.Tables(0).Rows(kk22)

                TextBox2.Text = data_row22.Item("acom")

                If Me.TextBox44.Text.Trim = "" Then
                    TextBox44.Text = data_row22.Item("aname")
                End If

                Label111.Text = data_row22.Item("trea11")

                ado = "1"
                TextBox20.Text = data_row22.Item("trea11")
                ado = "0"
                TextBox28.Text = data_row22.Item("trea24")

                If data_row22.Item("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "آجل"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Credit"
                    End If
                    ComboBox1.Enabled = False
                End If

            End If

            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' hoo1 is "0" while ComboBox6.Text is assigned, so anything raised by that assignment
            ' sees "0"; it goes back to "1" unless an exception intervenes.
            hoo1 = "0"
            If kk22 <> "0" Then
                ' Without exactly one matching account the price level is left as it was.
            ElseIf close_lan = "1" Or close_lan = "3" Then

                If data_row22.Item("trea1") = "0" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf data_row22.Item("trea1") = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf data_row22.Item("trea1") = "2" Then
                    ComboBox6.Text = "تصدير"
                ElseIf data_row22.Item("trea1") = "3" Then
                    ComboBox6.Text = "موزع"
                ElseIf data_row22.Item("trea1") = "4" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf data_row22.Item("trea1") = "5" Then
                    ComboBox6.Text = "جملة"
                ElseIf data_row22.Item("trea1") = "6" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf data_row22.Item("trea1") = "7" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf data_row22.Item("trea1") = "8" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf data_row22.Item("trea1") = "9" Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf close_lan = "2" Then

                If data_row22.Item("trea1") = "0" Then
                    ComboBox6.Text = "Customer"
                ElseIf data_row22.Item("trea1") = "1" Then
                    ComboBox6.Text = "Retail"
                ElseIf data_row22.Item("trea1") = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf data_row22.Item("trea1") = "3" Then
                    ComboBox6.Text = "Distributor"
                ElseIf data_row22.Item("trea1") = "4" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf data_row22.Item("trea1") = "5" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf data_row22.Item("trea1") = "6" Then
                    ComboBox6.Text = "Last sale"
                ElseIf data_row22.Item("trea1") = "7" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf data_row22.Item("trea1") = "8" Then
                    ComboBox6.Text = "Average price"
                ElseIf data_row22.Item("trea1") = "9" Then
                    ComboBox6.Text = "Last purchase"
                End If

            End If

            hoo1 = "1"

            ListBox2.Visible = False
            TextBox7.Focus()


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2447")
        End Try
    End Sub

    ' مكبس لانتقاء الشركة
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            ' Shown before loading so the full list appears above other controls even while it
            ' fills.
            ListBox2.Visible = True
            ListBox2.BringToFront()

            Dim daa As DataSet
            daa = New DataSet
            Dim dss, gas As String
            Dim kgt As Integer

            gas = TextBox2.Text

            ListBox2.Items.Clear()

            ' Lists every account with cchek = '1' by acom in fraction order, whatever has been
            ' typed.
            dss = "select * from treetable where cchek = '1' order by fraction asc"
            Dim dataww As New SqlClient.SqlDataAdapter(dss, CSUD)
            daa = New DataSet
            dataww.Fill(daa)
            kgt = daa.Tables(0).Rows.Count - 1

            For i = "0" To kgt


                data_row = daa.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row.Item("acom"))

            Next
            ' Focusing the list raises its Enter handler, which preselects the first entry.
            ListBox2.Focus()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2446")
        End Try
    End Sub

End Class
