' Runs an account picker on Form251. Typing in TextBox20 searches treetable for active accounts
' (cchek = '1') by trea13 and lists the matches in ListBox2, and clicking Label1 lists every
' active account code. Choosing an entry by double-click, by Enter or by leaving the list looks
' the account up by acom or trea13. It then copies the account's fields into the text boxes, the
' payment-type combo and the price-level combo. The shared flag ado set to "1" makes
' TextBox20_TextChanged skip one search, so text written into TextBox20 by code does not reopen
' the list.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used by the account lookups in ListBox2_DoubleClick and ListBox2_Leave. kk22 holds the row
    ''' count minus one, so 0 means exactly one match and -1 means none.
    ''' </summary>
    Dim data_adapter22 As SqlDataAdapter
    Dim data_row22 As DataRow
    Private kk22 As Integer
    Dim query22 As String

    ''' <summary>
    ''' Shows trea11 of the account chosen from ListBox2.
    ''' </summary>
    Friend WithEvents Label111 As System.Windows.Forms.Label

    ''' <summary>
    ''' Tries an exact trea13 match first and falls back to a substring search that fills ListBox2.
    ''' It does nothing while ado is not "0".
    ''' </summary>
    Private Sub TextBox20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        Try
            If ado = "0" Then


                ' Blank input leaves the list and ado as they are.
                If TextBox20.Text.Trim = "" Then Exit Sub
                ListBox2.Items.Clear()
                dd = TextBox20.Text.Trim
                strSQL1 = "select * from treetable where trea13 = @dd and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)

                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' Count minus one: one row gives 0, no rows give -1, three rows give 2.
                kk2 = (data_set2.Tables(0).Rows.Count) - 1
                ' Only a single exact match is accepted here; it fills TextBox15 only if that box
                ' is empty. Zero or several exact rows fall through to the substring search.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")
                    End If
                    Exit Sub
                Else
                    ' The value is wrapped in % on both sides, so typing 12 matches any trea13
                    ' that contains 12.
                    strSQL1 = "select * from treetable where trea13 like @dd and cchek = '1' order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", "%" & dd & "%")
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = (data_set2.Tables(0).Rows.Count) - 1
                    ' No match at all sets acount_exist to "1" and puts the caret back at the end
                    ' of TextBox20 so typing can go on.
                    If kk2 < 0 Then
                        ListBox2.Visible = False
                        TextBox20.Focus()
                        TextBox20.SelectionStart = TextBox20.Text.Length
                        acount_exist = "1"
                        Exit Sub
                    End If
                    If kk2 = "0" Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox2.Items.Add(data_row2("trea13"))
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                        Exit Sub
                    End If
                    If kk2 > 0 Then
                        ' With three rows, kk2 is 2 and the loop adds rows 0, 1 and 2.
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2("trea13"))
                        Next
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    End If


                End If
            End If
            ' The early Exit Sub paths skip this line, but ado is already "0" on those paths.
            ado = "0"
        Catch ex As Exception
            ' Errors are only shown in a message box and are not passed on.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4202")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try

            ado = "1"
            Dim aa As String
            aa = ListBox2.SelectedItem


            If close_lan = "1" Or close_lan = "3" Then
                TextBox2.Text = aa
            ElseIf close_lan = "2" Then
                TextBox20.Text = aa
            End If


            ' The same value is tested against both acom and trea13. Several matching rows leave
            ' kk22 above 0, so none of the fields below change.
            query22 = "select * from treetable where acom = @aa or trea13 = @aa "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@aa", If(aa, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count) - 1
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


                ' trea3 picks the payment type: 0 leaves ComboBox1 editable, 1 forces cash, 2
                ' forces credit. Both forced cases lock the combo.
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
                If TextBox15.Text.Trim = "" Then
                    TextBox15.Text = data_row22("trea8")
                End If

                ' A nonzero trea2 switches the form to rate discount: cli becomes "2", Button4 is
                ' relabelled, RadioButton3 is checked and TextBox18 is enabled. A zero trea2
                ' leaves these controls untouched.
                coust_p = data_row22("trea1")
                coos2 = data_row22("trea2")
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
                End If
            Else
                ' When there is no single match, coos2 is cleared so no earlier account's value
                ' carries over.
                coos2 = 0

            End If
            ' Prev runs whether or not a match was found. It gets TextBox2's text, which may be
            ' the raw list entry when no account matched, and the date formatted as year/month/day
            ' with slashes.
            datese22 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

            ' trea1 values 0 to 9 map to a price category label. Any other value leaves ComboBox6
            ' unchanged.
            ' Without exactly one matching account, the price level, ToolStripComboBox3 and
            ' TextBox4 are left as they were.
            If kk22 = "0" Then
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
            ' Hiding the list and focusing TextBox7 take focus off ListBox2. This raises
            ' ListBox2_Leave, which repeats the lookup on the same entry.
            ListBox2.Visible = False
            TextBox7.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2448")
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first entry so that Enter, or leaving the list, has an item to work on.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        Else

        End If

    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter reuses the double-click path, passing the key event arguments as plain EventArgs.
        If e.KeyChar = Chr(13) Then
            Call ListBox2_DoubleClick(sender, e)

        End If
        ' Escape hides the list without a lookup. Focus goes back to the box that receives the
        ' chosen text in the current language.
        If e.KeyChar = Chr(27) Then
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
    ''' Repeats the double-click lookup, but without calling Prev, without the trea2 discount switch
    ''' and without setting ToolStripComboBox3 or TextBox4.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        Try
            Dim aa As String
            ado = "1"

            ' A list holding exactly one entry is taken even when that entry is not selected.
            If (ListBox2.Items.Count - 1) = "0" Then
                aa = ListBox2.Items(0)
            Else
                aa = ListBox2.SelectedItem
            End If

            ' VB string comparison treats Nothing as equal to the empty string, so this check also
            ' catches an empty selection; the list is cleared and hidden.
            If aa = Nothing Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If
            If aa = "" Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If

            query22 = "select * from treetable where acom = @aa or trea13 = @aa "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@aa", aa)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count) - 1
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


            datese22 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            ' hoo1 is "0" while ComboBox6 is being rewritten and "1" afterwards. An exception
            ' during the mapping leaves it at "0".
            hoo1 = "0"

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
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2447")
        End Try


    End Sub

    ''' <summary>
    ''' Fills ListBox2 with the acom of every active account, ordered by fraction. An empty result
    ''' makes r equal -1, so the loop is skipped and an empty list is shown.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Try

            ListBox2.Visible = True
            ListBox2.BringToFront()
            Dim order1z As String = ""
            Dim query1 As String
            Dim data_adapter As SqlDataAdapter
            Dim data_set As New DataSet
            Dim r As Integer
            order1z = TextBox2.Text
            ListBox2.Items.Clear()
            query1 = "select * from treetable where cchek = '1' order by fraction asc"
            data_adapter = New SqlDataAdapter(query1, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            r = (data_set.Tables(0).Rows.Count) - 1
            For i = "0" To r
                ' This writes the shared data_row, not data_row22.
                data_row = data_set.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row("acom"))

            Next
            ' Focusing the list raises ListBox2_Enter, which selects the first code.
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2446")
        End Try

    End Sub


End Class
