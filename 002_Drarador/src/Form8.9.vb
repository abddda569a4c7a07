' Handles the receipt form's buttons and lookups: starting a blank receipt, closing with a save
' prompt, printing, posting a new receipt with a history entry, and picking an account from the
' search panel. Choosing an account fills its grid row, sets the statement text through bayan and
' shows the ledger balance through new_balance. The shared form fields (h, k, lin, xxxl, temp1)
' carry state from one handler to the next, and Label26_Click resets several of them for each new
' receipt. The remaining helpers insert or delete rows by table and column name with parameterized
' values, and add a missing name to the mklfa list.
Imports System.Data.SqlClient

Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' New receipt: the number after the last bond2 voucher opens blank through lode_sand, with the
    ''' default cash box and its balance, as the payment voucher (Form6) starts a new one.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        Try
            ' While round_data is 2, no new receipt is opened and the current one stays on screen.
            If round_data = 2 Then
                Exit Sub
            End If
            first = 0
            lin = -1
            c = 0
            get_number("bond2")
            ' lode_sand receives new_number + 1, one above the value new_number holds after
            ' get_number("bond2").
            lode_sand(new_number + 1)
            ' k records the receipt number just loaded; Label27_Click compares it with h + 1 to
            ' tell a new receipt from an old one.
            k = Val(TextBox1.Text.Trim)
            ' The default cash box goes into TextBox3 and its ledger balance is shown through
            ' new_balance.
            TextBox3.Text = get_box
            new_balance(get_box)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1866")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form. A second exit on an unsaved new receipt with lines asks to add it first
    ''' (Label21), as in Form6.
    ''' </summary>
    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click
        If xxxl = 1 And k = (h + 1) And lin > -1 Then
            Label21_Click(sender, e)
            ' The form stays open, and action is set to 3 after Label21_Click has run.
            action = 3
            Exit Sub
        End If
        ' Setting xxxl to 1 arms the save check for any later call of this handler.
        xxxl = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints the receipt with the default layout (temp1 "d" picks the row whose taa164 is 1).
    ''' </summary>
    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click
        temp1 = "d"
        ' This follows the same print path as the menu item, but with temp1 fixed first.
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Print raises the PrintDocument's PrintPage event. temp1 is not set here, so a print from
        ' the menu keeps whatever value temp1 already holds.
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Yes of the GroupBox6 prompt: the new receipt gets its history number and is posted the way
    ''' Label55 posts it, then a blank receipt follows.
    ''' </summary>
    Private Sub Label51_Click(sender As Object, e As EventArgs) Handles Label51.Click
        Try
            Label53_MouseMove(sender, Nothing)
            GroupBox6.Visible = False
            Dim data_set69 As New DataSet
            ' Only the row with the highest bar is read. With bar 57 the new history number is 58,
            ' and an empty table starts at 1.
            Dim data_adapter69 As New SqlDataAdapter("select top 1 * from history order by bar DESC", CSUD)
            data_adapter69.Fill(data_set69)
            Dim kk69 As Integer = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                orderz = data_set69.Tables(0).Rows(kk69).Item("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            ' The history row is written before Label55_Click posts the receipt, and it carries
            ' the receipt number from TextBox1.
            Insert_record69("history", orderz, "سند قبض", TextBox1.Text, Label78.Text, DateTimePicker1.Text, new_date, "Receipt", "k3", "", "")
            ' now_orderz and old_number are set before Label55_Click runs; they hold the history
            ' number and the receipt number.
            now_orderz = orderz
            old_number = Val(TextBox1.Text.Trim)
            Label55_Click(sender, e)
            ' Adding one to h after posting moves the k = h + 1 check in Label27_Click on to the
            ' next receipt number.
            h = h + 1
            ' updat is cleared before Label26_Click opens the next blank receipt.
            updat = 0
            Label26_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1986")
        End Try
    End Sub

    ''' <summary>
    ''' Cancel of the delete prompt GroupBox1.
    ''' </summary>
    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click
        Label1_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        Label28.Text = ""
    End Sub

    ''' <summary>
    ''' Search panel GroupBox3: Label42 takes the chosen account, Label43 closes the panel and
    ''' clears the line, Label41 opens the new-account panel GroupBox2.
    ''' </summary>
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        Label47_MouseMove(sender, Nothing)
        ' This reuses the double-click path, so the chosen item is taken exactly as a double-click
        ' takes it.
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Label47_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        ' The current row loses its account: column 0 is set to 0, column 1 to an empty string,
        ' and the cursor returns to column 0 of that row.
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(row, 0) = 0
        DataGrid1.Item(row, 1) = ""
        DataGrid1.CurrentCell = New DataGridCell(row, 0)
    End Sub

    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Label47_MouseMove(sender, Nothing)
        ' Saving through Label21 and ToolStripMenuItem01 is disabled while the new-account panel
        ' is open.
        Label21.Enabled = False
        ToolStripMenuItem01.Enabled = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub

    ''' <summary>
    ''' Takes the chosen account into the current row and loads its balance, then moves to column
    ''' 2, the statement.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim mouse_e As System.Windows.Forms.MouseEventArgs
        Try
            Dim x As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim rowNumber As Integer = DataGrid1.CurrentCell.RowNumber
            ' The selected item goes into column 1 of the current row. With no selection, bayan
            ' queries for an empty account.
            DataGrid1(rowNumber, 1) = ListBox1.SelectedItem
            bayan(ListBox1.SelectedItem)
            new_balance(ListBox1.SelectedItem)
            Label47_MouseMove(sender, mouse_e)
            TextBox10.Text = ""
            ListBox1.Items.Clear()
            GroupBox3.Visible = False
            DataGrid1.Enabled = True
            DataGrid1.Focus()
            DataGrid1.Focus()
            ' The cursor moves to column 2 of the same row, so entry continues after the account.
            DataGrid1.CurrentCell = New DataGridCell(rowNumber, 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2479")
        End Try
    End Sub
    Public Sub bayan(ByVal t1 As String)
        Try
            ' Only rows with cchek = 1 for the given account code are read, sorted by aname.
            strSQL5 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"

            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@acom", If(t1, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                ' The last row is used, so with several matches the alphabetically last aname
                ' wins. With no match, TextBox2 keeps its text.
                data_row5 = data_set5.Tables(0).Rows.Item(kk5)
                ' The statement is a fixed text prefix followed by aname.
                TextBox2.Text = "دفعة " & data_row5.Item("aname")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2481")
        End Try
    End Sub

    Sub new_balance(ByVal acount As String)

        Try
            Dim dtset25 As New DataSet
            Dim cmd As String
            Dim da25 As SqlClient.SqlDataAdapter
            If CStr(DataGrid1.CurrentCell.RowNumber) <> 0 Then
                name1 = Modify_table(acount)


            Else

                name1 = Modify_table(acount)

            End If
            name1 = Modify_table(name1)
            Dim count As Integer
            name1 = Modify_table(name1)
            ' The table name returned by Modify_table is placed into the SQL text.
            cmd = "select * from" & " " & name1
            Using oConnection As New SqlClient.SqlConnection(CSUD)
                oConnection.Open()
                da25 = New SqlClient.SqlDataAdapter(cmd, oConnection)
                dtset25 = New DataSet
                da25.Fill(dtset25)
            End Using
            ' count is the last row index, so -1 means the ledger has no rows.
            count = dtset25.Tables(0).Rows.Count - 1
            If count < 0 Then
                Label17.Text = "00.00"
                Label18.Text = "00.00"

                ' An empty ledger sets balance to zero, and DataGrid1_CurrentCellChanged
                ' still subtracts the amounts from it.
                balance = 0.0
                Exit Sub
            Else
                bd = 0.0
                bc = 0.0

                ' Val reads each debt and credit cell as a number and adds it to its running
                ' total.
                For i = 0 To count
                    data_row = dtset25.Tables(0).Rows(i)
                    bd = bd + Val(data_row("debt"))
                    bc = bc + Val(data_row("credit"))
                Next

                ' Balance is debit minus credit. Debts of 500 and credits of 200 give 300, which
                ' is shown in Label18. A zero or negative balance shows its absolute value in
                ' Label17, so credits of 700 against debts of 500 show 200 there.
                balance = bd - bc
                Label17.Text = "00.00"
                Label18.Text = "00.00"


                If balance > 0.0 Then
                    Label18.Text = Format(balance, Module1.count)

                Else
                    Label17.Text = Format(Math.Abs(balance), Module1.count)

                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2056")
        End Try

    End Sub

    Public Sub mklfa()
        Dim nm, nn3, qi As String
        Try
            nm = ComboBox19.Text.Trim
            If nm = "" Then
                Exit Sub
            End If
            ' The typed name is looked up among rows with mklfa8 = 1. If it is found, nothing more
            ' is done.
            query20 = "select * from mklfa where mklfa2 = @nm and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@nm", nm)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' The new code is one above mklfa1 of the last row sorted by length and then by
                ' the text of mklfa4, so "99" sorts before "100". An empty table starts at 1.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    qi = CStr(data_row1("mklfa1") + 1)
                Else
                    qi = 1
                End If
                ' qi is text, so VB converts it for these numeric comparisons. From 1000 up, nn3
                ' is qi as it is.
                If qi <= 9 Then
                    ' With qi 7, nn3 is "007"; with qi 42, it is "042".
                    nn3 = "00" & qi
                ElseIf qi <= 99 Then
                    nn3 = "0" & qi
                Else
                    nn3 = qi
                End If
                ' The new row goes in as ten positional values, with the name in second place and
                ' the padded code in fourth.
                insert_record101("mklfa", qi, nm, "1", nn3, "0", "", 1, "1", "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet()
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' The list is rebuilt from all mklfa8 = 1 rows ordered by name, with an empty
                ' entry before the first name. With no rows, the list stays empty.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))

                Next

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1918")
        End Try
    End Sub

    Sub delet_record3(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim stroou As String
        ' Rows are removed where column t1 equals t2 and column t3 equals t4. Table and column
        ' names go into the text, and the two values are parameters, with Nothing sent as an empty
        ' string.
        stroou = "delete from " & table_name & " where " & t1 & " = @p0 and " & t3 & " = @p1 "
        Dim oAdapter As New SqlCommand(stroou, oCmd.Connection)
        oAdapter.Parameters.AddWithValue("@p0", If(t2, String.Empty))
        oAdapter.Parameters.AddWithValue("@p1", If(t4, String.Empty))
        Try
            oCmd.Connection.Open()
            oAdapter.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5325")
        Finally
            ' The connection is closed whether or not the delete failed; a failure only shows a
            ' message.
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub delet_record1_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' ِاشعار حذف القيد
        oCmd = New SqlClient.SqlCommand
        ' This delete uses the CSED connection string, not CSUD as the other helpers here do.
        oCmd.Connection = New SqlClient.SqlConnection(CSED)
        Dim cmd1 As String
        cmd1 = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim kmd1 As SqlClient.SqlCommand
        kmd1 = New SqlClient.SqlCommand(cmd1, oCmd.Connection)
        kmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            kmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4640")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Function Conv_Uni_hex(ByVal inx As String) As String
        Dim i As Integer 'متغير للعد
        ' Each character becomes its UTF-16 code in hex, padded to four digits by Xformat: "A" is
        ' 65, hex 41, giving "0041". An empty input leaves the result as Nothing.
        For i = 0 To inx.Length - 1
            Conv_Uni_hex += Xformat(Hex(AscW(inx.Chars(i))))
        Next
    End Function

    Function Xformat(ByVal xin As String)
        Xformat = xin
        ' Hex strings of four or more digits pass through unchanged.
        Select Case Len(xin)
            Case Is = 3
                Xformat = "0" & xin
            Case Is = 2
                Xformat = "00" & xin
            Case Is = 1
                Xformat = "000" & xin
        End Select

    End Function

    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The ten values fill the placeholders @p0 to @p9 in order. Because the insert has no
        ' column list, they map to the table's columns by position, and Nothing becomes an empty
        ' string.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        Dim names As New List(Of String)
        For k As Integer = 0 To values.Length - 1
            names.Add("@p" & k)
        Next
        Dim sql As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim oCmdd As New SqlClient.SqlCommand(sql, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            oCmdd.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1917")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
End Class
