' Lets the user pick an entry from treetable and add it to tot_sho. ListBox1 shows the acom values
' of rows whose cchek is not 2, narrowed by the text in TextBox1 and by an aprim value chosen
' through TextBox2. TextBox2 looks up candidates among rows whose cchek is 2 and offers them in
' ListBox2. Choosing an entry in ListBox1, by double-click or through Label13, inserts it into
' tot_sho with the next tot4 number and closes the form. All handlers reuse the same form-level
' adapter, data set, row and query fields, and each handler replaces them before it reads them.
Imports System.Data
Imports System.Data.SqlClient
Public Class Form64
    ''' <summary>
    ''' Every handler builds a fresh adapter and DataSet for its query and reads only Tables(0).
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set3 As New DataSet
    Dim data_row3 As DataRow
    ''' <summary>
    ''' er holds the next tot4 value as text. te2 holds either the aprim filter or the lookup text,
    ''' depending on the handler.
    ''' </summary>
    Dim query3, te1, te2, nam, Name3, er As String
    ''' <summary>
    ''' kk3 is the index of the last fetched row, so -1 means the query returned nothing.
    ''' </summary>
    Dim kk3, i As Integer
    Private Sub Form64_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Rows with cchek = 2 are left out here. Those same rows are the ones offered in
            ' ListBox2 as aprim choices.
            query3 = "select * from treetable where cchek <> 2 order by aname asc"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ListBox1.Items.Clear()
            If kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    nam = data_row3("acom")
                    ListBox1.Items.Add(nam)
                Next
                ' The first item is selected only when rows exist, because SetSelected(0) on an
                ' empty list would throw.
                ListBox1.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1622")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' When the trimmed text is empty nothing is queried, so clearing TextBox1 leaves the last
        ' filtered list in place.
        If TextBox1.Text.Trim <> "" Then
            te1 = TextBox1.Text.Trim
            te2 = TextBox2.Text.Trim
            ' Without an aprim value only the contains-match on acom applies. With one, aprim must
            ' also equal TextBox2's trimmed text exactly.
            If te2 = "" Then
                query3 = "select * from treetable where acom like @te1 AND cchek <> 2  order by aname asc"
            Else
                query3 = "select * from treetable where acom like @te1 AND cchek <> 2 and aprim = @te2 order by aname asc"
            End If
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            ' Wrapping the text in % makes LIKE a contains-match; for example, typing ab matches
            ' acom values abc and xaby.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@te1", "%" + te1 + "%")
            ' @te2 is supplied in both cases, and the first query simply does not reference it.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@te2", te2)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ListBox1.Items.Clear()
            If kk3 >= 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    nam = data_row3("acom")
                    ListBox1.Items.Add(nam)

                Next
                ListBox1.SetSelected(0, True)
            End If
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' The picture box runs the same lookup as leaving TextBox2.
        TextBox2_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Looks up rows with cchek = 2 whose acom contains TextBox2's text and branches on kk3. With
    ''' no match, every cchek = 2 row is reloaded into ListBox2 for picking. With exactly one match
    ''' (kk3 = 0), its acom is written back into TextBox2 and the list is hidden. With several
    ''' matches, they are listed in ListBox2 and the list gets focus.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        ListBox2.Items.Clear()
        te2 = TextBox2.Text.Trim
        query3 = "select * from treetable where acom like @te2 AND cchek = 2 order by fraction asc"
        Try
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@te2", "%" + te2 + "%")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                ' An empty te2 turns the pattern into %%, which matches every non-null acom.
                te2 = ""
                query3 = "select * from treetable where acom like @te2 AND cchek = 2 order by fraction asc"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@te2", "%" + te2 + "%")
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row3("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.Focus()
            ElseIf kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                TextBox2.Text = data_row3("acom")
                ListBox2.Visible = False
            ElseIf kk3 > 0 Then
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row3("acom"))
                    ListBox2.Visible = True
                    ListBox2.Focus()
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        ' Confirms the aprim choice and refills ListBox1 with rows whose aprim equals it. These
        ' rows are ordered by fraction rather than aname, and no TextBox1 filter is applied.
        Dim nn2 As String = ListBox2.SelectedItem
        TextBox2.Text = nn2
        ListBox2.Visible = False
        te1 = TextBox1.Text.Trim
        te2 = TextBox2.Text.Trim
        query3 = "select * from treetable where aprim = @te2 AND cchek <> 2  order by fraction asc"
        data_adapter3 = New SqlDataAdapter(query3, CSUD)
        data_adapter3.SelectCommand.Parameters.AddWithValue("@te2", te2)
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        kk3 = data_set3.Tables(0).Rows.Count - 1
        ListBox1.Items.Clear()
        If kk3 >= 0 Then
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                nam = data_row3("acom")
                ListBox1.Items.Add(nam)
            Next
            ListBox1.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' A single candidate is taken as soon as the list gets focus, so the user need not pick
        ' it.
        If ListBox2.Items.Count = 1 Then
            ListBox2.SetSelected(0, True)
            TextBox2.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Esc (27) only hides the list, while Enter (13) confirms the selection the same way a
        ' double-click does.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
        End If
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub Label17_Click(sender As Object, e As EventArgs) Handles Label17.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Clears the aprim choice. ListBox1 is not requeried, so it keeps its current contents
        ' until TextBox1 changes.
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        TextBox2.Text = ""
    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click
        ' Does nothing when no entry is selected.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Name3 = ListBox1.SelectedItem

        query3 = "select * from tot_sho order by tot4"
        data_adapter3 = New SqlDataAdapter(query3, CSUD)
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        kk3 = data_set3.Tables(0).Rows.Count - 1
        ' The next tot4 is one more than the tot4 of the last row in tot4 order, or 100 when
        ' tot_sho is empty; for example, a last tot4 of 104 gives er = 105. Because er is a
        ' String, er + 1 converts the text to a number before adding.
        If kk3 = -1 Then
            er = 100
        ElseIf kk3 >= 0 Then
            data_row3 = data_set3.Tables(0).Rows(kk3)
            er = data_row3("tot4")
            er = er + 1
        End If

        ' The two zeros arrive as the string "0", because Insert_record3 takes String parameters.
        Insert_record3("tot_sho", Name3, 0, 0, er)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Inserts four values positionally into table_name, so they must line up with that table's
    ''' column order. The table name is concatenated into the SQL, while the values go in as
    ''' parameters, and a Nothing value is sent as an empty string. Errors are shown in a message
    ''' box, and the connection is closed in Finally whether or not the insert succeeded.
    ''' </summary>
    Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' myCommand runs on the connection created for oCmd, so opening and closing
        ' oCmd.Connection is what governs it.
        Dim myCommand As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            myCommand.CommandText = "insert into " & table_name & " values (@t1, @t2, @t3, @t4)"
            myCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            myCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            myCommand.Parameters.AddWithValue("@t3", If(t3, ""))
            myCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as Label13_Click: double-clicking an entry adds it to tot_sho with the next
    ''' tot4 and closes the form.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Name3 = ListBox1.SelectedItem

        query3 = "select * from tot_sho order by tot4"
        data_adapter3 = New SqlDataAdapter(query3, CSUD)
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        kk3 = data_set3.Tables(0).Rows.Count - 1
        If kk3 = -1 Then
            er = 100
        ElseIf kk3 >= 0 Then
            data_row3 = data_set3.Tables(0).Rows(kk3)
            er = data_row3("tot4")
            er = er + 1
        End If

        Insert_record3("tot_sho", Name3, 0, 0, er)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hovering underlines the label; Label18's MouseMove handler removes the underline again.
    ''' </summary>
    Private Sub Label13_MouseMove(sender As Object, e As MouseEventArgs) Handles Label13.MouseMove
        Label13.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label17_MouseMove(sender As Object, e As MouseEventArgs) Handles Label17.MouseMove
        Label17.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Moving over Label18 restores plain bold on Label13 and Label17, undoing their hover
    ''' underline.
    ''' </summary>
    Private Sub Label18_MouseMove(sender As Object, e As MouseEventArgs) Handles Label18.MouseMove
        Label13.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label17.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
