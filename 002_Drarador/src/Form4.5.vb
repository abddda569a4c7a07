' Builds report rows for the current selection and previews them, and also supplies delete helpers
' and keyboard handlers for Form4. The toolbar click clears caltevik rows for tarkhname and reads
' the hamzatt header row for the current user. It then writes one caltevik row per matching
' drarador018 row, stages a picture in hamzaphp through r_print_photo, and opens Form76 with the
' report name held in lode_rep. The delete helpers join table and column names into the SQL text,
' pass the values as parameters and open a fresh connection through the shared oCmd field. CSUD
' and the data_adapter/data_set/kk fields are form-level state that these methods overwrite on
' each call.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the rows where both column pairs match. Null values are sent as empty strings. The
    ''' connection is opened inside Try, so an open failure shows a message box instead of reaching
    ''' the caller, and Finally closes it in either case.
    ''' </summary>
    Sub delet_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim sql As String
        sql = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4"
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim odCmd As New SqlCommand(sql, oCmd.Connection)
        odCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        odCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            odCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2865")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the report build inside one Try. Any failure, including a CStr on a DBNull column,
    ''' stops the build at that point, leaves rows already inserted in place and shows a message
    ''' box.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        Try
            Dim jj76 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim ii76 As Integer = DataGridView1.CurrentRow.Index
            Dim iid7 As Integer = CInt(ii76.ToString)
            Dim jjd7 As Integer = jj76 + 1

            lap_datagridveiw1()
            Dim Aa4 As String = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")

            ' Called with the same tarkhname that every insert below passes in the hamza40
            ' position, so this call and the inserts work on the same key value.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim max As Integer


            Dim tr1 As String = "فاتورة تكلفة"

            ' Looks up the header rows for this document label and the logged-in user. A null
            ' user_name is sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", tr1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 holds the last row index. One row gives 0, no rows give -1, and three rows give
            ' 2. Only the value 0 copies header fields below.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The caltevik rows are built only when use_kind is 0. Any other value skips straight
            ' to the picture and the preview.
            If use_kind = 0 Then
                Dim b6 As String
                b6 = ""
                b6 = bas63

                Dim b7 As Double
                If b6 = "" Then
                Else
                    b7 = CDbl(bas63)
                End If
                ' Every drarador018 row whose taa01 equals bba becomes one caltevik row. bba is
                ' placed directly in the SQL text rather than passed as a parameter.
                strSQL4 = "select * from drarador018 where taa01 = '" & bba & "'"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet()
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                max = kk4
                Dim iiid As Integer
                ' Runs from 0 to the last index. Two rows give max = 1 and two inserts. An empty
                ' result gives max = -1, so the loop body never runs.
                For iiid = 0 To max Step 1
                    data_row4 = data_set4.Tables(0).Rows(iiid)

                    ' The hamzatt values are copied only when exactly one header row matched. With
                    ' zero or several matches, every caltevik row gets blank header positions.
                    If kk3 = 0 Then
                        data_row = data_set3.Tables(0).Rows(kk3)

                        ' The argument position decides the caltevik column. tarkhname fills the
                        ' hamza40 slot, and the taa columns are passed out of numeric order (taa13
                        ' down to taa07, then taa05, taa04, taa25 down to taa14). taa02 and taa06
                        ' are never passed. Any reorder must follow Insert_record_caltevik's
                        ' parameter list.
                        Insert_record_caltevik("caltevik", CStr(data_row.Item("hamza1")), CStr(data_row.Item("hamza2")), CStr(data_row.Item("hamza3")), CStr(data_row.Item("hamza4")), CStr(data_row.Item("hamza5")), CStr(data_row.Item("hamza6")), CStr(data_row.Item("hamza7")), CStr(data_row.Item("hamza8")), CStr(data_row.Item("hamza9")), CStr(data_row.Item("hamza10")), CStr(data_row.Item("hamza11")), CStr(data_row.Item("hamza12")), CStr(data_row.Item("hamza13")), CStr(data_row.Item("hamza14")), CStr(data_row.Item("hamza15")), CStr(data_row.Item("hamza16")), CStr(data_row.Item("hamza17")), CStr(data_row.Item("hamza18")), CStr(data_row.Item("hamza19")), CStr(data_row.Item("hamza20")), CStr(data_row.Item("hamza21")), CStr(data_row.Item("hamza22")), CStr(data_row.Item("hamza23")), CStr(data_row.Item("hamza24")), CStr(data_row.Item("hamza25")), CStr(data_row.Item("hamza26")), CStr(data_row.Item("hamza27")), CStr(data_row.Item("hamza28")), CStr(data_row.Item("hamza29")), CStr(data_row.Item("hamza30")), CStr(data_row.Item("hamza31")), CStr(data_row.Item("hamza32")), CStr(data_row.Item("hamza33")), CStr(data_row.Item("hamza34")), CStr(data_row.Item("hamza35")), CStr(data_row.Item("hamza36")), CStr(data_row.Item("hamza37")), CStr(data_row.Item("hamza38")), CStr(data_row.Item("hamza39")), tarkhname, CStr(data_row.Item("hamza41")), CStr(data_row.Item("hamza42")), CStr(data_row.Item("hamza43")), CStr(data_row.Item("hamza44")), CStr(data_row.Item("hamza45")), CStr(data_row.Item("hamza46")), CStr(data_row.Item("hamza47")), CStr(data_row.Item("hamza48")), CStr(data_row.Item("hamza49")), CStr(data_row.Item("hamza50")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", CStr(data_row4.Item("taa01")), CStr(data_row4.Item("taa03")), CStr(data_row4.Item("taa13")), CStr(data_row4.Item("taa12")), CStr(data_row4.Item("taa11")), CStr(data_row4.Item("taa10")), CStr(data_row4.Item("taa09")), CStr(data_row4.Item("taa08")), CStr(data_row4.Item("taa07")), CStr(data_row4.Item("taa05")), CStr(data_row4.Item("taa04")), CStr(data_row4.Item("taa25")), CStr(data_row4.Item("taa24")), CStr(data_row4.Item("taa23")), CStr(data_row4.Item("taa22")), CStr(data_row4.Item("taa21")), CStr(data_row4.Item("taa20")), CStr(data_row4.Item("taa19")), CStr(data_row4.Item("taa18")), CStr(data_row4.Item("taa17")), CStr(data_row4.Item("taa16")), CStr(data_row4.Item("taa15")), CStr(data_row4.Item("taa14")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Else
                        ' Uses the same taa order as the branch above. Every header position is
                        ' blank except hamza40, which still receives tarkhname.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", CStr(data_row4.Item("taa01")), CStr(data_row4.Item("taa03")), CStr(data_row4.Item("taa13")), CStr(data_row4.Item("taa12")), CStr(data_row4.Item("taa11")), CStr(data_row4.Item("taa10")), CStr(data_row4.Item("taa09")), CStr(data_row4.Item("taa08")), CStr(data_row4.Item("taa07")), CStr(data_row4.Item("taa05")), CStr(data_row4.Item("taa04")), CStr(data_row4.Item("taa25")), CStr(data_row4.Item("taa24")), CStr(data_row4.Item("taa23")), CStr(data_row4.Item("taa22")), CStr(data_row4.Item("taa21")), CStr(data_row4.Item("taa20")), CStr(data_row4.Item("taa19")), CStr(data_row4.Item("taa18")), CStr(data_row4.Item("taa17")), CStr(data_row4.Item("taa16")), CStr(data_row4.Item("taa15")), CStr(data_row4.Item("taa14")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            End If


            ' Stages the picture for the same label used in the hamzatt lookup, before the preview
            ' form is created.
            r_print_photo(tr1)
            ' lode_rep is set before Form76 is created and cleared right after Show returns.
            ' Form76 therefore sees the report name only in code it runs while being constructed
            ' or first shown.
            lode_rep = "Report147.rdlc"
            Dim f76 As New Form76
            f76.Text = "معاينة فاتورة تكلفة"
            f76.Show()
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2870")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Deletes by a single column. Unlike delet_record5, the connection is opened before Try, so a
    ''' failure to open reaches the caller and the Finally does not run.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        Dim sql As String
        sql = "delete from " & table_name & " where " & t1 & " = @t2"
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim odCmd As New SqlCommand(sql, oCmd.Connection)
        odCmd.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            odCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2869")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the named table without any filter. The connection is opened outside
    ''' Try, as in delet_caltevik.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)

        Dim sql As String
        sql = "delete from " & table_name
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim odCmd As New SqlCommand(sql, oCmd.Connection)

        Try
            odCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Empties hamzaphp, picks an image, and writes it back as the only row inserted by this call.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")

            Dim i_photo As Integer

            query4 = "select * from hamzaph where txt = @txt "

            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))

            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            ' The stored photo is used only when exactly one hamzaph row matches. With no match or
            ' several matches, pp1 & "wph.jpg" is loaded from disk instead.
            i_photo = data_set4.Tables(0).Rows.Count - 1

            Dim oldImage As Image = Me.PictureBox1.Image
            If i_photo = 0 Then
                Dim rawData As Byte()
                rawData = DirectCast(data_set4.Tables(0).Rows(i_photo).Item("photo"), Byte())
                ' The stream is left open because Image.FromStream reads from it for as long as
                ' the image is in use.
                Dim inStream As New System.IO.MemoryStream(rawData)
                Me.PictureBox1.Image = Image.FromStream(inStream)
            Else
                Me.PictureBox1.Image = Image.FromStream(New System.IO.MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            ' The old image is disposed only after PictureBox1 holds the new one, so the control
            ' never points at a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()

            Dim ms1 As IO.MemoryStream = New IO.MemoryStream()
            ' Re-encodes the shown image in its own format. The bytes stored therefore come from
            ' the decoded image rather than from the original row or file.
            Me.PictureBox1.Image.Save(ms1, Me.PictureBox1.Image.RawFormat)

            Dim Pic() As Byte = ms1.ToArray()
            ms1.Close()

            Dim connection As SqlConnection = New SqlConnection(CSUD)

            Dim command1 As SqlCommand = New SqlCommand()

            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"

            Dim insertCmd As New SqlCommand(sql, connection)

            ' The Image type matches the column's binary data. Pic is the whole encoded picture.
            insertCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = Pic

            connection.Open()

            ' Finally closes the connection if the insert fails. The exception still reaches the
            ' outer Catch, which shows the message box.
            Try
                insertCmd.ExecuteNonQuery()
            Finally
                connection.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2871")
        Finally

        End Try
    End Sub

    Private Sub ListBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox11.KeyPress
        ' Enter runs the same handler as a double-click and passes the KeyPress arguments as the
        ' event arguments.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox11_DoubleClick(sender, e)
        End If
        ' Escape clears the search text, hides the list and returns focus to TextBox1 with its
        ' text selected.
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox1.Text = ""
            ListBox11.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Val reads the leading number and ignores what follows, and CInt rounds half to even.
            ' For example, "12abc" gives 12, "7.5" gives 8, and non-numeric text gives 0.
            lode_b(CInt(Val(ToolStripTextBox1.Text.Trim)))
        End If
    End Sub

    Private Sub ListBox11_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox11.SelectedIndexChanged

    End Sub
End Class
