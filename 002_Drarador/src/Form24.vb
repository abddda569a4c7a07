' Reconciles an account's balance as of a chosen date. The user picks an account code in TextBox1,
' helped by suggestions in ListBox1. fra sums the debits and credits in the account's own table up
' to the picker date, and shows the saved reconciliation from bchek next to the result. Confirming
' writes the computed balance and date back into bchek. fra sets the field ex, and Label13_Click
' reads it to choose between insert and update, so fra must run for the current account before
' confirming.
Imports System.Data.SqlClient

Public Class Form24
    Inherits System.Windows.Forms.Form
    Dim data_adapter As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_table As DataTable
    Dim oCmd As SqlCommand
    Dim data_row As DataRow
    Dim strSQL As String
    ''' <summary>
    ''' Set by fra and read by Label13_Click. 1 means no bchek row was found, or the account's table
    ''' could not be resolved, so confirming inserts. 0 means a row exists, so confirming updates
    ''' it. The local ex in the Catch blocks hides this field only inside those blocks.
    ''' </summary>
    Dim ex As Integer
    Declare Auto Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As IntPtr, ByVal flags As Integer) As IntPtr


    Private Sub Form24_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Close only asks the form to close; the rest of this handler still runs, so the
            ' labels and the date are set anyway.
            If uballs = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح مطابقة رصيد الحساب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Me.Close()
            End If
            Label2.Text = bas42
            Label18.Text = bas42
            DateTimePicker1.Value = new_date
            TextBox1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4107")
        End Try
    End Sub
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ListBox1.Items.Clear()
        Dim tsm As String = TextBox1.Text.Trim
        ' AND binds before OR, so this matches acom containing the typed text with cchek equal to
        ' 0 or 1. The % wrapping below makes it a substring match.
        strSQL = "select * from treetable where acom like @tsm AND cchek = 0 OR acom like @tsm AND cchek = 1 order by aname asc"
        Try
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tsm", "%" & tsm & "%")
            data_set = New DataSet
            data_adapter.TableMappings.Add("Table", "treetable")
            data_adapter.Fill(data_set)
            data_table = data_set.Tables("treetable")
            ' x is the last row index: -1 for no match, 0 for exactly one, more for several. The
            ' branches below depend on that.
            Dim x As Integer = data_set.Tables("treetable").Rows.Count - 1

            If x = -1 Then
                TextBox1.Focus()
                TextBox1.SelectAll()

            ElseIf x = 0 Then

                data_row = data_set.Tables("treetable").Rows(x)
                ' With a single match, the full code replaces the partial text and its figures
                ' load at once, without showing the list. Assigning a different Text also raises
                ' TextChanged, which reruns the lookups.
                TextBox1.Text = data_row.Item("acom")
                fra(TextBox1.Text.Trim)
                ListBox1.Visible = False
                Exit Sub

            ElseIf x > 0 Then
                For i = 0 To x
                    data_row = data_set.Tables("treetable").Rows(i)
                    ListBox1.Items.Add(data_row.Item("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ListBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1548")
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(27) Then
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Dim tsm As String = TextBox1.Text.Trim
            ' Exact match first. kk2 = 0 means exactly one account has this code, so the list is
            ' hidden. With zero or several exact matches, it falls back to the substring search
            ' and lists every hit. With empty text the pattern is '%%', which matches every
            ' non-null acom.
            strSQL2 = "select * from treetable where acom = @tsm AND cchek = 0 OR acom = @tsm AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@tsm", tsm)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                ListBox1.Visible = False
            Else
                ListBox1.Items.Clear()
                strSQL2 = "select * from treetable where acom like @tsm AND cchek = 0 OR acom like @tsm AND cchek = 1 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@tsm", "%" & tsm & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox1.Visible = False
                ElseIf kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1549")
        End Try
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ListBox1.Visible = False
        ' If nothing is selected, SelectedItem is Nothing and the text becomes empty, so fra
        ' returns at once.
        TextBox1.Text = ListBox1.SelectedItem
        fra(TextBox1.Text.Trim)
    End Sub
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        ' Entering the list preselects the first item so Enter or double-click has something to
        ' pick. A list holding a single item is taken straight away, as if it had been chosen.
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox1.Text = ListBox1.SelectedItem
                fra(TextBox1.Text.Trim)
            End If
        End If
    End Sub
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter acts like a double-click. Esc (27) hides the list and returns to the text box with
        ' its text selected.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label16.Click
        Try
            ListBox1.Items.Clear()
            Dim tsm As String = TextBox1.Text.Trim
            ' Lists account codes for browsing. Since AND binds before OR, rows with cchek = 1 are
            ' listed whatever their acom, and rows with cchek = 0 only when acom contains a space.
            strSQL1 = "select acom from treetable where acom like'% %' AND cchek = 0 OR cchek = 1 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox1.Items.Add(data_row1.Item("acom"))
            Next
            ListBox1.Visible = True
            ListBox1.Select()
            ListBox1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4106")
        End Try
    End Sub
    ''' <summary>
    ''' Label6 gets the balance computed from the account's own table up to the picker date. Label9
    ''' and Label7 get the saved balance and date from bchek, and ex records whether a bchek row
    ''' exists. An empty name returns before anything changes, leaving the labels and ex as they
    ''' were.
    ''' </summary>
    Sub fra(ByVal pri As String)
        Dim ds As New DataSet
        Dim dr As DataRow
        If pri = "" Then Exit Sub
        Dim str, modi As String
        Dim x, st As Integer
        Dim t, t2, t3 As Decimal
        str = pri
        ' The code passes through Modify_table three times, each result feeding the next, to give
        ' the name looked up below.
        modi = Modify_table(str)
        modi = Modify_table(modi)
        modi = Modify_table(modi)
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        Dim tableName As Object
        Using conn As New SqlConnection(CSUD)
            ' OBJECT_ID resolves the name in the database and QUOTENAME brackets schema and
            ' object. So the text joined into the select below is an existing table name, or NULL
            ' for an unknown name.
            Dim nameCmd As New SqlCommand("select QUOTENAME(OBJECT_SCHEMA_NAME(OBJECT_ID(@name))) + '.' + QUOTENAME(OBJECT_NAME(OBJECT_ID(@name)))", conn)
            nameCmd.Parameters.AddWithValue("@name", modi.Trim)
            conn.Open()
            tableName = nameCmd.ExecuteScalar()
        End Using
        If tableName Is Nothing OrElse IsDBNull(tableName) Then
            ' Clear the shown values so confirming cannot write another account's balance.
            Label6.Text = ""
            Label9.Text = ""
            Label7.Text = ""
            ex = 1
            Exit Sub
        End If
        ' Only movements dated on or before the picker date count. date1 is the yyyy/MM/dd text,
        ' passed as a parameter.
        strSQL = "select * from " & CStr(tableName) & " WHERE dedate <= @date1"
        Dim data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@date1", date1)
        ds = New DataSet
        data_adapter.Fill(ds)
        x = ds.Tables(0).Rows.Count - 1
        For i = 0 To x
            dr = ds.Tables(0).Rows(i)
            t = t + dr.Item("debt")
            t2 = t2 + dr.Item("credit")

        Next
        ' The balance is total debt minus total credit. For example, debts of 500 and 200 with a
        ' credit of 300 give 400. With no rows, both sums stay 0.
        t3 = (t - t2)
        Label6.Text = t3
        ' A zero balance stays as plain 0; any other value is reformatted with the format held in
        ' count.
        If Val(Label6.Text) <> 0 Then
            Label6.Text = (Format(Val(Label6.Text), count))
        End If
        Label9.Text = ""
        Label7.Text = ""
        ' Reset before the lookup. When fra returns earlier for an empty name, ex keeps its
        ' earlier value.
        ex = 0
        strSQL = "select * from bchek where acount = @acount"
        data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acount", pri.Trim)
        ds = New DataSet
        data_adapter.Fill(ds)
        ' st is the last row index. With no bchek row, ex becomes 1 so confirming inserts. With
        ' several rows, the last one returned is shown.
        st = ds.Tables(0).Rows.Count - 1
        If st < 0 Then
            ex = 1
            Exit Sub
        Else
            dr = ds.Tables(0).Rows(st)
        End If
        ' The formatted balance is written only into the local DataRow for display; the database
        ' is not touched here.
        If Val(dr.Item("balance")) <> 0 Then dr.Item("balance") = (Format(Val(dr.Item("balance")), count))
        Label9.Text = dr.Item("balance").ToString
        Label7.Text = dr.Item("bdate").ToString
    End Sub

    ''' <summary>
    ''' Inserts one row with three values in column order: account code, balance, date. The table's
    ''' columns must follow that order. Label13_Click passes the label text, which VB converts to
    ''' Decimal on the call, and CStr turns it back into text for the parameter. Errors go to a
    ''' message box, and Finally closes the connection.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Decimal, ByVal t3 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim sSQL As String
            sSQL = "insert into " & table_name & " values ( @t1, @t2, @t3"
            sSQL += ")"
            Dim myData As New SqlCommand(sSQL, oCmd.Connection)
            myData.Parameters.AddWithValue("@t1", t1)
            myData.Parameters.AddWithValue("@t2", CStr(t2))
            myData.Parameters.AddWithValue("@t3", t3)
            oCmd.Connection.Open()
            myData.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4497")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets balance and bdate on every row of table_name whose acount equals t3. The parameter
    ''' order is balance, date, account, unlike insert_record.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As String
        sSQL = "update " & table_name & " set  balance = @t1, "
        sSQL += "bdate = @t2 where acount = @t3"
        Dim myData As New SqlCommand(sSQL, oCmd.Connection)
        myData.Parameters.AddWithValue("@t1", t1)
        myData.Parameters.AddWithValue("@t2", t2)
        myData.Parameters.AddWithValue("@t3", t3)
        Try
            oCmd.Connection.Open()
            myData.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4108")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Private Sub Label14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.Click
        ' sk is never assigned, so Nothing is passed. Label15_MouseMove ignores its arguments and
        ' only restores the regular fonts.
        Dim sk As MouseEventArgs
        Label15_MouseMove(sender, sk)
        Me.Close()
    End Sub

    Private Sub Label13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.Click

        Try
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Relies on ex from the last fra run. 1 inserts a new bchek row; otherwise the
            ' existing row is updated with the computed balance in Label6.
            If ex = 1 Then
                insert_record("bchek", TextBox1.Text.Trim, Label6.Text.Trim, date1)
            Else
                update_record("bchek", Label6.Text.Trim, date1, TextBox1.Text.Trim)
            End If
            ' The save helpers show their own errors and return normally, so the form closes after
            ' either outcome.
            Label14_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4496")
        End Try
    End Sub
    ''' <summary>
    ''' Hovering Label13 or Label14 makes it 14pt bold and underlined. Moving over Label15 sets both
    ''' back to regular 13pt, which clears the highlight.
    ''' </summary>
    Private Sub Label13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseMove
        Label13.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseMove
        Label14.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label15.MouseMove
        Label13.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label14.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label13_Click(sender, e)
    End Sub
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label14_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keyboard focus mirrors the mouse highlight: entering Button3 or Button4 highlights Label13
    ''' or Label14, and leaving clears it.
    ''' </summary>
    Private Sub Button3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Enter
        Dim bv As MouseEventArgs
        Label15_MouseMove(sender, bv)
        Label13_MouseMove(sender, bv)
    End Sub

    Private Sub Button3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Leave
        Dim bv As MouseEventArgs
        Label15_MouseMove(sender, bv)
    End Sub

    Private Sub Button4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Enter
        Dim bv As MouseEventArgs
        Label15_MouseMove(sender, bv)
        Label14_MouseMove(sender, bv)
    End Sub

    Private Sub Button4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Leave
        Dim bv As MouseEventArgs
        Label15_MouseMove(sender, bv)
    End Sub

    ''' <summary>
    ''' Clicking any of these three labels empties and hides the suggestion list.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click, Label8.Click, Label11.Click
        ListBox1.Items.Clear()
        ListBox1.Visible = False
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        fra(TextBox1.Text.Trim)
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        ' Only builds the confirmation question from the shown balance and date and shows
        ' GroupBox1. Nothing is saved until Label13_Click runs.
        Label12.Text = "هل تريد بالتأكيد تثبيت الرصيد " & Label6.Text.Trim & " بتاريخ " & date1 & " كتاريخ مطابقة لهذا الحساب"
        GroupBox1.Visible = True
    End Sub

End Class
