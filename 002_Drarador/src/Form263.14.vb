' Account picker for the form. Typing in TextBox20 searches treetable for rows with cchek = '1':
' first by exact trea13, then by substring, and the matches fill ListBox2. Label1 lists the acom
' of every such row. Picking an entry by double-click or Enter, or leaving the list, looks up the
' row whose acom or trea13 equals that entry. When exactly one row matches, its fields are copied
' into the form, with texts in Arabic or English chosen by close_lan. The ado flag makes one
' programmatic change of TextBox20 skip the search.
Imports System.Data.SqlClient

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used by both ListBox2_DoubleClick and ListBox2_Leave; each lookup assigns a new adapter
    ''' before filling, so nothing carries over between lookups.
    ''' </summary>
    Dim data_adapter22 As SqlDataAdapter
    ''' <summary>
    ''' Holds the matched row; it is read only on paths where kk22 shows exactly one match.
    ''' </summary>
    Dim data_row22 As DataRow
    ''' <summary>
    ''' Row count minus one: 0 means exactly one match, -1 means none, and two rows give 1.
    ''' </summary>
    Dim kk22 As Integer
    Dim query22 As String

    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        Try
            ' ado acts as a one-shot skip. When it is not "0" the search is bypassed and the reset
            ' at the end of this handler puts it back to "0", so only the next edit searches
            ' again.
            If ado = "0" Then
                If TextBox20.Text.Trim = "" Then
                    Exit Sub
                End If
                ListBox2.Items.Clear()
                dd = TextBox20.Text.Trim
                ' The exact match runs first, so a fully typed value picks its account at once
                ' without showing the list.
                strSQL1 = "select * from treetable where trea13 = @dd and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one exact match: the list stays hidden and TextBox15 is filled from
                ' trea8 only when the user left it blank.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")
                    End If
                    Exit Sub
                End If
                ' The wildcards are joined inside SQL, so the typed text stays a parameter; for
                ' example, typed "12" matches a trea13 of "A120".
                strSQL1 = "select * from treetable where trea13 like '%' + @dd + '%' and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' No match at all: acount_exist is set to "1" and the caret is kept at the end of
                ' the text so typing can go on.
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox20.Focus()
                    TextBox20.SelectionStart = TextBox20.Text.Length
                    acount_exist = "1"
                    Exit Sub
                ElseIf kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("trea13"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    Exit Sub
                ElseIf kk2 > 0 Then
                    ' Rows keep the query's aname order, so the list shows the matches
                    ' alphabetically.
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("trea13"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If

            End If
            ' Reached when the skip applied or after listing several matches; the Exit Sub paths
            ' leave ado as it already was, "0".
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4202")
        End Try
    End Sub

    ''' <summary>
    ''' Picks an account from the list: copies the chosen entry into the language's entry box, then
    ''' fills the form from the single matching treetable row.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' ado is set before TextBox20 may be written below, so that assignment does not start
            ' a new search.
            ado = "1"
            Dim x22 As String = ListBox2.SelectedItem
            If close_lan = "1" Or close_lan = "3" Then
                TextBox2.Text = x22
            ElseIf close_lan = "2" Then
                TextBox20.Text = x22
            End If

            query22 = "select * from treetable where acom = @x22 or trea13 = @x22 "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            ' If(x22, "") turns a missing selection into an empty string so the parameter always
            ' has a value.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@x22", If(x22, ""))
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = "0" Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                TextBox2.Text = data_row22("acom")
                If TextBox44.Text.Trim = "" Then
                    TextBox44.Text = data_row22("aname")
                End If
                Label111.Text = data_row22("trea11")
                ' The "1" is consumed by TextBox20_TextChanged if the text really changes. Setting
                ' "0" afterward covers the case where the text was unchanged and no event fired.
                ado = "1"
                TextBox20.Text = data_row22("trea11")
                ado = "0"
                TextBox28.Text = data_row22("trea24")
                ' trea3 fixes the payment mode: "0" lets the user choose, while "1" (cash) and 2
                ' (credit) set ComboBox1 and lock it.
                If data_row22("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row22("trea3") = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                    ComboBox1.Enabled = False
                ElseIf data_row22("trea3") = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "آجل"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Credit"
                    End If
                    ComboBox1.Enabled = False
                End If
                ' As in the search handler, trea8 only fills TextBox15 when it is blank.
                If TextBox15.Text.Trim = "" Then
                    TextBox15.Text = data_row22("trea8")
                End If
                coust_p = data_row22("trea1")
                coos2 = data_row22("trea2")

                ' A nonzero trea2 switches the form to rate-based discount: cli becomes "2",
                ' RadioButton3 is checked and TextBox18 is enabled.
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
                ' With no single match, coos2 is cleared, so no discount from an earlier account
                ' stays in force.
                coos2 = 0
            End If
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Prev runs whether or not a single account matched, using whatever TextBox2 holds and
            ' the picker date as year/month/day text.
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

            ' Without exactly one matching account the price level, ToolStripComboBox3 and TextBox4
            ' are left as they were.
            If kk22 = "0" Then
                ' trea1 codes "0" to "9" map to price-level names in the current language; any
                ' other value leaves ComboBox6 unchanged.
                If close_lan = "1" Or close_lan = "3" Then
                    If data_row22("trea1") = "0" Then
                        ComboBox6.Text = "مستهلك"
                    ElseIf data_row22("trea1") = "1" Then
                        ComboBox6.Text = "مفرق"
                    ElseIf data_row22("trea1") = "2" Then
                        ComboBox6.Text = "تصدير"
                    ElseIf data_row22("trea1") = "3" Then
                        ComboBox6.Text = "موزع"
                    ElseIf data_row22("trea1") = "4" Then
                        ComboBox6.Text = "1/2جملة"
                    ElseIf data_row22("trea1") = "5" Then
                        ComboBox6.Text = "جملة"
                    ElseIf data_row22("trea1") = "6" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf data_row22("trea1") = "7" Then
                        ComboBox6.Text = "سعرآخر بيع للزبون"
                    ElseIf data_row22("trea1") = "8" Then
                        ComboBox6.Text = "السعر الوسطي"
                    ElseIf data_row22("trea1") = "9" Then
                        ComboBox6.Text = "آخر شراء"
                    End If
                ElseIf close_lan = "2" Then
                    If data_row22("trea1") = "0" Then
                        ComboBox6.Text = "Customer"
                    ElseIf data_row22("trea1") = "1" Then
                        ComboBox6.Text = "Retail"
                    ElseIf data_row22("trea1") = "2" Then
                        ComboBox6.Text = "Export"
                    ElseIf data_row22("trea1") = "3" Then
                        ComboBox6.Text = "Distributor"
                    ElseIf data_row22("trea1") = "4" Then
                        ComboBox6.Text = "Half wholesale"
                    ElseIf data_row22("trea1") = "5" Then
                        ComboBox6.Text = "Wholesale"
                    ElseIf data_row22("trea1") = "6" Then
                        ComboBox6.Text = "Last sale"
                    ElseIf data_row22("trea1") = "7" Then
                        ComboBox6.Text = "Last sale customer"
                    ElseIf data_row22("trea1") = "8" Then
                        ComboBox6.Text = "Average price"
                    ElseIf data_row22("trea1") = "9" Then
                        ComboBox6.Text = "Last purchase"
                    End If
                End If

                ToolStripComboBox3.Text = data_row22("trea14")
                TextBox4.Text = data_row22("trea17")
            End If
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2448")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the first item on entry means Enter on a freshly focused list picks the top match.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If

    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter (13) acts like a double-click; Escape (27) hides the list and returns focus to the
        ' entry box for the current language, with its text selected.
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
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

    ''' <summary>
    ''' Leaving the list accepts an entry as well, but fills fewer fields than a double-click:
    ''' TextBox15, the discount settings, Prev, ToolStripComboBox3 and TextBox4 are not touched
    ''' here.
    ''' </summary>
    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        Try
            ado = "1"
            Dim x22 As String

            ' With exactly one item, that item is taken even if it is not selected. With none,
            ' Count - 1 is -1, SelectedItem is Nothing and the method exits below.
            If ListBox2.Items.Count - 1 = "0" Then
                x22 = ListBox2.Items.Item(0)
            Else
                x22 = ListBox2.SelectedItem
            End If

            ' In VB a Nothing string compares equal to "", so the first test already catches both
            ' cases.
            If x22 = Nothing Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            ElseIf x22 = "" Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If

            ' Matching on acom or trea13 lets both list sources work: the search fills trea13
            ' values and Label1 fills acom values.
            query22 = "select * from treetable where acom = @x22 or trea13 = @x22 "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@x22", x22)
            data_set22 = New DataSet()
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = "0" Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                TextBox2.Text = data_row22("acom")
                If TextBox44.Text.Trim = "" Then
                    TextBox44.Text = data_row22("aname")
                End If
                Label111.Text = data_row22("trea11")
                ado = "1"
                TextBox20.Text = data_row22("trea11")
                ado = "0"
                TextBox28.Text = data_row22("trea24")
                If data_row22("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row22("trea3") = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                    ComboBox1.Enabled = False
                ElseIf data_row22("trea3") = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "آجل"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Credit"
                    End If
                    ComboBox1.Enabled = False
                End If


            End If
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' hoo1 holds "0" only while ComboBox6 is being set from the matched row, and "1" once
            ' that is done.
            hoo1 = "0"
            ' The price level is mapped only for a single match, so data_row22 is never read from
            ' a stale or missing row.
            If kk22 <> "0" Then
                ' Without exactly one matching account the price level is left as it was.
            ElseIf close_lan = "1" Or close_lan = "3" Then
                If data_row22("trea1") = "0" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf data_row22("trea1") = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf data_row22("trea1") = "2" Then
                    ComboBox6.Text = "تصدير"
                ElseIf data_row22("trea1") = "3" Then
                    ComboBox6.Text = "موزع"
                ElseIf data_row22("trea1") = "4" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf data_row22("trea1") = "5" Then
                    ComboBox6.Text = "جملة"
                ElseIf data_row22("trea1") = "6" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf data_row22("trea1") = "7" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf data_row22("trea1") = "8" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf data_row22("trea1") = "9" Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf close_lan = "2" Then
                If data_row22("trea1") = "0" Then
                    ComboBox6.Text = "Customer"
                ElseIf data_row22("trea1") = "1" Then
                    ComboBox6.Text = "Retail"
                ElseIf data_row22("trea1") = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf data_row22("trea1") = "3" Then
                    ComboBox6.Text = "Distributor"
                ElseIf data_row22("trea1") = "4" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf data_row22("trea1") = "5" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf data_row22("trea1") = "6" Then
                    ComboBox6.Text = "Last sale"
                ElseIf data_row22("trea1") = "7" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf data_row22("trea1") = "8" Then
                    ComboBox6.Text = "Average price"
                ElseIf data_row22("trea1") = "9" Then
                    ComboBox6.Text = "Last purchase"
                End If
            End If

            hoo1 = "1"

            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2447")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the acom of every row with cchek = '1', ordered by fraction, and moves focus to the
    ''' list so Enter or a double-click can pick one.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            ListBox2.Visible = True
            ListBox2.BringToFront()
            Dim data_set2 As DataSet = New DataSet()
            Dim x11 As String = TextBox2.Text
            ListBox2.Items.Clear()
            Dim kk2 As Integer
            Dim strSQL1 As String
            strSQL1 = "select * from treetable where cchek = '1' order by fraction asc"
            Dim data_adapter2 As New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' When the query returns no rows, kk2 is -1, the loop body never runs and the list is
            ' shown empty.
            For i = "0" To kk2
                data_row = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row("acom"))
            Next
            ListBox2.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2446")
        End Try
    End Sub
End Class
