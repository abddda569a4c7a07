' Drives a filter form where the user picks an item from treetable1 through an incremental search
' list, a store name from stores1 through a second search list, a date range, and a category from
' drarador026. Typing in TextBox1 fills ListView2 with matching item numbers and names. Choosing a
' row copies the number and name into Label26 and Label25 and reads the item's mcom into name1,
' and Label26 later feeds update_mat when Process2 exits. TextBox2, ListBox2 and Label24 form the
' store picker, which searches by substring on Enter, on leaving the box and on each text change.
' All queries share one set of adapter, dataset, row and counter fields, so setting a text box's
' Text inside a handler can re-enter a TextChanged handler that overwrites them.
Imports System.Data.SqlClient

Partial Public Class Form35
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Color table handed to ToolStripProfessionalRenderer on load, so it sets the toolbar's
    ''' colors.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    '----------------------------
    Dim data_adapter7 As SqlDataAdapter
    ''' <summary>
    ''' Every search handler rebuilds this adapter and data_set2 before use, so only the most recent
    ''' query's rows are held at any time.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter

    '*****************
    Dim data_set7 As DataSet
    Dim data_set2 As DataSet
    '*****************
    Dim data_row7 As DataRow
    Dim data_row2 As DataRow
    '*********************
    Dim name1 As String
    Dim strSQL7 As String
    Dim strSQL2 As String
    '*********************
    Dim kk7 As Integer
    ''' <summary>
    ''' Row count minus one: -1 means no rows, 0 exactly one, above 0 several. With -1 the For loops
    ''' from 0 run zero times.
    ''' </summary>
    Dim kk2 As Integer
    Dim i As Integer
    '****************
    Dim nameh As String
    Dim d As String
    Dim item As ListViewItem
    '******************************
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process2.Exited
        Try
            ' Label26 holds the item number copied in by ListView2_DoubleClick, so the update runs
            ' for the last item picked.
            Call update_mat(Label26.Text) '***************

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5301")
        End Try
    End Sub
    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            Column23.Visible = True
        Else
            Column23.Visible = False
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Moves only the end of the range, leaving the start date unchanged.
        DateTimePicker2.Value = Now
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Shifts the start by one day and sets the end equal to it, so the range covers a single
        ' day. For example, a start on the 10th becomes the 11th, and the end becomes the 11th.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Resets only the start date to ffdate, as on load.
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Form35_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            '*********
            If umatmovs = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح تقرير حركة مادة عام", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.Close()
            End If
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            ToolStripLabel1.Text = comp_name
            ' A setting of "1" starts with CheckBox5 ticked; any other value leaves it clear.
            If bas166 = "1" Then
                CheckBox5.Checked = True
            Else
                CheckBox5.Checked = False
            End If
            TextBox1.Select()
            TextBox1.Focus()
            Column21.Visible = False
            Column15.Visible = False
            Column16.Visible = False
            ' This is a numeric comparison, while the other settings are compared as strings.
            If umatmovp = 0 Then
                ToolStripButton2.Enabled = False
            End If
            '*****************************************
            ComboBox3.Items.Clear()
            ' The category filter gets a show-all entry followed by one entry per drarador026 row.
            ' The show-all entry is added only before the first row, so an empty table leaves the
            ' list empty while its text is still set to show-all.
            strSQL7 = "select * from drarador026 "
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)

            kk7 = data_set7.Tables(0).Rows.Count - 1


            For i = 0 To kk7
                data_row7 = data_set7.Tables(0).Rows(i)
                If i = 0 Then ComboBox3.Items.Add("عرض الكل")

                ComboBox3.Items.Add(data_row7("taa01"))
            Next
            ComboBox3.Text = "عرض الكل"
            ' When uc172 names one store, that store is fixed in TextBox2 and both the box and the
            ' Label24 browse label are disabled. The show-all text, "1" or an empty value leave
            ' the store choice open.
            If uc172 = "عرض الكل" Or uc172 = "1" Or uc172 = "" Then
                TextBox2.Text = ""
                TextBox2.Enabled = True
                Label24.Enabled = True

            Else
                TextBox2.Text = uc172
                TextBox2.Enabled = False
                Label24.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2058")
        End Try
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Try
            ' Enter runs a substring search. For example, "ma" becomes the pattern "%ma%".
            If e.KeyChar = ChrW(Keys.Enter) Then

                d = TextBox2.Text.Trim

                strSQL2 = "select * from stores1 where sname like @d order by sname asc"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d", "%" & d & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' No match: the list is hidden and the text is selected so the user can retype it.
                If kk2 < 0 Then
                    ListBox2.Items.Clear()
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectAll()
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Assigning Text fires TextBox2_TextChanged, whose exact-name check then finds
                    ' this row and keeps the list hidden.
                    TextBox2.Text = data_row2("sname")
                ElseIf kk2 > 0 Then
                    ListBox2.Items.Clear()

                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        nameh = data_row2("sname")
                        ListBox2.Items.Add(nameh)
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                TextBox2.Text = ""
                ListBox2.Items.Clear()
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2062")
        End Try
    End Sub


    '******************
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ListView2.Items.Clear()
            Dim c5 As String = TextBox1.Text.Trim
            ' Searching starts at two characters. "a" hides the list, while "ab" queries "%ab%".
            ' Items are cleared first, so the list is rebuilt on every keystroke.
            If c5 = "" Or c5.Length < 2 Then
                ListView2.Visible = False
                Exit Sub
            End If

            ' In SQL, AND binds tighter than OR, so each line is its own clause. A row matches
            ' when trem2 contains the text and mchek is '1', '4' or '5'. The results are sorted by
            ' mname even though the search is on trem2.
            strSQL2 = "select * from treetable1 where trem2 like @c5 AND mchek = '1' or " & _
                      "trem2 like @c5 AND mchek = '4' or " & _
                      "trem2 like @c5 AND mchek = '5' " & _
                      "order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@c5", "%" & c5 & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListView2.Visible = False
                Exit Sub
            End If

            If kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    ' The item text is mnumber and its first subitem is mname;
                    ' ListView2_DoubleClick reads them back as SubItems(0) and SubItems(1).
                    item = ListView2.Items.Add(data_row2("mnumber"))

                    item.SubItems.Add(data_row2("mname"))

                Next

                ListView2.Visible = True
                ListView2.BringToFront()
            End If

            ' Stripes the rows: the first, third and fifth are LemonChiffon, and the second and
            ' fourth are White.
            Dim q As Integer = 1
            Try
                For i = 0 To ListView2.Items.Count - 1
                    If q = 1 Then
                        ListView2.Items.Item(i).BackColor = Color.LemonChiffon
                        q = 2
                    ElseIf q = 2 Then
                        ListView2.Items.Item(i).BackColor = Color.White
                        q = 1
                    End If
                Next
                q = 1
            Catch ex As Exception
            End Try
            '*********
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1087")

        End Try
    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim rt1 As String
            Dim rt2 As String
            ' When several rows are selected the last one wins. With none selected, rt1 and rt2
            ' stay Nothing.
            For Each lvi As ListViewItem In ListView2.SelectedItems
                rt1 = lvi.SubItems(0).Text.Trim
                rt2 = lvi.SubItems(1).Text.Trim

            Next
            ' The labels are filled before TextBox1 is cleared, because clearing it re-runs
            ' TextBox1_TextChanged, which empties ListView2.
            Label26.Text = rt1
            Label25.Text = rt2

            '**********
            strSQL2 = "select * from treetable1 where mnumber = @rt1 AND mchek = 1 or mnumber = @rt1 AND mchek = 4" & _
                      " or mnumber = @rt1 AND mchek = 5 or mnumber = @rt1 AND mchek = 6"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' If() turns a Nothing number into an empty string, so the query runs and simply finds
            ' no row.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@rt1", If(rt1, ""))
            data_adapter2.SelectCommand.Parameters.AddWithValue("@rt2", If(rt2, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Only a single matching row updates name1. No match, or duplicates, leave it
            ' unchanged.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                name1 = data_row2("mcom")
            End If

            ' The short text makes TextBox1_TextChanged clear and hide the list.
            TextBox1.Text = ""
            ListView2.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub

    '**********
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ' Pre-selects the first row so that Enter picks it at once without a click.
            ListView2.Items.Item(0).Selected = True
        End If

    End Sub
    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        ' Enter (13) picks the selected row in the same way as a double-click. Escape (27) closes
        ' the list and returns to the search box.
        If e.KeyChar = ChrW(13) Then
            Call ListView2_DoubleClick(sender, e)

        End If
        If e.KeyChar = ChrW(27) Then
            ListView2.Visible = False

            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Try

            ' Clearing the text also fires TextBox1_TextChanged, which empties the list.
            If e.KeyChar = ChrW(Keys.Escape) Then
                ListView2.Visible = False
                TextBox1.Text = ""
                TextBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2061")
        End Try
    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            ' Leaving the store box rechecks the typed name by substring.
            ListBox2.Items.Clear()

            d = TextBox2.Text.Trim
            If d = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from stores1 where sname like @d order by sname asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", "%" & d & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                ' With no match, focus is sent back to the store box.
                TextBox2.Select()
                TextBox2.Focus()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2("sname")
                ' With a single match, the name is completed and the list stays closed.
                ListBox2.Visible = False
            ElseIf kk2 > 0 Then


                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    nameh = data_row2("sname")
                    ListBox2.Items.Add(nameh)
                Next

                ' With several matches, focus moves into the list so the user can choose one.
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2063")
        End Try
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            d = TextBox2.Text.Trim
            If d = "" Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            Else

                ListBox2.Items.Clear()
                ' An exact-name query runs first, so a name filled in by another handler does not
                ' reopen the suggestion list.
                strSQL2 = "select * from stores1 where sname = @d order by sname asc"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one store with this exact name ends the search. If two rows share the
                ' name, kk2 is 1 and the substring listing below still runs.
                If kk2 = 0 Then
                    ListBox2.Items.Clear()
                    ListBox2.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from stores1 where sname like @d order by sname asc"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d", "%" & d & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' Unlike the Enter and Leave handlers, even a single substring match is shown in
                ' the list here rather than filled in.
                If kk2 < 0 Then
                    ListBox2.Items.Clear()
                    ListBox2.Visible = False
                ElseIf kk2 >= 0 Then


                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        nameh = data_row2("sname")
                        ListBox2.Items.Add(nameh)
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2060")

        End Try
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Try
            ListView2.Items.Clear()
            ' Lists every item with mchek '1', '4' or '5' without a text filter, using the same
            ' columns and striping as the typed search.
            strSQL2 = "select * from treetable1 where mchek = '1' OR mchek = '4' OR mchek = '5' order by mname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListView2.Visible = False
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    item = ListView2.Items.Add(data_row2("mnumber"))

                    item.SubItems.Add(data_row2("mname"))

                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If

            Dim q As Integer = 1
            Try
                For i = 0 To ListView2.Items.Count - 1
                    If q = 1 Then
                        ListView2.Items.Item(i).BackColor = Color.LemonChiffon
                        q = 2
                    ElseIf q = 2 Then
                        ListView2.Items.Item(i).BackColor = Color.White
                        q = 1
                    End If
                Next
                q = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2059")
        End Try
    End Sub

    '**********
    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        ' Label24 is disabled when uc172 fixes the store, and a disabled label raises no Click, so
        ' this full list is only reachable when the store choice is open.
        Try
            ListBox2.Items.Clear()
            strSQL2 = "select * from stores1 order by sname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Stores are listed in name order and focus moves into the list. An empty table only
            ' hides it.
            If kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    nameh = data_row2("sname")
                    ListBox2.Items.Add(nameh)
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
                ListBox2.Focus()
            Else
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2064")
        End Try
    End Sub

End Class
