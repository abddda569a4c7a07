' Drives the lookups of a form that edits rows of treetable and shows them as a tree in TreeView1.
' Typing in or leaving TextBox3 queries treetable for matching acom values, first exactly and then
' by substring, and fills ListBox2 as a pick list. The chosen item is copied back to TextBox3 and
' passed to sfraction. TextBox21 searches the node texts of TreeView1 into ListBox12, and picking
' a result selects and expands that node. ToolStripMenuItem5_Click and new_sub prefill the fields
' for a new entry under the selected node, while form-level fields link the handlers: outsel
' decides where TextBox3_Leave sends focus, khkh lets it skip the lookup, and NFI stops the
' recursive node search.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting.WinForms
Imports System.Windows
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highlights from position 0 for the trimmed length, so trailing blanks stay unselected; "abc
    ''' " gets 3 characters highlighted. The other Enter handlers below follow the same pattern.
    ''' </summary>
    Private Sub TextBox31_Enter(sender As Object, e As EventArgs) Handles TextBox31.Enter
        TextBox31.SelectionStart = 0
        TextBox31.SelectionLength = TextBox31.Text.Trim.Length
    End Sub

    ''' <summary>
    ''' Accepts the highlighted ListBox1 entry into TextBox31 and closes the list; the KeyPress
    ''' handler reuses this for the Enter key.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Dim CCCC3 As String
        CCCC3 = ListBox1.SelectedItem
        TextBox31.Text = CCCC3
        ListBox1.Visible = False
    End Sub

    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        ' On receiving focus the first entry is preselected so Enter accepts it at once; a
        ' one-entry list is accepted immediately without waiting for a key.
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox31.Text = ListBox1.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Escape only hides the list and keeps TextBox31 as it is, while character 13 (Enter)
        ' takes the same path as a double-click.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox1.Visible = False
        End If
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Lists the acom value of every treetable row whose cchek is neither '0' nor '1', ordered by
    ''' fraction, instead of filtering by typed text. Focusing ListBox2 raises ListBox2_Enter, which
    ''' auto-accepts the entry when the query returns exactly one row.
    ''' </summary>
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

        Try

            Dim strSQL As String
            Dim xxxx3 As String
            Dim data_adapter = New SqlClient.SqlDataAdapter
            Dim data_set = New DataSet
            Dim data_row As DataRow
            Dim kk3 As Integer

            data_set = New DataSet
            xxxx3 = TextBox3.Text.Trim
            ListBox2.Items.Clear()
            strSQL = "select * from treetable where cchek <> '0' and cchek <> '1' order by fraction asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            ' Index of the last row, so an empty result gives -1 and the list is hidden.
            kk3 = data_set.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then

                For i As Integer = 0 To kk3
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row("acom"))
                Next i

                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()

            Else

                ListBox2.Visible = False


            End If
        Catch ex As Exception
            ' Any query or connection failure ends here with a message tagged by its code, leaving
            ' ListBox2 in whatever state it reached.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1604")
        End Try
    End Sub

    ''' <summary>
    ''' Two-stage lookup on each edit. An exact acom match returning exactly one row needs no pick
    ''' list. Otherwise a substring search fills ListBox2, e.g. "cas" with no exact hit lists both
    ''' "cash" and "cash box". Focus stays in TextBox3 so typing can continue.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

        Try

            dd = TextBox3.Text.Trim

            ' Blank input hides the list and skips the database; clearing the box from code ends
            ' here too.
            If dd = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            ' Marks TextBox3 as the field to refocus when TextBox3_Leave auto-completes a single
            ' substring match.
            outsel = 1
            come = 0
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable where acom = @acom and cchek <> 1 and cchek <> 0 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' The typed text goes in as a parameter, not into the SQL string; in the LIKE query
            ' below, any % or _ it contains still acts as a wildcard.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
            data_set2 = New DataSet

            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one exact row; zero rows or duplicate exact rows fall through
            ' to the substring search.
            If kk2 = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 1 and cchek <> 0 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If

            If kk2 >= 0 Then

                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("acom"))
                Next i

                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1603")
        End Try
    End Sub

    ''' <summary>
    ''' Validates TextBox3 when focus leaves it. When ListBox2 is already showing, nothing is done
    ''' so the user can move into the list. Otherwise the same exact-then-substring lookup runs: no
    ''' match clears the box with a message, one match completes the name, several open the list.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave

        Try

            If ListBox2.Visible = True Then

            Else

                If TextBox3.Text.Trim = "" Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                dd = TextBox3.Text.Trim
                ' khkh = 1 is a one-shot bypass: it is reset and focus jumps to TextBox2 with its
                ' text selected, skipping the lookup.
                If khkh = 1 Then
                    khkh = 0
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = 0
                    TextBox2.SelectionLength = TextBox2.Text.Length
                    Exit Sub
                End If

                ListBox2.Items.Clear()
                strSQL2 = "select * from treetable where acom = @acom and cchek <> 1 and cchek <> 0 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' A single exact match is accepted as typed and focus goes wherever the user was
                ' moving.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> 1 and cchek <> 0 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ' The message says the entered account name does not exist; the box is then
                    ' cleared, which raises TextBox3_TextChanged and hides the list.
                    MsgBox("اسم الحساب الذي قمت بادخاله غير موجود", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox3.Text = ""
                    Exit Sub
                End If
                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Completes the typed fragment with the full acom of the only substring match.
                    ' When this changes the text, TextBox3_TextChanged runs first and sets outsel
                    ' to 1 before the branch below reads it.
                    TextBox3.Text = data_row2("acom")
                    ListBox2.Visible = False
                    ' outsel 1 returns to TextBox3 with all text selected, 2 goes to TextBox2 with
                    ' the caret at the start, and any other value goes to ComboBox1; the first two
                    ' reset outsel to 0.
                    If outsel = 1 Then
                        outsel = 0
                        TextBox3.Focus()
                        TextBox3.SelectionStart = 0
                        TextBox3.SelectionLength = TextBox3.Text.Length
                    ElseIf outsel = 2 Then
                        outsel = 0
                        TextBox2.Focus()
                        TextBox2.SelectionStart = 0
                        TextBox2.SelectionLength = 0
                    Else
                        ComboBox1.Focus()
                    End If
                    Exit Sub
                End If
                If kk2 > 0 Then

                    ' kk2 is reused as the loop counter; the upper bound is read once at loop
                    ' start, so every row from 0 to the last index is added.
                    For kk2 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next kk2

                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ' Focusing the list raises ListBox2_Enter, which preselects the first entry.
                    ListBox2.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1592")
        End Try

    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Escape discards the search. Clearing the text raises TextBox3_TextChanged, which returns
        ' early on blank input.
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            TextBox3.Text = ""
        End If
    End Sub

    Private Sub TextBox3_Enter(sender As Object, e As EventArgs) Handles TextBox3.Enter
        TextBox3.SelectionStart = 0
        TextBox3.SelectionLength = TextBox3.Text.Trim.Length
    End Sub

    ''' <summary>
    ''' Setting TextBox3 raises TextBox3_TextChanged, which finds the chosen acom exactly and hides
    ''' the list. sfraction then receives the chosen name and the current TextBox1 text.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Dim CCCC As String
        CCCC = ListBox2.SelectedItem
        TextBox3.Text = CCCC
        sfraction(TextBox3.Text, TextBox1.Text)
        ListBox2.Visible = False
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Same auto-accept rule as ListBox1_Enter: the first entry is preselected, and a lone
        ' entry is taken straight into TextBox3 and passed to sfraction.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox3.Text = ListBox2.SelectedItem
                sfraction(TextBox3.Text, TextBox1.Text)
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
        End If
        ' Enter (character 13) accepts through the double-click path; Escape only hides the list.
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Prefills the form for a new row next to the row whose acom equals names. From that row it
    ''' takes anumber, aprim and aend. It then reads up to two rows sharing the aprim value, ordered
    ''' by anumber descending, and uses the last of them. With anumbers 1101, 1102 and 1103 the two
    ''' rows are 1103 and 1102, so 1102 and the source anumber go to new_id2 to produce TextBox1.
    ''' </summary>
    Public Sub new_sub(ByVal names As String)
        Try


            Dim data_adapter = New SqlClient.SqlDataAdapter
            Dim data_set = New DataSet
            Dim data_set3 = New DataSet
            Dim data_row As DataRow
            Dim strSQL As String
            Dim strSQLX As String
            Dim number As String
            Dim name As String
            Dim print As String
            Dim name2 As String
            Dim kk As Integer
            Dim kk3 As Integer
            Dim nname As String
            strSQL = "select * from treetable where acom=@acom"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acom", names.Trim)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ' Nothing is prefilled when no row matches; with several matching rows the last one
            ' returned is used.
            If kk >= 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                name2 = data_row("anumber")
                name = data_row("aprim")
                print = data_row("aend")

                strSQLX = "select top 2 * from treetable where aprim=@aprim order by anumber DESC"
                data_adapter = New SqlClient.SqlDataAdapter(strSQLX, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@aprim", name)
                data_set3 = New DataSet
                data_adapter.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    nname = data_set3.Tables(0).Rows(kk3)("anumber")
                    number = new_id2(name2, nname)
                    TextBox1.Text = number
                    ' TextBox3 receives the aprim value. The assignment raises
                    ' TextBox3_TextChanged, which may open ListBox2 for it and sets outsel to 1.
                    TextBox3.Text = name

                    ' aend picks the ComboBox1 category. close_lan "2" selects the English labels,
                    ' "1" and "3" the Arabic ones, and any other close_lan leaves ComboBox1
                    ' unchanged. print is a string compared to numbers, so a non-numeric aend
                    ' throws and lands in the Catch below.
                    If print = 1 Then
                        If close_lan = "1" Then
                            ComboBox1.Text = "ميزانية"
                        ElseIf close_lan = "2" Then

                            ComboBox1.Text = "Balance"

                        ElseIf close_lan = "3" Then

                            ComboBox1.Text = "ميزانية"

                        End If

                    ElseIf print = 2 Then
                        If close_lan = "1" Then
                            ComboBox1.Text = "أرباح وخسائر"
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = "profits and losses"
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = "أرباح وخسائر"
                        End If

                    ElseIf print = 3 Then

                        If close_lan = "1" Then
                            ComboBox1.Text = "متاجرة"
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = "Trade"
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = "متاجرة"
                        End If


                    ElseIf print = 4 Then
                        If close_lan = "1" Then
                            ComboBox1.Text = "تصنيع"
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = "Manufacturing"
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = "تصنيع"
                        End If
                    End If

                    TextBox2.Text = ""
                    TextBox4.Text = ""

                    TextBox2.Focus()


                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2836")
        End Try
    End Sub
    ''' <summary>
    ''' Starts a new entry under the selected node on TabPage2 and sets outsel to 2. A node without
    ''' children gets a first child numbered from its own number. A node with children is handed to
    ''' new_sub with its last child's text, so the number follows that child.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click


        Try


            TabControl1.SelectTab(TabPage2)
            outsel = 2

            Dim item3 As String
            Dim item7 As String
            Dim item4 As String
            ' If no node is selected, SelectedNode is Nothing and this throws. The empty Catch
            ' ends the handler with no message.
            If TreeView1.SelectedNode.FirstNode Is Nothing Then
                ' xnew decides whether the leaf may get children: only 1 allows it. The values 0,
                ' 2, 3 and 4 refuse, because the account holds a balance, is linked to the trading
                ' account, is the default cash box, or is the default capital.
                If xnew = 1 Then
                    ' The number, node text and category are saved before ToolStripButton1_Click
                    ' runs and written back after it. Whatever that call does to these controls,
                    ' they end up holding the saved values.
                    item4 = TextBox1.Text
                    item3 = TreeView1.SelectedNode.Text
                    item7 = ComboBox1.Text
                    ToolStripButton1_Click(sender, e)
                    ComboBox1.Text = item7
                    ' The first child number is the parent's number followed by "01"; 1101 becomes
                    ' 110101.
                    TextBox1.Text = item4 & "01"
                    TextBox3.Text = item3
                    TextBox2.Focus()
                ElseIf xnew = 0 Then
                    MsgBox("لا يمكن إضافة حساب فرعي لهذا الحساب لأنه يحوي رصيد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                ElseIf xnew = 2 Then
                    MsgBox("لا يمكن إضافة حساب فرعي لهذا الحساب لأنه مربوط مع حساب المتاجرة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                ElseIf xnew = 3 Then
                    MsgBox("لا يمكن إضافة حساب فرعي لهذا الحساب لأنه مستخدم كصندوق افتراضي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                ElseIf xnew = 4 Then
                    MsgBox("لا يمكن إضافة حساب فرعي لهذا الحساب لأنه مستخدم كرأس المال الافتراضي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                End If

            Else

                item3 = TreeView1.SelectedNode.LastNode.Text
                ToolStripButton1_Click(sender, e)
                new_sub(item3)
            End If
            ' Hides any pick list opened by the TextBox3 assignments above, which go through
            ' TextBox3_TextChanged.
            Me.ListBox2.Visible = False
            TextBox2.Focus()

        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = TextBox1.Text.Trim.Length
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' '#' moves the caret to the end of the trimmed text and '$' to the start. e.Handled is
        ' not set, so the typed character itself is still inserted at the new caret position.
        If e.KeyChar = "#"c Then
            TextBox1.SelectionStart = TextBox1.Text.Trim.Length()
            TextBox1.SelectionLength = 0
        ElseIf (e.KeyChar = "$"c) Then
            TextBox1.SelectionStart = 0
            TextBox1.SelectionLength = 0
        End If
    End Sub

    Private Sub TextBox2_Enter(sender As Object, e As EventArgs) Handles TextBox2.Enter
        'selecting all the text on enter
        TextBox2.SelectionStart = 0
        TextBox2.SelectionLength = TextBox2.Text.Trim.Length
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = "#"c Then
            TextBox2.SelectionStart = TextBox2.Text.Trim.Length()
            TextBox2.SelectionLength = 0
        ElseIf (e.KeyChar = "$"c) Then
            TextBox2.SelectionStart = 0
            TextBox2.SelectionLength = 0
        End If
    End Sub
    Private Sub TextBox5_Enter(sender As Object, e As EventArgs) Handles TextBox5.Enter
        TextBox5.SelectionStart = 0
        TextBox5.SelectionLength = TextBox5.Text.Trim.Length
    End Sub

    Private Sub TextBox6_Enter(sender As Object, e As EventArgs) Handles TextBox6.Enter
        TextBox6.SelectionStart = 0
        TextBox6.SelectionLength = TextBox6.Text.Trim.Length
    End Sub

    Private Sub TextBox7_Enter(sender As Object, e As EventArgs) Handles TextBox7.Enter
        TextBox7.SelectionStart = 0
        TextBox7.SelectionLength = TextBox7.Text.Trim.Length
    End Sub

    Private Sub TextBox8_Enter(sender As Object, e As EventArgs) Handles TextBox8.Enter
        TextBox8.SelectionStart = 0
        TextBox8.SelectionLength = TextBox8.Text.Trim.Length
    End Sub
    Private Sub TextBox9_Enter(sender As Object, e As EventArgs) Handles TextBox9.Enter
        TextBox9.SelectionStart = 0
        TextBox9.SelectionLength = TextBox9.Text.Trim.Length
    End Sub
    Private Sub TextBox10_Enter(sender As Object, e As EventArgs) Handles TextBox10.Enter
        TextBox10.SelectionStart = 0
        TextBox10.SelectionLength = TextBox10.Text.Trim.Length
    End Sub

    Private Sub TextBox11_Enter(sender As Object, e As EventArgs) Handles TextBox11.Enter
        TextBox11.SelectionStart = 0
        TextBox11.SelectionLength = TextBox11.Text.Trim.Length
    End Sub
    Private Sub TextBox12_Enter(sender As Object, e As EventArgs) Handles TextBox12.Enter
        TextBox12.SelectionStart = 0
        TextBox12.SelectionLength = TextBox12.Text.Trim.Length
    End Sub
    Private Sub TextBox13_Enter(sender As Object, e As EventArgs) Handles TextBox13.Enter
        TextBox13.SelectionStart = 0
        TextBox13.SelectionLength = TextBox13.Text.Trim.Length
    End Sub

    Private Sub TextBox14_Enter(sender As Object, e As EventArgs) Handles TextBox14.Enter
        TextBox14.SelectionStart = 0
        TextBox14.SelectionLength = TextBox14.Text.Trim.Length
    End Sub
    Private Sub TextBox15_Enter(sender As Object, e As EventArgs) Handles TextBox15.Enter
        TextBox15.SelectionStart = 0
        TextBox15.SelectionLength = TextBox15.Text.Trim.Length
    End Sub
    Private Sub TextBox19_Enter(sender As Object, e As EventArgs) Handles TextBox19.Enter
        TextBox19.SelectionStart = 0
        TextBox19.SelectionLength = TextBox19.Text.Trim.Length
    End Sub
    Private Sub TextBox20_Enter(sender As Object, e As EventArgs) Handles TextBox20.Enter
        TextBox20.SelectionStart = 0
        TextBox20.SelectionLength = TextBox20.Text.Trim.Length

    End Sub
    Private Sub TextBox22_Enter(sender As Object, e As EventArgs) Handles TextBox22.Enter
        TextBox22.SelectionStart = 0
        TextBox22.SelectionLength = TextBox22.Text.Trim.Length
    End Sub
    ''' <summary>
    ''' Shared by several labels and TreeView1: clicking elsewhere empties and closes the TextBox3
    ''' pick list.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label14.Click, Label4.Click, Label3.Click, Label22.Click, Label1.Click, Label2.Click, TreeView1.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Resets the tree search, emptying its box and its result list.
    ''' </summary>
    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click
        TextBox21.Text = ""
        ListBox12.Items.Clear()
        ListBox12.Visible = False
    End Sub
    Private Sub Form113_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    Private Sub ListBox12_Enter(sender As Object, e As EventArgs) Handles ListBox12.Enter
        If ListBox12.Items.Count >= 1 Then
            ' Preselects the first result so a key press can accept it immediately.
            ListBox12.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox12.KeyPress
        ' Any character key, including Enter and Escape, accepts the highlighted result. Arrow
        ' keys raise no KeyPress, so they still move through the list.
        ListBox12_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Resets NFI, then walks each root until FinderSel reports a hit. Clearing TextBox21
    ''' afterwards raises TextBox21_TextChanged, which returns early on blank text.
    ''' </summary>
    Private Sub ListBox12_DoubleClick(sender As Object, e As EventArgs) Handles ListBox12.DoubleClick
        NFI = 0
        For Each n As TreeNode In TreeView1.Nodes
            FinderSel(n)
            If NFI = 1 Then Exit For
        Next
        ListBox12.Visible = False
        TextBox21.Text = ""
        TreeView1.Select()
        TreeView1.Focus()
    End Sub
    ''' <summary>
    ''' Depth-first, parent-before-children search for the node whose text equals the selected
    ''' result; only the first such node in tree order is selected and expanded. Each non-matching
    ''' node resets NFI to 0. A hit sets it to 1, and every enclosing loop then stops, so no later
    ''' node can clear it.
    ''' </summary>
    Function FinderSel(ByVal n As TreeNode)
        Dim sn As TreeNode
        If ListBox12.SelectedItem = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Function
        Else
            NFI = 0
        End If
        For Each sn In n.Nodes
            FinderSel(sn)
            If NFI = 1 Then Exit For
        Next
    End Function
    ''' <summary>
    ''' Adds every node whose text contains the trimmed TextBox21 text, in parent-before-children
    ''' order. Identical node texts appear once per node, and FinderSel later picks the first of
    ''' them.
    ''' </summary>
    Function FinderNNN(ByVal n As TreeNode)
        If InStr(1, n.Text, Trim(TextBox21.Text)) > 0 Then
            ListBox12.Items.Add(n.Text)
        End If
        Dim sn As TreeNode
        For Each sn In n.Nodes
            FinderNNN(sn)
        Next sn
    End Function
    ''' <summary>
    ''' Runs the full search as if TextBox21 had lost focus.
    ''' </summary>
    Private Sub Label166_Click(sender As Object, e As EventArgs) Handles Label166.Click
        TextBox21_Leave(sender, e)
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox12.Visible = False
            TextBox21.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Full search on leaving TextBox21; blank text does nothing. With no hits, a message saying
    ''' the search word was not found is shown and focus moves to TextBox1. With one or more hits
    ''' the list is sized to the tree, shown with the first result selected, and focused.
    ''' </summary>
    Private Sub TextBox21_Leave(sender As Object, e As EventArgs) Handles TextBox21.Leave
        If TextBox21.Text.Trim = "" Then

        Else

            ListBox12.Items.Clear()
            For Each n As TreeNode In TreeView1.Nodes
                FinderNNN(n)
            Next

            If ListBox12.Items.Count = 0 Then
                MsgBox("كلمة البحث غير موجودة !", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.MsgBoxRtlReading, "بحث دليل")
                TextBox1.Focus()
            ElseIf ListBox12.Items.Count = 1 Then
                ' Focus is called before the list is shown; the later Focus calls, made once it is
                ' visible, are the ones that move focus.
                ListBox12.Focus()
                ListBox12.SelectedIndex = 0
                ListBox12.Visible = True
                ListBox12.Width = TreeView1.Width
                ListBox12.BringToFront()
                ListBox12.SetSelected(0, True)
                ListBox12.Select()
                ListBox12.Focus()
            ElseIf ListBox12.Items.Count > 1 Then
                ListBox12.Focus()
                ListBox12.SelectedIndex = 0
                ListBox12.Visible = True
                ListBox12.Width = TreeView1.Width
                ListBox12.BringToFront()
                ListBox12.SetSelected(0, True)
                ListBox12.Select()
                ListBox12.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Live search while typing, run only when the trimmed text has at least two characters; "a"
    ''' leaves the previous results untouched, "ab" rebuilds them. Focus stays in TextBox21, unlike
    ''' the leave handler.
    ''' </summary>
    Private Sub TextBox21_TextChanged(sender As Object, e As EventArgs) Handles TextBox21.TextChanged
        If Trim(TextBox21.Text) = "" Or TextBox21.Text.Trim.Length <= 1 Then
            Return
        Else
            ListBox12.Items.Clear()
            For Each n As TreeNode In TreeView1.Nodes
                FinderNNN(n)
            Next

            If ListBox12.Items.Count = 0 Then
                ListBox12.Visible = False
            ElseIf ListBox12.Items.Count = 1 Then
                ListBox12.Visible = True
                ListBox12.Width = TreeView1.Width
                ListBox12.BringToFront()
            ElseIf ListBox12.Items.Count > 1 Then
                ListBox12.Visible = True
                ListBox12.Width = TreeView1.Width
                ListBox12.BringToFront()
            End If
        End If
    End Sub


    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Try
            Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick


        ' A right click does not select a TreeView node on its own. The node under the pointer is
        ' selected first so the context menu acts on it. Refresh and DoEvents repaint the new
        ' selection before the menu appears.
        If e.Button = MouseButtons.Right Then

            Dim xxxx7 As String
            Dim xxxx6 As Integer
            Dim xxxx5 As Integer

            Try
                If e.Button = MouseButtons.Right Then
                    Dim Mypoint As System.Drawing.Point = New Drawing.Point(e.X, e.Y)
                    Dim Focusnode1 As TreeNode = TreeView1.GetNodeAt(Mypoint)

                    If TreeView1.SelectedNode IsNot Focusnode1 Then
                        TreeView1.SelectedNode = Focusnode1
                    End If
                    Me.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2683")
            End Try
            xxxx7 = TreeView1.SelectedNode.Text
            ContextMenuStrip1.Visible = True

            xxxx6 = Cursor.Position.X
            xxxx5 = Cursor.Position.Y

            ' The menu opens at screen coordinates offset from the cursor; a cursor at (800, 400)
            ' places it at (610, 414).
            ContextMenuStrip1.Location = New Point(xxxx6 - 190, xxxx5 + 14)

        ElseIf e.Button = MouseButtons.Left Then

            Try
                If e.Button = MouseButtons.Left Then
                    Dim Mypoint As System.Drawing.Point = New Drawing.Point(e.X, e.Y)
                    Dim Focusnode2 As TreeNode = TreeView1.GetNodeAt(Mypoint)
                    If TreeView1.SelectedNode IsNot Focusnode2 Then
                        TreeView1.SelectedNode = Focusnode2
                    End If
                    Me.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2684")
            End Try

            Dim xxxx As String

            ' A left click selects the node under the pointer and hides Panel4.
            Panel4.Visible = False

            xxxx = TreeView1.SelectedNode.Text



        End If

    End Sub
    ''' <summary>
    ''' Any edit to TextBox1 resets Label4's background to transparent, clearing whatever colour it
    ''' had.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Label4.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
