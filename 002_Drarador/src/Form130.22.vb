' Handles input on a form with an item grid, payment controls and a photo box, and writes changes
' back to SQL Server. Typing in TextBox16 recomputes Label102 as Label99 minus the entered amount.
' When sbar is 1, a change in any of several combo boxes reloads the grid through
' lap_datagridveiw1 and moves the current cell to row cr11 + 1. The update helpers run through the
' connection held in the shared oCmd: update_recod and update_20 each give it a fresh connection,
' and update_record8 reuses whichever connection oCmd already has. r_print_photo loads a photo
' into PictureBox1 by key and inserts its bytes into hamzaphp.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the remainder. Example: Label99 "100" and TextBox16 "30" give dh1 = 30 and ghs1 =
    ''' 70, and Label102 shows 70. Empty fields are first set to 0, and setting TextBox16.Text from
    ''' inside this handler raises TextChanged again.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        Dim vdd1, ghs1, dh1 As Decimal
        Try
            If Label99.Text = "" Then
                Label99.Text = 0
                vdd1 = Label99.Text
            Else
                vdd1 = Label99.Text
            End If
            If Label102.Text = "" Then
                Label102.Text = 0
                ghs1 = Label102.Text
            Else
                ghs1 = Label102.Text
            End If

            If TextBox16.Text = "" Then
                TextBox16.Text = 0
                dh1 = TextBox16.Text
            ElseIf TextBox16.Text.Trim > CDbl(Label99.Text) Then
                TextBox16.Text = 0
                TextBox16.Focus()
            Else
                dh1 = Val(TextBox16.Text.Trim)
            End If

            ghs1 = vdd1 - dh1
            ' Formats ghs1 with the format string in countn, converts that text back to Double and
            ' shows the result.
            Label102.Text = CDbl(ghs1.ToString(countn))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2580")
        End Try
    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        ' Clicking Label40 runs the same code as Button2.
        Call Button2_Click(sender, e)

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        GroupBox22.Visible = 0

        ' tajahl is set to 1 for the duration of ToolStripButton2_Click and afterwards stays 1
        ' only if dkyf is also 1.
        tajahl = 1
        Call ToolStripButton2_Click(sender, e)
        If Not (tajahl = 1 And dkyf = 1) Then
            tajahl = 0
        End If
        ' When clos1 is 0, the amount fields are reset to empty or zero, Panel2 is hidden and the
        ' grid becomes usable again.
        If clos1 = 0 Then
            Label98.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        If hoo1 = 1 Then
            ' Nothing is repriced unless the user confirms with Yes.
            If MessageBox.Show("هل تريد تحديث اسعار القوالب حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            Call lap_datagridveiw1()
            ' Rows 0 through cr11 inclusive are repriced; after each get_price call, d_price is
            ' read and written into Column7.
            For i As Integer = 0 To cr11
                Call get_price(DataGridView1.Rows(i).Cells("Column1").Value, ComboBox5.Text, ComboBox6.Text)

                ' "n0" rounds to a whole number with group separators, and CDbl parses that back.
                ' For example, 1234.6 becomes "1,235" and then 1235.
                DataGridView1.Rows(i).Cells("Column7").Value = CDbl(d_price.ToString("n0"))

            Next
            Call refdata()

        End If
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        GroupBox22.Visible = 0
        DataGridView1.Focus()

    End Sub
    Sub r_print_photo(r_photo As String)

        Try
            ' delet_hamzaphp runs before the lookup, so the insert below follows it.
            Call delet_hamzaphp("hamzaphp")
            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' wo is the row count minus one, so only exactly one matching row uses the stored
            ' photo. Zero or several matches fall back to wph.jpg under pp1.
            Dim wo As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The previous image is kept so it can be disposed only after PictureBox1 holds the
            ' new one.
            Dim oldImg As System.Drawing.Image = PictureBox1.Image
            If wo = 0 Then
                Dim byte1() As Byte = data_set4.Tables(0).Rows(wo)("photo")
                ' The stream is left open because an image created by Image.FromStream needs its
                ' stream for as long as the image is used.
                Dim memps = New MemoryStream(byte1)
                PictureBox1.Image = System.Drawing.Image.FromStream(memps)
            Else
                ' The file is read into memory, so the image does not hold the file open.
                PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
            End If
            If oldImg IsNot Nothing Then oldImg.Dispose()

            ' Re-encodes the displayed image in its own RawFormat and inserts the bytes as a new
            ' row in hamzaphp.
            Dim MS As New MemoryStream
            PictureBox1.Image.Save(MS, PictureBox1.Image.RawFormat)
            Dim picByte As Byte() = MS.ToArray
            MS.Close()
            Using cnss As New SqlConnection(CSUD)
            Dim cmds As New SqlCommand
            Dim sqlq2 As String
            sqlq2 = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cm1 As New SqlCommand(sqlq2, cnss)
            cm1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = picByte
            cnss.Open()
            cm1.ExecuteNonQuery()
            cnss.Close()
            End Using


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1063")
        End Try


    End Sub
    ''' <summary>
    ''' Sets column t1 to t2 in every row of table_name, since there is no WHERE clause. It requires
    ''' oCmd to already have a connection.
    ''' </summary>
    Sub update_record8(table_name As String, t1 As String, t2 As String)


        ' The table and column names are concatenated into the SQL text; only the value is passed
        ' as a parameter.
        Dim update_query2 As String = "update " & table_name & " " & "set " & t1 & " = @t2 "
        Dim command2 As New SqlCommand(update_query2, oCmd.Connection)
        command2.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            command2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Sub update_recod(table_name As String, t1 As String, t2 As String, t3 As String)

        ' Replaces the shared oCmd connection, which later update_record8 calls will reuse.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Writes the same value t1 into both taa03 and taa04 for rows matching taa01 = t2 and
        ' taa06 = t3.
        Dim update_query2 As String = "update " & table_name & " " & "set taa03 = @t1, taa04 = @t1 where taa01 = @t2 and taa06 = @t3"
        Dim command2 As New SqlCommand(update_query2, oCmd.Connection)
        ' A Nothing argument is sent as an empty string.
        command2.Parameters.AddWithValue("@t1", If(t1, ""))
        command2.Parameters.AddWithValue("@t2", If(t2, ""))
        command2.Parameters.AddWithValue("@t3", If(t3, ""))

        Try
            oCmd.Connection.Open()
            command2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ' - - - - - - - - - - - - -  - -  - - - - -  -- - - - -- - - 
    Sub update_20(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Sets tba46, tba9 and tba38 from t2, t3 and t4 on rows whose tba49 equals t1. A Nothing
        ' argument is sent as an empty string.
        Dim update_query2 As String = "update " & table_name & " " & "set tba46 = @t2, tba9 = @t3, tba38 = @t4 where tba49 = @t1"
        Dim command2 As New SqlCommand(update_query2, oCmd.Connection)
        command2.Parameters.AddWithValue("@t1", If(t1, ""))
        command2.Parameters.AddWithValue("@t2", If(t2, ""))
        command2.Parameters.AddWithValue("@t3", If(t3, ""))
        command2.Parameters.AddWithValue("@t4", If(t4, ""))

        Try
            oCmd.Connection.Open()
            command2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Private Sub ComboBox20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox20.SelectedIndexChanged
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            ' Places the cursor in Column1 of the row after cr11, which requires that row to exist
            ' after the reload.
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
        ' Credit and cash hide Label42 and TextBox9, widen ComboBox1 and show ComboBox4. Card does
        ' the opposite and shows ComboBox12. A close_lan of "1" or "3" chooses the Arabic captions
        ' and "2" the English ones.
        If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
            Label42.Visible = False
            ComboBox1.Location = New System.Drawing.Point(3, 161)
            ComboBox1.Size = New System.Drawing.Size(203, 27)
            TextBox9.Visible = False
            If close_lan = "1" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = "2" Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            ElseIf close_lan = "3" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            End If
            ' Only credit copies TextBox1 into ComboBox4; cash leaves ComboBox4's text as it is.
            ComboBox4.Text = TextBox1.Text.Trim
            ComboBox4.Visible = True
            ComboBox12.Visible = False
        ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
            Label42.Visible = False
            ComboBox1.Location = New System.Drawing.Point(3, 161)
            ComboBox1.Size = New System.Drawing.Size(203, 27)
            TextBox9.Visible = False
            If close_lan = "1" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = "2" Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            ElseIf close_lan = "3" Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            End If

            ComboBox4.Visible = True
            ComboBox12.Visible = False
        ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
            Label42.Visible = True
            If close_lan = "1" Then
                Label42.Text = "تفويض"
                Label80.Text = "البطاقة"
            ElseIf close_lan = "2" Then
                Label42.Text = "Authorization"
                Label80.Text = "Card"
            ElseIf close_lan = "3" Then
                Label42.Text = "تفويض"
                Label80.Text = "البطاقة"
            End If
            ComboBox1.Location = New System.Drawing.Point(131, 161)
            ComboBox1.Size = New System.Drawing.Size(75, 27)
            TextBox9.Visible = True
            ComboBox4.Visible = False
            ComboBox12.Visible = True
        End If


    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If sbar = 1 Then
            Call lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        ' Matches the chosen card name against either taa03 or taa04.
        strSQL2 = "select * from drarador021 where taa03 = @card " & "or taa04 = @card "
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        ' If several rows match, the last one supplies ar_card and en_card. If none match, both
        ' keep their previous values.
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ar_card = data_row2.Item("taa03")
            en_card = data_row2.Item("taa04")
        End If
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs)
        TextBox17.Select()
        TextBox17.Focus()

    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' On Delete the user is asked to confirm. Cancel marks the key as handled, so the grid
            ' skips its own Delete processing.
            If e.KeyCode = Keys.Delete Then
                Dim title As String = "Confirm"
                Dim msg As String = "really delete row?"
                Dim icon As MessageBoxButtons = MessageBoxButtons.OKCancel
                If MessageBox.Show(msg, title, icon) = Windows.Forms.DialogResult.Cancel Then e.Handled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

    End Sub
End Class
