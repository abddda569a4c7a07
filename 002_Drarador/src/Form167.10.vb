' A partial form that manages an entry grid of 150 blank rows, a searchable account-code box
' (TextBox2) with a suggestion list (ListBox2), a currency-rate box, and a search-mode choice
' saved with SaveSetting. It also has helpers that read the next bnumber from a table and insert
' one 50-value row. Lookups read treetable, currency and stores1 through SqlDataAdapter on the
' CSUD connection string. Results land in shared variables such as coust_p, coos2, cr11, cr12,
' dr12, new_number and serch1. The ado flag must be set to 1 before code writes into TextBox2, so
' that TextChanged skips its search once and then resets the flag.
Imports QRCoder
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Data


Partial Public Class Form167
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True only while Escape is being handled in ListBox2_KeyPress, so the Leave event
    ''' raised when focus moves back to TextBox2 does not copy a list item into the box.
    ''' </summary>
    Private esc_list As Boolean = False

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError


        ' Errors are swallowed only when the context equals the combined Formatting and
        ' PreferredSize flags; an error carrying just one of these flags, or any other context,
        ' keeps the grid's default handling.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If

    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Process1_Exited(sender, e)

    End Sub
    ''' <summary>
    ''' Resolves the account code typed in TextBox2 to coust_p (column trea1) and coos2 (column
    ''' trea2).
    ''' </summary>
    Sub acc_price()
        Try


            If TextBox2.Text.Trim = "" Then
                ' A blank code selects the fixed default name and a value of 0 without querying
                ' the database.
                coust_p = "مستهلك"
                coos2 = 0
                Exit Sub
            End If
            Dim aa11a As String = TextBox2.Text
            strsql11 = "select * from treetable where acom = @acom"

            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", aa11a)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)

            ' kk11 is the row count minus one, so the branch runs only for exactly one match; with
            ' 0 rows (kk11 = -1) or 2 rows (kk11 = 1), coust_p and coos2 keep their previous
            ' values.
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 = 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)

                coust_p = data_row11.Item("trea1")
                coos2 = data_row11.Item("trea2")


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2516")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the grid to 150 empty rows and clears the first counter before reapplying row colours
    ''' and numbers. It then reloads the store combo columns from stores1, sorted by sdef
    ''' descending.
    ''' </summary>
    Sub cler_datagrid()

        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(150)
        first = 0

        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)

        kk2 = data_set2.Tables(0).Rows.Count - 1

        ' The lists are cleared first so that repeated calls do not duplicate store names; an
        ' empty stores1 table leaves both columns with no items, because the loop runs 0 To -1.
        Me.Column11.Items.Clear()
        Me.Column18.Items.Clear()

        For i = 0 To kk2

            data_row2 = data_set2.Tables(0).Rows(i)
            Me.Column11.Items.Add(data_row2.Item("sname"))
            Me.Column18.Items.Add(data_row2.Item("sname1"))

        Next


    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        Dim aq As Double
        ' Val reads only a leading number, so a blank box, text such as "abc", or "0" all give 0
        ' and are replaced by 1. Writing "1" raises this event again, but the new value is
        ' non-zero, so the event does not loop.
        aq = Val(Me.TextBox1.Text.Trim)

        If aq = "0" Then
            TextBox1.Text = 1

        End If

    End Sub

    ''' <summary>
    ''' Scans the rows of DataGridView1. cr12 counts rows whose column 0 or column 1 holds text, and
    ''' cr11 keeps the index of the last such row, or -1 if none. Example: if only rows 0 and 3 are
    ''' filled, cr12 = 2 and cr11 = 3. Reading past the last row throws, and the empty Catch ends
    ''' the scan with the counts found so far.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            Dim aa As DataGridView
            Dim a As Integer
            Dim aa1, aa2 As String

            cr11 = -1 : cr12 = 0

            For a = 0 To 1000

                aa = DataGridView1
                aa1 = aa.Rows(a).Cells(0).Value
                aa2 = aa.Rows(a).Cells(1).Value

                ' A cell with no value reads as Nothing, which VB treats as equal to "", so empty
                ' cells are not counted.
                If (aa1 <> "") Or (aa2 <> "") Then

                    cr12 = cr12 + 1
                    cr11 = a
                End If

            Next a

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Counts the rows of DataGridView2 whose column 1 has text, storing the count minus one in
    ''' dr12 (3 filled rows give 2). The scan stops through the caught exception at the first index
    ''' past the last row.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            Dim aa As DataGridView
            Dim a As Integer
            Dim aa2 As String

            dr12 = -1

            For a = 0 To 10000000

                aa = DataGridView2
                aa2 = aa.Rows(a).Cells(1).Value


                If (aa2 <> "") Then

                    dr12 = dr12 + 1

                End If

            Next a

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' While Form_Load167 is 1, the handler does nothing, so setting the radio buttons during load
    ''' neither saves nor refreshes. Because CheckedChanged fires both for the button being cleared
    ''' and for the one being checked, one switch runs this logic twice. Both runs see the same
    ''' final state, so the same mode (1, 2 or 3) is saved to serch1 and to the flat55 setting, and
    ''' Process4_Exited reruns each time.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged


        If Form_Load167 = 1 Then
            GoTo kh1
        End If

        If Me.RadioButton9.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf Me.RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf Me.RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If

        Call Process4_Exited(sender, e)

kh1:


    End Sub

    ''' <summary>
    ''' Same logic as RadioButton9_CheckedChanged, so all three handlers agree whichever button
    ''' raises the event.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged


        If Form_Load167 = 1 Then
            GoTo kh1
        End If

        If Me.RadioButton9.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf Me.RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf Me.RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If

        Call Process4_Exited(sender, e)

kh1:
    End Sub

    ''' <summary>
    ''' Same logic as the other two radio handlers.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged


        If Form_Load167 = 1 Then
            GoTo kh1
        End If

        If Me.RadioButton9.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf Me.RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf Me.RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If

        Call Process4_Exited(sender, e)

kh1:
    End Sub


    ''' <summary>
    ''' For any currency other than bas42, the rate comes from cnumber of the last matching currency
    ''' row, and the box stays editable. A blank rate or no matching row falls back to 1. For bas42
    ''' itself, the rate is fixed at 1 and the box is locked.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            If Me.ComboBox3.Text <> bas42 Then

                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", Me.ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)

                kk = data_set.Tables(0).Rows.Count - 1
                If kk >= 0 Then

                    data_row = data_set.Tables(0).Rows(kk)
                    Me.TextBox1.Text = data_row.Item("cnumber")
                    If TextBox1.Text.Trim = "" Then
                        TextBox1.Text = 1

                    End If
                Else
                    Me.TextBox1.Text = 1

                End If

                Me.TextBox1.Enabled = True
            ElseIf Me.ComboBox3.Text = bas42 Then
                Me.TextBox1.Text = 1
                Me.TextBox1.Enabled = False
            End If


            ' When bas332 is "1", focus jumps to the row after the last filled one. For example,
            ' if the last filled row is 4, the cursor goes to row 5; with an empty grid (cr11 =
            ' -1), it goes to row 0.
            If bas332 = "1" Then

                Call lap_datagridveiw1()

                Me.DataGridView1.Select()
                Me.DataGridView1.Focus()
                ' If the last filled row is also the grid's last row, cr11 + 1 is out of range,
                ' and the error appears with code A2369.
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress

        ' Escape (27) hides the suggestions and clears the code; Enter (13) moves into the list
        ' only when it has items, since a non-zero count is treated as True.
        If Asc(e.KeyChar) = 27 Then

            Me.ListBox2.Visible = False
            Me.TextBox2.Text = ""
            Me.TextBox2.Select()
            Me.TextBox2.Focus()
            Exit Sub
        End If
        If e.KeyChar = Chr(13) Then

            If Me.ListBox2.Items.Count Then
                Me.ListBox2.Select()
                Me.ListBox2.Focus()

            Else
                Me.TextBox2.Select()
                Me.TextBox2.Focus()

            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            ' Searching runs only when ado is 0 and the text is not blank, so values written by
            ' code with ado = 1 skip the database.
            If Me.ado = 0 Then

                If Me.TextBox2.Text.Trim = "" Then
                    Exit Sub
                End If

                Me.ListBox2.Items.Clear()
                dd = Me.TextBox2.Text.Trim

                strSQL1 = "select * from treetable where acom = @dd and cchek = 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' Exactly one active (cchek = 1) exact match is taken as final: the list is
                ' hidden, and TextBox15 gets trea8 only if it is still empty. Zero or several
                ' exact matches fall through to the substring search.
                If kk2 = 0 Then

                    data_row2 = data_set2.Tables(0).Rows(kk2)

                    Me.ListBox2.Visible = False

                    If Me.TextBox15.Text.Trim = "" Then
                        Me.TextBox15.Text = data_row2.Item("trea8")
                    End If


                    Exit Sub


                Else

                    ' The typed text is passed as a parameter inside LIKE, so any % or _ it
                    ' contains still acts as a wildcard.
                    strSQL1 = "select * from treetable where acom like '%' + @dd + '%' and cchek = 1 order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    If kk2 < 0 Then

                        Me.ListBox2.Visible = False
                        Me.TextBox2.Focus()
                        Me.TextBox2.SelectionStart = Me.TextBox2.Text.Length
                        ' With no partial match, the caret is left at the end of the text and
                        ' acount_exist is set to 1.
                        acount_exist = 1

                    ElseIf kk2 = 0 Then

                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        Me.ListBox2.Items.Add(data_row2.Item("acom"))

                        Me.ListBox2.Visible = True
                        Me.ListBox2.BringToFront()

                    ElseIf kk2 > 0 Then

                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Me.ListBox2.Items.Add(data_row2.Item("acom"))


                        Next


                        Me.ListBox2.Visible = True
                        Me.ListBox2.BringToFront()


                    End If

                End If


            End If

            ' Resetting here makes an ado value of 1 last for a single text change.
            Me.ado = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1402")
        End Try

    End Sub
    ''' <summary>
    ''' ado is set before the text is written so that TextChanged does not run the search. The exact
    ''' lookup here has no cchek filter. On a single match, it fills TextBox15 (only if empty),
    ''' ComboBox6 from trea1 and ToolStripComboBox3 from trea14, then moves on to TextBox7.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick

        Try

            Me.ado = 1
            Me.TextBox2.Text = Me.ListBox2.SelectedItem


            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", Me.TextBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1

            If kk22 = 0 Then

                data_row22 = data_set22.Tables(0).Rows(kk22)

                If Me.TextBox15.Text.Trim = "" Then
                    Me.TextBox15.Text = data_row22.Item("trea8")
                End If

                Me.ComboBox6.Text = data_row22.Item("trea1")
                Me.ToolStripComboBox3.Text = data_row22.Item("trea14")

                Me.ListBox2.Visible = False
                Me.TextBox7.Focus()

            End If
            ' datese22 is refreshed from the date picker whether or not the code matched.
            datese22 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2448")
        End Try

    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter

        ' Preselecting the first item lets Enter or leaving the list pick something even if the
        ' user never moved the selection.
        If Me.ListBox2.Items.Count >= 1 Then

            Me.ListBox2.SetSelected(0, True)

        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter reuses the double-click path, so keyboard and mouse choices fill the same fields.
        If e.KeyChar = Chr(13) Then

            Call ListBox2_DoubleClick(sender, e)

        End If
        If Asc(e.KeyChar) = 27 Then

            esc_list = True
            Me.ListBox2.Visible = False
            Me.TextBox2.Focus()
            Me.TextBox2.SelectAll()
            esc_list = False

        End If

    End Sub

    ''' <summary>
    ''' When leaving the list, other than through Escape, the code copies the only item, or else the
    ''' selected item, into TextBox2. On a single exact match, only ComboBox6 and datese22 are
    ''' updated; unlike the double-click path, TextBox15 and ToolStripComboBox3 are left alone.
    ''' </summary>
    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        Try
            If esc_list Then
                Exit Sub
            End If

            ' Items.Count - 1 = 0 means the list holds exactly one entry.
            If Me.ListBox2.Items.Count - 1 = 0 Then
                Me.ado = 1
                Me.TextBox2.Text = Me.ListBox2.Items(0)
            Else

                Me.ado = 1
                Me.TextBox2.Text = Me.ListBox2.SelectedItem

            End If
            Me.ado = 0

            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", Me.TextBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1

            If kk22 = 0 Then

                data_row22 = data_set22.Tables(0).Rows(kk22)
                datese22 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
                Me.ComboBox6.Text = data_row22.Item("trea1")

                Me.ListBox2.Visible = False
                Me.TextBox7.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2447")
        End Try

    End Sub

    ''' <summary>
    ''' Lists every active account code, ordered by fraction, and focuses the list so that
    ''' ListBox2_Enter preselects the first entry. The text read into dd is not used by the query.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            Me.ListBox2.Visible = True
            Me.ListBox2.BringToFront()

            Dim strSQL1 As String
            Dim kk1 As Integer
            Dim dd As String
            Dim ad As SqlDataAdapter
            Dim ds As DataSet

            ds = New DataSet
            dd = Me.TextBox2.Text

            Me.ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where cchek = 1 order by fraction asc"

            ad = New SqlDataAdapter(strSQL1, CSUD)
            ds = New DataSet

            ad.Fill(ds)
            kk1 = ds.Tables(0).Rows.Count - 1


            For i = 0 To kk1
                data_row = ds.Tables(0).Rows(i)
                Me.ListBox2.Items.Add(data_row.Item("acom"))
            Next

            Me.ListBox2.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2446")
        End Try
    End Sub

    ''' <summary>
    ''' Deleting rows shifts the later rows up, so numbering and row colours are rebuilt.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        AutoNumberDataGridRows(DataGridView1)
        coloring_rows_DataGridView(DataGridView1)

    End Sub


    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged

        Call Process4_Exited(sender, e)


    End Sub
    ''' <summary>
    ''' Sets new_number to the highest bnumber in table_name plus one, for example 41 gives 42, or
    ''' to 1 when the table is empty. invoice_id1 is updated only in the non-empty case. The table
    ''' name is joined into the SQL text, so it must be a bare table name supplied by the calling
    ''' code.
    ''' </summary>
    Private Sub get_number(table_name As String)
        Try
            Dim data_set As DataSet : Dim kk3 As Integer : Dim strsq3 As String : Dim data_adapter As SqlDataAdapter
            data_set = New DataSet
            strsq3 = "select top 1 * from " & table_name & " order by bnumber DESC"
            data_adapter = New SqlDataAdapter(strsq3, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            kk3 = data_set.Tables(0).Rows.Count - 1

            If kk3 < 0 Then
                new_number = 1

            Else
                data_row = data_set.Tables(0).Rows(kk3)
                ' The + 1 relies on bnumber holding a numeric value.
                new_number = data_row.Item("bnumber") + 1
                invoice_id1 = new_number
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Process2_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 50 values into table_name, matched by position, so the target
    ''' table must have 50 columns in that order. Failures are shown with code A3226 and not
    ''' rethrown, so callers cannot tell whether the insert happened.
    ''' </summary>
    Sub insert_record003(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String)

        ' oCmd only carries the connection; the statement itself runs through sqlcomm on the same
        ' connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sqlcomm As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names As New List(Of String)
            For n As Integer = 0 To values.Length - 1
                names.Add("@t" & (n + 1))
                ' A Nothing argument becomes "", so every one of @t1 to @t50 has a value. All
                ' values are sent as strings for the server to convert to each column's type.
                sqlcomm.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next

            ' The parameter names are joined into "@t1,@t2,...,@t50" to form the VALUES list.
            sqlcomm.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            sqlcomm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3226")
        Finally
            ' The connection is closed on both success and failure.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
