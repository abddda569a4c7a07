' Form39 copies store names from the stores1 table into ListBox10 and into single rows of tdebt
' and sthade, and runs two lookups against treetable1 that exclude each other. Text in TextBox1
' goes to a new Form70 through mt_f and mt_fa. Text in TextBox3 searches entries with mchek 2 or 3
' and lists them in ListBox9, whose mouse and key handlers copy a chosen entry back into TextBox3.
' Enter and Escape in the text boxes go to Label3_Click or Label4_Click, or close a visible list
' first. The insert_record and update_record helpers build parameterized statements for a given
' table, turn Nothing into empty strings, and each opens and closes its own connection.
Imports System.Data.SqlClient

Partial Public Class Form39
    Inherits Form

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ListBox11 As ListBox

    ''' <summary>
    ''' data_adapter, data_row and strSQL are shared scratch fields that several handlers overwrite,
    ''' so none keeps a value from one call to the next.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim oCmd As SqlCommand
    Dim data_row As DataRow
    Dim strSQL As String
    ''' <summary>
    ''' kk is the row index TextBox3_TextChanged reads when its search finds exactly one match.
    ''' </summary>
    Dim kk As Integer
    ''' <summary>
    ''' i is the loop counter used by both store1 and TextBox3_TextChanged, and each sets it before
    ''' use.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' TextBox1_TextChanged does nothing unless nfz is 0.
    ''' </summary>
    Dim nfz As Integer
    ''' <summary>
    ''' llv receives the last row index from store1, which is the row count minus one.
    ''' </summary>
    Dim llv As Integer

    ''' <summary>
    ''' Runs two passes over the same ordered store rows. The first pass fills ListBox10 and the
    ''' nine-column tdebt row. The second pass fills the thirty-column sthade row. The delet_record2
    ''' calls come before each insert.
    ''' </summary>
    Private Sub store1()
        Try
            Dim ds As DataSet = New DataSet
            Dim strSQL As String
            Dim io As Integer = 0
            ListBox10.Items.Clear()
            ' Rows with the highest sdef come first and ties go by snumber, so this order decides
            ' which names fall into the first columns of tdebt and sthade.
            strSQL = "select * from stores1 order by sdef DESC,snumber"
            Dim connection As New SqlConnection(CSUD)
            ' An adapter built from a connection string opens and closes its own connection inside
            ' Fill.
            Dim DataAdapter = New SqlDataAdapter(strSQL, CSUD)
            ds = New DataSet
            DataAdapter.Fill(ds)
            ' io is the last row index, so three stores give io = 2. An empty table gives -1 and
            ' leaves before either delet_record2 call or any insert runs.
            io = ds.Tables(0).Rows.Count - 1
            If io < 0 Then
                Exit Sub
            End If
            For i = 0 To io
                data_row = ds.Tables(0).Rows(i)
                ' A null sname cannot be converted to String. The exception ends store1 at the
                ' A1120 message, and any names already added stay in ListBox10.
                Dim kom As String = (data_row("sname"))
                ListBox10.Items.Add(kom)
            Next

            llv = io
            ' The insert below reads its names back from ListBox10, and Items values are converted
            ' to String when passed to insert_record1.
            delet_record2("tdebt")

            ' This writes one row with nine columns, one store name per column in the order read
            ' above. io picks how many columns get names: io = 2 fills three and sends six empty
            ' strings. From io = 8 up, the first nine names fill every column and later names are
            ' not stored.
            If io = 0 Then
                insert_record1("tdebt", ListBox10.Items(0), "", "", "", "", "", "", "", "")
            ElseIf io = 1 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), "", "", "", "", "", "", "")
            ElseIf io = 2 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), "", "", "", "", "", "")
            ElseIf io = 3 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), ListBox10.Items(3), "", "", "", "", "")
            ElseIf io = 4 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), ListBox10.Items(3), ListBox10.Items(4), "", "", "", "")
            ElseIf io = 5 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), ListBox10.Items(3), ListBox10.Items(4), ListBox10.Items(5), "", "", "")
            ElseIf io = 6 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), ListBox10.Items(3), ListBox10.Items(4), ListBox10.Items(5), ListBox10.Items(6), "", "")
            ElseIf io = 7 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), ListBox10.Items(3), ListBox10.Items(4), ListBox10.Items(5), ListBox10.Items(6), ListBox10.Items(7), "")
            ElseIf io >= 8 Then
                insert_record1("tdebt", ListBox10.Items(0), ListBox10.Items(1), ListBox10.Items(2), ListBox10.Items(3), ListBox10.Items(4), ListBox10.Items(5), ListBox10.Items(6), ListBox10.Items(7), ListBox10.Items(8))
            End If

            delet_record2("sthade")

            Dim uio1 As String
            Dim uio2 As String
            Dim uio3 As String
            Dim uio4 As String
            Dim uio5 As String
            Dim uio6 As String
            Dim uio7 As String
            Dim uio8 As String
            Dim uio9 As String
            Dim uio10 As String
            Dim uio11 As String
            Dim uio12 As String
            Dim uio13 As String
            Dim uio14 As String
            Dim uio15 As String
            Dim uio16 As String
            Dim uio17 As String
            Dim uio18 As String
            Dim uio19 As String
            Dim uio20 As String
            Dim uio21 As String
            Dim uio22 As String
            Dim uio23 As String
            Dim uio24 As String
            Dim uio25 As String
            Dim uio26 As String
            Dim uio27 As String
            Dim uio28 As String
            Dim uio29 As String
            Dim uio30 As String

            llv = io
            ' Name n goes into uio(n+1), and only rows 0 to 29 have a slot, so any later rows are
            ' skipped. Slots with no row stay Nothing, and insert_record_st sends them as empty
            ' strings. For example, four stores fill uio1 to uio4 and leave 26 columns empty.
            For i = 0 To io
                data_row = ds.Tables(0).Rows(i)
                If i = 0 Then
                    uio1 = (data_row("sname"))
                ElseIf i = 1 Then
                    uio2 = (data_row("sname"))
                ElseIf i = 2 Then
                    uio3 = (data_row("sname"))
                ElseIf i = 3 Then
                    uio4 = (data_row("sname"))
                ElseIf i = 4 Then
                    uio5 = (data_row("sname"))
                ElseIf i = 5 Then
                    uio6 = (data_row("sname"))
                ElseIf i = 6 Then
                    uio7 = (data_row("sname"))
                ElseIf i = 7 Then
                    uio8 = (data_row("sname"))
                ElseIf i = 8 Then
                    uio9 = (data_row("sname"))
                ElseIf i = 9 Then
                    uio10 = (data_row("sname"))
                ElseIf i = 10 Then
                    uio11 = (data_row("sname"))
                ElseIf i = 11 Then
                    uio12 = (data_row("sname"))
                ElseIf i = 12 Then
                    uio13 = (data_row("sname"))
                ElseIf i = 13 Then
                    uio14 = (data_row("sname"))
                ElseIf i = 14 Then
                    uio15 = (data_row("sname"))
                ElseIf i = 15 Then
                    uio16 = (data_row("sname"))
                ElseIf i = 16 Then
                    uio17 = (data_row("sname"))
                ElseIf i = 17 Then
                    uio18 = (data_row("sname"))
                ElseIf i = 18 Then
                    uio19 = (data_row("sname"))
                ElseIf i = 19 Then
                    uio20 = (data_row("sname"))

                ElseIf i = 20 Then
                    uio21 = (data_row("sname"))
                ElseIf i = 21 Then
                    uio22 = (data_row("sname"))
                ElseIf i = 22 Then
                    uio23 = (data_row("sname"))
                ElseIf i = 23 Then
                    uio24 = (data_row("sname"))
                ElseIf i = 24 Then
                    uio25 = (data_row("sname"))
                ElseIf i = 25 Then
                    uio26 = (data_row("sname"))

                ElseIf i = 26 Then
                    uio27 = (data_row("sname"))
                ElseIf i = 27 Then
                    uio28 = (data_row("sname"))
                ElseIf i = 28 Then
                    uio29 = (data_row("sname"))
                ElseIf i = 29 Then
                    uio30 = (data_row("sname"))
                End If
            Next

            insert_record_st("sthade", uio1, uio2, uio3, uio4, uio5, uio6, uio7, uio8, uio9, uio10, uio11, uio12, uio13, uio14, uio15, uio16, uio17, uio18, uio19, uio20, uio21, uio22, uio23, uio24, uio25, uio26, uio27, uio28, uio29, uio30)

        Catch ex As Exception
            ' Catches fill errors, name conversion errors and connection open failures from
            ' insert_record1 and insert_record_st. Those helpers show their own "Drarador 05"
            ' message only for failures after the connection is open.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1120")

        End Try
    End Sub
    ''' <summary>
    ''' Enter calls Label3_Click. Escape closes ListBox9 if it is visible, otherwise ListBox11, and
    ''' calls Label4_Click only when both are hidden, so with a list open it takes two Escapes to
    ''' reach Label4_Click.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            Label3_Click(sender, Nothing)
        End If
        If e.KeyChar = ChrW(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox11.Visible = True Then
                ListBox11.Visible = False
            Else
                Label4_Click(sender, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same Enter and Escape routing as TextBox1_KeyPress.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Label3_Click(sender, Nothing)
        End If
        If e.KeyChar = ChrW(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox11.Visible = True Then
                ListBox11.Visible = False
            Else
                Label4_Click(sender, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same Enter and Escape routing as TextBox1_KeyPress.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(13) Then
            Label3_Click(sender, Nothing)
        End If
        If e.KeyChar = ChrW(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox11.Visible = True Then
                ListBox11.Visible = False
            Else
                Label4_Click(sender, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' On leaving TextBox1, checks the trimmed text against entries with mchek = 1.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            If TextBox1.Text.Trim = "" Then
                Exit Sub
            End If
            Dim nnv As String = TextBox1.Text.Trim
            strSQL = "select * from treetable1 where mcom = @nnv AND mchek = 1 "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@nnv", nnv)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' Rows.Count - 1 = 0 means exactly one entry equals the text, and then nothing more
            ' happens. With zero matches (-1) or with several, TextBox1_TextChanged runs again and
            ' opens another Form70 with the same text.
            If (data_set.Tables(0).Rows.Count() - 1) = 0 Then
                Exit Sub
            Else
                TextBox1_TextChanged(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1089")
        End Try
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If nfz = 0 Then
            Try
                ' Text in TextBox1 disables TextBox3 and Label22 so only one lookup is in use at a
                ' time. Clearing TextBox1 turns them back on.
                If TextBox1.Text.Trim <> "" Then
                    TextBox3.Enabled = False
                    Label22.Enabled = False
                Else
                    TextBox3.Enabled = True
                    Label22.Enabled = True
                End If
                ' Every change that leaves non-empty text sets mt_f to the trimmed text and mt_fa
                ' to 1, then creates and shows a new Form70, so typing "abc" opens three of them.
                If Not TextBox1.Text.Trim = "" Then
                    mt_f = TextBox1.Text.Trim
                    mt_fa = 1
                    Dim UserInfoLS As New Form70
                    UserInfoLS.Show()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1074")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' On leaving TextBox3, completes the partial text from entries with mchek 2 or 3.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Try
            If TextBox3.Text.Trim = "" Then
                Exit Sub
            End If
            ListBox9.Items.Clear()
            Dim nnv As String = TextBox3.Text.Trim
            ' AND binds tighter than OR, so this reads (contains and mchek = 2) or (contains and
            ' mchek = 3). For "ab", both "cab" and "abx" match. Rows are sorted by mname, but the
            ' list shows mcom.
            strSQL = "select * from treetable1 where mcom like '%' + @nnv + '%' and mchek = 2 or mcom like '%' + @nnv + '%' and mchek = 3 order by mname asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@nnv", nnv)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim io As Integer = data_set.Tables(0).Rows.Count() - 1
            ' With no match, focus goes back to TextBox3 and its text is selected so the next
            ' keystroke replaces it.
            If io < 0 Then
                If TextBox3.Text.Trim = "" Then
                    ListBox9.Visible = False
                    Exit Sub
                Else
                    TextBox3.Focus()
                    TextBox3.SelectAll()
                End If
            ElseIf io = 0 Then
                ' Setting the text fires TextBox3_TextChanged, which queries again, shows ListBox9
                ' with this one entry and focuses TextBox3. The hide and the ComboBoxEx1 focus
                ' after it must come later to undo those effects.
                data_row = data_set.Tables(0).Rows(io)
                TextBox3.Text = data_row("mcom")
                ListBox9.Visible = False
                ComboBoxEx1.Focus()
            ElseIf io > 0 Then
                ' With several matches, focusing the list fires ListBox9_Enter, which selects the
                ' first item.
                ListBox9.Visible = True
                ListBox9.BringToFront()
                For n As Integer = 0 To io
                    data_row = data_set.Tables(0).Rows(n)
                    ListBox9.Items.Add(data_row("mcom"))
                Next
                ListBox9.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1128")
        End Try
    End Sub
    ''' <summary>
    ''' Runs a fresh contains search on every edit to TextBox3 and keeps ListBox9 in step as a
    ''' dropdown.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Dim IO36 As New DataSet
        If TextBox3.Text.Trim <> "" Then

            ' Clearing TextBox1 fires TextBox1_TextChanged with empty text, which turns TextBox3
            ' and Label22 back on when nfz is 0.
            Label2.Enabled = False
            TextBox1.Enabled = False
            TextBox1.Text = ""

        Else
            Label2.Enabled = True
            TextBox1.Enabled = True

        End If
        ' The query also runs for empty text. Then '%' + '' + '%' becomes '%%', which matches
        ' every non-null mcom, so clearing the box lists all mchek 2 and 3 entries.
        Dim nnv As String = TextBox3.Text.Trim
        ListBox9.Items.Clear()
        Dim strSQL As String = "select * from treetable1 where mcom like '%' + @nnv + '%' and mchek = 2 or mcom like '%' + @nnv + '%' and mchek = 3 order by mname asc"
        Try
            Dim DataAdapter = New SqlDataAdapter(strSQL, CSUD)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@nnv", nnv)
            IO36 = New DataSet
            DataAdapter.Fill(IO36)
            Dim io As Integer = IO36.Tables(0).Rows.Count - 1
            If io < 0 Then
                ListBox9.Visible = False
            ElseIf io = 0 Then
                ' Only row 0 exists here, so this read works only when kk is 0. Any other value
                ' throws and ends at the A1125 message. Unlike the Leave handler, a single match
                ' is shown in the list and not copied into the box.
                data_row = IO36.Tables(0).Rows(kk)
                ListBox9.Items.Add(data_row("mcom"))
                ListBox9.Visible = True
                ListBox9.BringToFront()
            ElseIf io > 0 Then
                For i = 0 To io
                    data_row = IO36.Tables(0).Rows(i)
                    ListBox9.Items.Add(data_row("mcom"))
                Next
                ListBox9.Visible = True
                ListBox9.BringToFront()
            End If
            ' Puts focus back on TextBox3 with the caret at the end so typing continues where it
            ' was. Because this also runs when the Leave handler or the list sets the text, those
            ' callers change focus only afterwards.
            TextBox3.Focus()
            TextBox3.SelectionStart = TextBox3.Text.Length
            TextBox3.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1125")
        End Try
    End Sub
    Private Sub ListBox9_DoubleClick(sender As Object, e As EventArgs) Handles ListBox9.DoubleClick
        ' Copying the selection fires TextBox3_TextChanged, which shows ListBox9 again, so the
        ' list is hidden after the assignment. With nothing selected, SelectedItem is Nothing and
        ' TextBox3 becomes empty.
        TextBox3.Text = ListBox9.SelectedItem
        ListBox9.Visible = False
    End Sub
    ''' <summary>
    ''' On gaining focus the list selects its first item so Enter picks it at once. If that is the
    ''' only item, it is copied into TextBox3 right away and the list closes.
    ''' </summary>
    Private Sub ListBox9_Enter(sender As Object, e As EventArgs) Handles ListBox9.Enter
        If ListBox9.Items.Count >= 1 Then
            ListBox9.SetSelected(0, True)
            If ListBox9.Items.Count = 1 Then
                ListBox9.SetSelected(0, True)
                TextBox3.Text = ListBox9.SelectedItem
                ListBox9.Visible = False
            End If
        End If
    End Sub
    Private Sub ListBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox9.KeyPress
        ' Enter does what a double-click does. Escape only closes the list and leaves TextBox3 as
        ' it is.
        If e.KeyChar = ChrW(13) Then
            ListBox9_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            ListBox9.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Opens Form70 with TextBox1's trimmed text even when it is blank, unlike
    ''' TextBox1_TextChanged. Label2 is disabled while TextBox3 holds text.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Try
            mt_f = TextBox1.Text.Trim
            mt_fa = 1

            Dim UserInfoLS As New Form70
            UserInfoLS.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists every entry with mchek 2 or 3 ordered by mfraction, whatever TextBox3 holds. ListBox9
    ''' is shown even when no rows come back, because io = -1 skips the loop.
    ''' </summary>
    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        Try
            ListBox9.Items.Clear()
            Dim nnv As String = TextBox3.Text.Trim
            strSQL = "select * from treetable1 where mchek = 2 or mchek = 3 order by mfraction asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim io As Integer = data_set.Tables(0).Rows.Count() - 1
            ListBox9.Visible = True
            ListBox9.BringToFront()
            For n As Integer = 0 To io
                data_row = data_set.Tables(0).Rows(n)
                ListBox9.Items.Add(data_row("mcom"))
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1129")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 25 positional values through CSUD with no column list, so table_name must take
    ''' exactly 25 values in its column order.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "insert into " & table_name _
                                & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16" _
                                & ",@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25)"

        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25}
        For n As Integer = 0 To values.Length - 1
            ' The value at index n binds to @t(n+1), so t1 becomes @t1. A Nothing argument is sent
            ' as an empty string, never as NULL.
            cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        Try
            ' Opening inside Try means a connection failure also shows the "Drarador 05" message,
            ' and Finally closes the connection on every path.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like insert_record but takes 33 values and uses the CSQD connection string.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim strSQL As String = "insert into " & table_name _
                                & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16" _
                                & ",@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30" _
                                & ",@t31,@t32,@t33)"
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        For n As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts nine positional values through CSQD. store1 uses it to write one row of store names
    ''' into tdebt.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        ' The connection opens before the Try. If opening fails, the error skips the "Drarador 05"
        ' message and the Finally, and reaches the caller; store1 reports it as A1120.
        oCmd.Connection.Open()
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            cmd.CommandText = "insert into " & table_name _
                                & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For n As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts thirty positional values through CSQD. store1 uses it for the sthade row, with empty
    ''' strings for the slots that have no store.
    ''' </summary>
    Public Sub insert_record_st(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        ' As in insert_record1, an open failure here reaches the caller instead of the "Drarador 05"
        ' message.
        oCmd.Connection.Open()
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            cmd.CommandText = "insert into " & table_name _
                                & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
            For n As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets place1 to t1 on every row whose material equals t2. If no row matches, nothing changes
    ''' and no error is raised. Nothing becomes an empty string, so a Nothing t2 updates the rows
    ''' whose material is empty.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "update " & table_name _
                                & " set " _
                                & "place1" & " = @t1 " _
                                & "where material" & " = @t2"

        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
