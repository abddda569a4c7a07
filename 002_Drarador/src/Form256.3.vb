' Edits stored lines in drarador50, looks up photos, and opens linked documents. Typing in
' TextBox1 searches taa03 values, first for an exact match and then by substring, and shows the
' distinct matches in ListBox2. Picking a match fills the header fields from the newest row for
' that item. updatee rewrites every line of request t1 inside one transaction that is shared
' through the sqlTrans field, and insert_record1 reports a failed row through rec_insert_failed.
' Form256_Load fills the combo lists, then either loads the request held in the shared variable
' number or calls ToolStripButton1_Click.
#Region "Imports"
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports System.Management
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports JbsaPrintDataGridView

#End Region

Partial Public Class Form256
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While set, delet_record1 and insert_record1 run on this transaction's connection.
    ''' </summary>
    Dim sqlTrans As SqlTransaction
    ''' <summary>
    ''' Reset to False at the start of each insert_record1 call and set True when its insert throws.
    ''' updatee reads it after every row to stop the loop and to choose rollback over commit.
    ''' </summary>
    Dim rec_insert_failed As Boolean

    ''' <summary>
    ''' Runs on every keystroke. An exact taa03 match keeps the list hidden, because the text
    ''' already names a stored item; otherwise a substring search fills ListBox2. The query orders
    ''' by taa03, so equal values sit in adjacent rows, and comparing each row with the previous one
    ''' (last1) is enough to drop repeats.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim word As String
            Dim conu As String

            Dim last1 As String

            word = TextBox1.Text.Trim()

            ListBox2.Items.Clear()

            ' After Trim an empty text has nothing to search; word.Length < 1 is the same case as
            ' "".
            If word = "" Or word.Length < 1 Then
                ListBox2.Visible = False
                Exit Sub
            End If

            ' kk2 is the row count minus one, so kk2 >= 0 means at least one exact match exists.
            strSQL2 = "select * from drarador50 where taa03 = @word order by taa03 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@word", word)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                ListBox2.Visible = False
                Exit Sub
            Else
                ' The wildcards are joined in SQL so @word stays a plain value; for example, "ab"
                ' matches "xaby".
                strSQL2 = "select * from drarador50 where taa03 like '%' + @word + '%' order by taa03 asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@word", word)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' With no substring match, the list hides and the caret goes back to the end of
                ' the text so typing goes on.
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                    ListBox2.Visible = False
                    Exit Sub
                ElseIf kk2 >= 0 Then
                    ' Example: rows "a1", "a1", "b2" give the items "a1" and "b2", because the
                    ' second "a1" equals last1 and is skipped.
                    For i2 As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i2)
                        If i2 = 0 Then
                            conu = data_row2("taa03")
                            last1 = conu
                            ListBox2.Items.Add(conu)
                        Else
                            conu = data_row2("taa03")
                            If conu = last1 Then
                            Else
                                last1 = conu
                                ListBox2.Items.Add(conu)
                            End If
                        End If
                    Next
                End If
                If ListBox2.Items.Count > 0 Then
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                Else
                    ListBox2.Visible = False
                    ListBox2.BringToFront()
                End If
            End If

            ' Focus returns to TextBox1 with the caret at the end, so showing ListBox2 never takes
            ' keystrokes away while the user types.
            TextBox1.Focus()
            TextBox1.SelectionStart = TextBox1.Text.Length
            TextBox1.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5565")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the exact and substring lookup when the box is left, and acts on the result. An
    ''' exact match leaves the text alone. A single substring match replaces the text with the full
    ''' taa03 value, fills the header fields and starts editing the grid. Several matches show the
    ''' distinct list and give it focus so the user can choose.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave

        Try
            Dim word As String
            Dim conu As String
            Dim last1 As String

            ListBox2.Items.Clear()

            word = TextBox1.Text.Trim()

            If word = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from drarador50 where taa03 = @word order by taa03 asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@word", word)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ListBox2.Visible = False
                Exit Sub
            Else
                strSQL5 = "select * from drarador50 where taa03 like '%' + @word + '%' order by taa03 asc"
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@word", word)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 < 0 Then
                    ListBox2.Visible = False
                    Exit Sub

                ElseIf kk5 = 0 Then
                    ' kk5 = 0 means exactly one row, and its index is 0.
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    TextBox1.Text = data_row5("taa03")
                    ' top 1 with taa01 DESC picks the row with the largest taa01 for the item, so
                    ' the fields show its latest stored line.
                    strSQL2 = "select top 1 * from drarador50 where taa03 = @taa03 order by taa01 DESC"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@taa03", TextBox1.Text)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' A DBNull in any of these columns cannot be converted to text, so the
                    ' assignment throws and the Catch shows the message.
                    If kk2 >= 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ComboBox21.Text = data_row2("taa02")
                        ComboBox1.Text = data_row2("taa04")

                        ComboBox2.Text = data_row2("taa29")
                        ComboBox4.Text = data_row2("taa32")
                        ComboBox3.Text = data_row2("taa05")
                        TextBox4.Text = data_row2("taa06")
                    End If
                    DataGridView1.Select()


                    DataGridView1.Focus()
                    ' Needs at least one grid row; Column1 of row 0 opens for editing so item
                    ' entry can continue there.
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.BeginEdit(True)

                    Exit Sub
                ElseIf kk5 > 0 Then
                    For i5 As Integer = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(i5)
                        If i5 = 0 Then
                            conu = data_row5("taa03")
                            last1 = conu
                            ListBox2.Items.Add(conu)

                        Else
                            conu = data_row5("taa03")
                            If conu = last1 Then
                            Else
                                last1 = conu
                                ListBox2.Items.Add(conu)
                            End If
                        End If
                    Next
                    ' Focus moves to the list here, unlike in TextChanged, so ListBox2_Enter runs
                    ' and preselects the first item.
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5567")

        End Try
    End Sub

    ''' <summary>
    ''' Enter (13) moves focus into the suggestion list. Esc (27) clears the text, which also fires
    ''' TextChanged, and hides the list.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            TextBox1.Text = ""
            ListBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen item into TextBox1 and fills the header fields from the newest row for it,
    ''' using the same top-1 query as TextBox1_Leave. Setting TextBox1.Text fires TextChanged, which
    ''' finds the exact match and keeps the list hidden.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick

        Try
            TextBox1.Text = ListBox2.SelectedItem
            ListBox2.Visible = False

            strSQL1 = "select top 1 * from drarador50 where taa03 = @taa03 order by taa01 DESC"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", TextBox1.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ComboBox21.Text = data_row1("taa02")
                ComboBox1.Text = data_row1("taa04")
                ComboBox2.Text = data_row1("taa29")
                ComboBox4.Text = data_row1("taa32")
                ComboBox3.Text = data_row1("taa05")
                TextBox4.Text = data_row1("taa06")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5566")
        End Try

    End Sub

    ''' <summary>
    ''' Preselects the first item on focus so Enter can confirm it at once. With exactly one item,
    ''' the choice is made immediately: the list hides, the item goes into TextBox1, and the header
    ''' fields are filled as in ListBox2_DoubleClick.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        Try
            If ListBox2.Items.Count >= 1 Then ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then ListBox2.SetSelected(0, True)

            If ListBox2.Items.Count = 1 Then
                ListBox2.Visible = False
                TextBox1.Text = ListBox2.SelectedItem
                strSQL1 = "select top 1 * from drarador50 where taa03 = @taa03 order by taa01 DESC"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", TextBox1.Text)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ComboBox21.Text = data_row1("taa02")
                    ComboBox1.Text = data_row1("taa04")

                    ComboBox2.Text = data_row1("taa29")
                    ComboBox4.Text = data_row1("taa32")
                    ComboBox3.Text = data_row1("taa05")
                    TextBox4.Text = data_row1("taa06")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5566")
        End Try

    End Sub

    ''' <summary>
    ''' Enter (13) confirms the selected item through the double-click path. Esc (27) hides the list
    ''' and returns to TextBox1 with its text selected, so it can be typed over.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If Asc(e.KeyChar) = 13 Then ListBox2_DoubleClick(sender, e)
        If Asc(e.KeyChar) = 27 Then
            ListBox2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Leaves one image as the single row of hamzaphp. The table is emptied first. Then the hamzaph
    ''' photo stored under r_photo is used when exactly one row matches, and the file wph.jpg under
    ''' pp1 is used otherwise. The image shown in PictureBox1 is then encoded again and inserted.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            ' If(r_photo, "") turns a Nothing argument into an empty string, so the parameter
            ' still carries a value.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kkh4 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' kkh4 = 0 means exactly one row; both zero rows and several rows fall through to the
            ' file.
            If kkh4 = 0 Then
                Dim bytes As Byte() = DirectCast(data_set4.Tables(0).Rows(kkh4)("photo"), Byte())
                Dim ms As New MemoryStream(bytes)
                PictureBox1.Image = Image.FromStream(ms)
            Else
                Dim oldImg As Image = PictureBox1.Image
                ' The file's bytes are read into a MemoryStream, so the image is built from memory
                ' and the file itself is not held open by it.
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
                If oldImg IsNot Nothing Then oldImg.Dispose()
            End If

            Dim ms1 As New MemoryStream
            ' RawFormat keeps the image's own encoding, so a JPEG is stored as JPEG.
            PictureBox1.Image.Save(ms1, PictureBox1.Image.RawFormat)
            Dim img1() As Byte = ms1.ToArray()
            ms1.Close()
            Dim con1 As New SqlConnection(CSUD)
            Dim cmd1 As SqlCommand
            Dim sql1 As String
            Dim insert As SqlCommand
            cmd1 = New SqlCommand()
            sql1 = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            insert = New SqlCommand(sql1, con1)
            ' Binding the parameter as SqlDbType.Image sends the byte array as binary data.
            insert.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = img1
            ' The inner Finally closes the connection even when the insert throws; the outer Catch
            ' then shows the message.
            Try
                con1.Open()
                insert.ExecuteNonQuery()
            Finally
                con1.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2871")
        End Try
    End Sub

    ''' <summary>
    ''' RadioButton2 checked enables Panel4, and RadioButton1 or RadioButton3 checked disables it.
    ''' Each handler's Else branch also runs when its button becomes unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            Panel4.Enabled = False
        Else
            Panel4.Enabled = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            Panel4.Enabled = True
        Else
            Panel4.Enabled = False
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            Panel4.Enabled = False
        Else
            Panel4.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Opens the document whose number is in TextBox3. ComboBox5's text selects Form120, Form6 or
    ''' Form115, and any other text does nothing. The number is passed through the shared variable
    ''' number, which is set before the form is created, the same way Form256_Load below reads and
    ''' then clears it.
    ''' </summary>
    Private Sub ButtonX10_Click(sender As Object, e As EventArgs) Handles ButtonX10.Click
        Try
            If TextBox3.Text.Trim() <> "" Then
                If ComboBox5.Text = "سند قيد" Then
                    ' Val reads the leading digits: "12a" gives 12, and text with no leading
                    ' digits gives 0.
                    number = Val(TextBox3.Text.Trim())
                    Dim d1 As New Form120
                    d1.Show()
                ElseIf ComboBox5.Text = "سند دفع" Then
                    number = Val(TextBox3.Text.Trim())
                    Dim d1 As New Form6
                    d1.Show()
                ElseIf ComboBox5.Text = "فاتورة مشتريات" Then
                    number = Val(TextBox3.Text.Trim())
                    Dim d1 As New Form115
                    d1.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5620")
        End Try
    End Sub

    ''' <summary>
    ''' Same as ButtonX10_Click, but for the second reference held in TextBox6 and ComboBox6.
    ''' </summary>
    Private Sub ButtonX11_Click(sender As Object, e As EventArgs) Handles ButtonX11.Click
        Try
            If TextBox6.Text.Trim() <> "" Then
                If ComboBox6.Text = "سند قيد" Then
                    number = Val(TextBox6.Text.Trim())
                    Dim d1 As New Form120
                    d1.Show()
                ElseIf ComboBox6.Text = "سند دفع" Then
                    number = Val(TextBox6.Text.Trim())
                    Dim d1 As New Form6
                    d1.Show()
                ElseIf ComboBox6.Text = "فاتورة مشتريات" Then
                    number = Val(TextBox6.Text.Trim())
                    Dim d1 As New Form115
                    d1.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5620")
        End Try
    End Sub

    ''' <summary>
    ''' The taxable purchase type shows Column5 to Column7 and the tax labels and narrows Column1 to
    ''' 300. Any other type hides them and widens Column1 to 500. Label104 switches between the
    ''' before-tax caption and the plain total caption.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try
            If ComboBox4.Text = "مشتريات ضريبية" Then
                Column1.Width = 300
                Column5.Visible = True
                Column6.Visible = True
                Column7.Visible = True
                Label104.Text = "المجموع قبل الضريبة"
                Label32.Visible = True
                Label106.Visible = True
                Label25.Visible = True
                Label7.Visible = True
            Else
                Column1.Width = 500
                Column5.Visible = False
                Column6.Visible = False
                Column7.Visible = False
                Label104.Text = "المجموع"
                Label32.Visible = False
                Label106.Visible = False
                Label25.Visible = False
                Label7.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5576")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes all rows of the named table on its own connection, outside any transaction.
    ''' table_name is joined into the statement text because a table name cannot be a parameter. An
    ''' error from the delete is shown here and not passed on, but a failure to open the connection
    ''' goes to the caller.
    ''' </summary>
    Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim vSQL As String

        vSQL = "delete from " & table_name
        Dim vCmd As New SqlCommand(vSQL, oCmd.Connection)

        Try
            vCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record1(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim vCmd As New SqlCommand("", oCmd.Connection)

        ' Clearing the flag on each call keeps a failure from an earlier call from stopping a
        ' later save.
        rec_insert_failed = False
        Try
            If sqlTrans IsNot Nothing Then
                vCmd.Connection = sqlTrans.Connection
                vCmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If

            ' values(k) binds to @t(k+1), so t1 becomes @t1 and t50 becomes @t50; Nothing is sent
            ' as "".
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names(49) As String
            For k As Integer = 0 To 49
                names(k) = "@t" & (k + 1)
                vCmd.Parameters.AddWithValue(names(k), If(values(k), ""))
            Next
            vCmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            vCmd.ExecuteNonQuery()

        Catch ex As Exception
            rec_insert_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5555")
            Exit Sub
        Finally
            ' In the transaction case oCmd.Connection was never opened, so this Close leaves the
            ' transaction's connection open for the caller.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    ''' <summary>
    ''' Saves request t1 by replacing its stored lines with the grid rows inside one transaction.
    ''' The header values repeat on every row, and the grid cells vary per row. A failed row is
    ''' reported by insert_record1's own message and ends the save without the success message; any
    ''' other error ends in a single message with code A5553.
    ''' </summary>
    Sub updatee(t1 As Integer)

        Try

            Dim cn As New SqlConnection(CSUD)
            cn.Open()
            ' The transaction is kept in the sqlTrans field, not in a local, because the helper
            ' methods read the field. Finally clears it, so later calls outside updatee use their
            ' own connections.
            sqlTrans = cn.BeginTransaction()
            Try
                ' Every stored line of request t1 is deleted, and each grid row is then inserted again
                ' as a new line, all in one transaction: a failed insert keeps the stored lines.
                delet_record1("drarador50", "taa01", t1)

                Lap_datagridveiw1()


                For no1 As Integer = ("0") To cr11
                    ' hdh is 1 for grid row 0 and 0 for all other rows, and it is stored as the
                    ' 38th value.
                    If no1 = 0 Then
                        hdh = 1
                    Else
                        hdh = 0
                    End If

                    ' Position n fills column taa n. For example, ComboBox2 is the 29th value and
                    ' the lookups above read it back from taa29; t1 is first, so it becomes taa01.
                    ' Numbers such as t1, hdh and the Val result are passed as text.
                    insert_record1("drarador50",
                              t1,
                              ComboBox21.Text,
                               TextBox1.Text.Trim(),
                               ComboBox1.Text,
                               ComboBox3.Text.Trim(),
                               TextBox4.Text.Trim(),
                               TextBox2.Text.Trim(),
                               TextBox8.Text.Trim(),
                               ComboBox19.Text,
                                DataGridView1.Rows(no1).Cells("Column1").Value,
                                 DataGridView1.Rows(no1).Cells("Column2").Value,
                                 DataGridView1.Rows(no1).Cells("Column3").Value,
                                 DataGridView1.Rows(no1).Cells("Column4").Value,
                                 DataGridView1.Rows(no1).Cells("Column5").Value,
                                 DataGridView1.Rows(no1).Cells("Column6").Value,
                               DataGridView1.Rows(no1).Cells("Column7").Value,
                               Label26.Text,
                               Label25.Text,
                               Label7.Text,
                               TextBox10.Text.Trim(),
                               TextBox5.Text.Trim(),
                               TextBox11.Text.Trim(),
                               TextBox12.Text.Trim(),
                               TextBox13.Text.Trim(),
                               TextBox14.Text.Trim(),
                               ToolStripComboBox2.Text,
                               ToolStripComboBox4.Text,
                             dtt1, ComboBox2.Text,
                                  ToolStripLabel4.Text,
                                           user_name,
                                           ComboBox4.Text.Trim(),
                                           chh12,
                                           "",
                                           ComboBox5.Text,
                                           TextBox3.Text.Trim(),
                                           Val(Label18.Text),
                                           hdh,
                                           ComboBox6.Text,
                                           TextBox6.Text.Trim(), "", "", "", "", "", "", "", "", "", "")

                    ' Stops at the first failed row; the rows after it are not tried.
                    If rec_insert_failed Then Exit For
                Next
                ' insert_record1 reports failure through the flag, not an exception, so the flag
                ' chooses between rollback and commit. An exception from delet_record1 or a grid
                ' read goes to the Catch instead.
                If rec_insert_failed Then sqlTrans.Rollback() Else sqlTrans.Commit()
            Catch
                sqlTrans.Rollback()
                ' Rethrowing after the rollback hands the error to the outer Catch, which shows it
                ' with code A5553.
                Throw
            Finally
                sqlTrans = Nothing
                cn.Close()
            End Try
            ' After a rollback the user has already seen the insert message, so the
            ' ToolStripLabel9 update and the success message are skipped.
            If rec_insert_failed Then Exit Sub
            ToolStripLabel9.Text = user_name
            MsgBox("تم تعديل اذن الصرف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5553")
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the toolbar colours, then sets the title and which ToolStrip combo is visible from
    ''' close_lan ("1" or "3" gives one language, "2" the other). Next it fills ComboBox19 from
    ''' mklfa rows with mklfa8 = '1' and ComboBox2 with store names. Finally, a non-empty shared
    ''' number is loaded through lod_card, and an empty one leads to ToolStripButton1_Click.
    ''' </summary>
    Private Sub Form256_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            CenterToScreen()
            ToolStripLabel1.Text = comp_name
            If close_lan = "1" Or close_lan = "3" Then
                Me.Text = "اذن صرف مالي " & comp_name
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            Else
                If close_lan = "2" Then

                    Me.Text = "Payment Request " & comp_name

                    ToolStripComboBox2.Visible = False
                    ToolStripComboBox4.Visible = True
                End If
            End If

            Call ToolStripCombo2()

            strSQL1 = "select * from mklfa where mklfa8 ='1' order by mklfa2 asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()
            ' A blank entry is added once, before the first name, so the user can leave the field
            ' empty. When mklfa returns no rows the loop does not run and the list stays empty,
            ' with no blank entry.
            For i = "0" To kk20
                data_row20 = data_set20.Tables(0).Rows(i)

                If i = "0" Then ComboBox19.Items.Add("")
                ComboBox19.Items.Add(data_row20("mklfa2"))
            Next
            ComboBox19.Text = ""
            ' ComboBox2 lists the stores by name, as the invoice forms' Lode_comb2 fills it; the new
            ' request takes the first.
            strSQL1 = "select * from stores1 order by sdef asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox2.Items.Clear()
            For i = "0" To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row20("sname"))
            Next

            If number <> "" Then
                lod_card(number)
                ' number is cleared after loading, so a later form opening does not load the same
                ' request again.
                number = ""

            Else
                ToolStripButton1_Click(sender, e)
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5551")
            Exit Sub
        End Try
    End Sub
End Class
