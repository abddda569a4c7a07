' Adds to the Form176 partial class: it stores a print logo, writes individual columns back to SQL
' Server tables, adapts the payment-mode layout and drives DataGridView1 editing. R_print_photo
' loads a picture by key into PictureBox1 and inserts its bytes into hamzaphp. The grid handlers
' work as a pair: CellBeginEdit saves the unit in wd1 and CurrentCellDirtyStateChanged compares it
' with the new unit in wd2, then reprices the row and swaps its code through brcod. Several combo
' handlers use the shared flag bas399 and row counter cr11 to send focus back to the grid's next
' empty row.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Public Sub R_print_photo(ByVal r_photo As String)
        Try
            ' Called with the name of the same table the picture's bytes are inserted into further
            ' down.
            delet_hamzaphp("hamzaphp")
            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As Image = PictureBox1.Image

            ' The Integer kk is compared with the string "0", so the stored photo is used only
            ' when exactly one hamzaph row matches; zero rows (kk = -1) or two or more fall back
            ' to wph.jpg under pp1.
            If kk = "0" Then
                Dim img() As Byte = data_set4.Tables(0).Rows(kk).Item("photo")
                ' The stream is left open because an image made by Image.FromStream needs its
                ' stream for as long as the image is used.
                Dim ms As New System.IO.MemoryStream(img)
                PictureBox1.Image = Image.FromStream(ms)
            Else
                PictureBox1.Image = Image.FromFile(pp1 + "wph.jpg")
            End If
            ' The previous image is disposed only after PictureBox1 holds the new one, so the
            ' control never shows a disposed bitmap.
            If oldImage IsNot Nothing Then oldImage.Dispose()
            Dim Str As New System.IO.MemoryStream
            ' RawFormat keeps the bytes in the format the image was decoded from.
            PictureBox1.Image.Save(Str, PictureBox1.Image.RawFormat)
            Dim ByteImage() As Byte = Str.ToArray()
            Str.Close()
            Dim Sql As New SqlConnection(CSUD)
            Dim Cmd As New SqlCommand
            Dim ShortStr As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim ShortCmd As New SqlCommand(ShortStr, Sql)
            ShortCmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = ByteImage
            ' The inner Finally closes the connection even when the insert fails; the exception
            ' then reaches the outer Catch, which shows both message boxes.
            Try
                Sql.Open()
                ShortCmd.ExecuteNonQuery()
            Finally
                Sql.Close()
            End Try
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة مرتجع مبيعات الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Nimbus Apps - R1063")
        End Try
    End Sub
    ''' <summary>
    ''' Column t1 is set to t2 in this print's rows of table_name (hamza40 = tarkhname). A null t2 is
    ''' written as an empty string.
    ''' </summary>
    Public Sub Update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' A new connection is made on each call and kept in the shared oCmd field, so the Finally
        ' block can close it.
        oCmd = New SqlCommand With {
            .Connection = New SqlConnection(CSUD)
        }
        ' Only the values are parameters; table_name and t1 go into the SQL text as given, so
        ' callers must pass real table and column names.
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2 where hamza40 = @hamza40 "
        Dim myCommand As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        myCommand.Parameters.AddWithValue("@hamza40", If(tarkhname, ""))
        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Nimbus Apps - A2502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets tba46, tba9 and tba38 to t2, t3 and t4 in the rows of table_name whose tba49 equals t1;
    ''' a null argument is written as an empty string.
    ''' </summary>
    Public Sub Update_20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand With {
            .Connection = New SqlConnection(CSUD)
        }
        ' The table name goes into the SQL text as given, while the four values travel as named
        ' parameters, so the order in which they are added below does not matter.
        Dim strSQL As String = "update " & table_name & " set tba46 = @t2, tba9 = @t3, tba38 = @t4 where tba49 = @t1"
        Dim myCommand As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        myCommand.Parameters.AddWithValue("@t3", If(t3, ""))
        myCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        myCommand.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Nimbus Apps - A2587")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Lap_datagridveiw1()
        ' When Column11 and Column18 are hidden, rows 0 through cr11 take their values from
        ' ComboBox2 and ComboBox13 instead; with cr11 = -1 the loop does not run.
        If Column11.Visible = False And Column18.Visible = False Then
            For i As Integer = "0" To cr11
                DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                DataGridView1.Rows(i).Cells("Column18").Value = ComboBox13.Text
            Next
        End If
        If bas399 = "1" Then
            Lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            ' Focus goes to the row after cr11, e.g. row 3 when cr11 = 2, so that row must exist
            ' in the grid.
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If bas399 = "1" Then
            Lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
        ' close_lan 1 and 3 get the same Arabic captions and left-hand positions, and 2 gets
        ' English captions and right-hand positions; any other ComboBox1 text leaves the layout as
        ' it is.
        If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
            Label41.Visible = False
            Label42.Visible = False
            If close_lan = 1 Or close_lan = 3 Then
                ComboBox1.Location = New Point(4, 125)
            ElseIf close_lan = 2 Then
                ComboBox1.Location = New Point(827, 128)
            End If

            ComboBox1.Size = New Size(203, 27)
            TextBox9.Visible = False
            If close_lan = 1 Then
                ' Label42 was just hidden, so its caption is only set here for later display.
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = 2 Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            ElseIf close_lan = 3 Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            End If
            ' Only the Credit mode copies the trimmed TextBox1 text into ComboBox4; Cash keeps
            ' whatever ComboBox4 already holds.
            ComboBox4.Text = TextBox1.Text.Trim
            ComboBox4.Visible = True
            ComboBox12.Visible = False
        ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
            Label41.Visible = False
            Label42.Visible = False
            If close_lan = 1 Or close_lan = 3 Then
                ComboBox1.Location = New Point(4, 125)
            ElseIf close_lan = 2 Then
                ComboBox1.Location = New Point(827, 128)
            End If
            ComboBox1.Size = New Size(203, 27)
            TextBox9.Visible = False
            If close_lan = 1 Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            ElseIf close_lan = 2 Then
                Label42.Text = "Deposit"
                Label80.Text = "Box"
            ElseIf close_lan = 3 Then
                Label42.Text = "دفعة"
                Label80.Text = "الصندوق"
            End If
            ComboBox4.Visible = True
            ComboBox12.Visible = False
        ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
            Label41.Visible = False
            Label42.Visible = True
            If close_lan = 1 Then
                Label42.Text = "تفويض"
                Label80.Text = "البطاقة"
            ElseIf close_lan = 2 Then
                Label42.Text = "Authorization"
                Label80.Text = "Card"
            ElseIf close_lan = 3 Then
                Label42.Text = "تفويض"
                Label80.Text = "البطاقة"
            End If
            If close_lan = 1 Or close_lan = 3 Then
                ComboBox1.Location = New Point(131, 125)
            ElseIf close_lan = 2 Then
                ComboBox1.Location = New Point(827, 128)
            End If

            ComboBox1.Size = New Size(75, 27)
            TextBox9.Visible = True
            ComboBox4.Visible = False
            If close_lan = 1 Or close_lan = 3 Then
                ComboBox12.Location = New Point(4, 154)
            ElseIf close_lan = 2 Then
                ComboBox12.Location = New Point(827, 156)
            End If
            ComboBox12.Visible = True
        End If
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If bas399 = "1" Then
            Lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
        End If
    End Sub
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        ' The selected card text may match either taa03 or taa04; when several rows match, the
        ' last one read wins because kk2 is Count - 1.
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ar_card = data_row2("taa03")
            en_card = data_row2("taa04")
            ' Val turns text that isn't numeric into 0, so a blank taa05 or taa08 gives 0 and
            ' doesn't throw.
            per_bank1 = Val(data_row2("taa05"))
            card_acc1 = data_row2("taa06")
            per_acc1 = data_row2("taa07")
            Top_acc1 = Val(data_row2("taa08"))
            ' Modify_table runs three times in a row, each pass taking the previous result;
            ' bank1_Commission below goes through the same chain.
            bank1_acc = Modify_table(card_acc1)
            bank1_acc = Modify_table(bank1_acc)
            bank1_acc = Modify_table(bank1_acc)
            bank1_Commission = Modify_table(per_acc1)
            bank1_Commission = Modify_table(bank1_Commission)
            bank1_Commission = Modify_table(bank1_Commission)
            ' ComboBox4 takes the card account only in Card mode, so changing the card list in
            ' another mode leaves it alone.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                ComboBox4.Text = card_acc1
            End If
        End If
    End Sub
    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        TextBox17.Select()
        TextBox17.Focus()
    End Sub
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' Saves the Column4 value as it was before the edit of the cell at index 6; any other
            ' column resets wd1 to "", which stops repricing later. Errors are ignored.
            Dim xcol As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim xrow As Integer = DataGridView1.CurrentRow.Index.ToString
            If xcol = 6 Then
                wd1 = DataGridView1.Rows(xrow).Cells("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            Dim xcol As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim xrow As Integer
            Dim xwar1 As String
            Dim xbar As String
            If xcol = 6 Then
                ' EndEdit commits the pending value at once, so Column4 below already returns the
                ' newly chosen value and not the old one.
                DataGridView1.EndEdit()
                xcol = DataGridView1.CurrentCell.ColumnIndex
                xrow = DataGridView1.CurrentRow.Index.ToString
                Try
                    wd2 = DataGridView1.Rows(xrow).Cells("Column4").Value.ToString
                    xwar1 = DataGridView1.Rows(xrow).Cells("Column2").Value
                    xbar = DataGridView1.Rows(xrow).Cells("Column1").Value
                Catch ex As Exception
                    wd2 = ""
                End Try
            Else
                wd2 = ""
            End If
            ' Repricing runs only when both values are non-empty and differ, e.g. wd1 "Box" and
            ' wd2 "Piece"; copying wd2 into wd1 first stops later dirty events for the same choice
            ' from pricing again.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Get_price_un(xwar1, TextBox2.Text.Trim, ComboBox6.Text, wd2, xbar, DataGridView1.Rows(xrow).Cells("Column19").Value.ToString, xrow)
                ' d_price is formatted with countn and parsed back, so it is rounded to that
                ' format; with "0.00", 12.3456 becomes 12.35.
                DataGridView1.Rows(xrow).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                wd3 = brcod(xwar1, wd2)
                ' brcod returns Nothing when the item isn't found exactly once, and then the
                ' existing code in Column1 is kept.
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(xrow).Cells("Column1").Value = wd3
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Nimbus Apps - A2616")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the code for item t1 sold in unit t2, as an Object that is Nothing when no single
    ''' item matches or an error occurs.
    ''' </summary>
    Public Function brcod(ByVal t1 As String, ByVal t2 As String)
        Dim brcod5 As Object
        Dim wddd1 As String
        Try
            ' AND binds tighter than OR, so this matches rows named @mname whose mchek is 1, 4 or
            ' 5.
            strSQL1 = "select * from treetable1 where mchek = '1' and mname = @mname or mchek = 4 and mname = @mname or mchek = 5 and mname = @mname "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = "0" Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' unite1 maps to mnumber, unite2 to trem10 and unite3 to trem11; an empty unit
                ' code or an unknown unit falls back to mnumber.
                If t2 = data_row1("unite1") Then
                    wddd1 = data_row1("mnumber")
                ElseIf t2 = data_row1("unite2") Then
                    wddd1 = data_row1("trem10")
                    If wddd1 = "" Then
                        wddd1 = data_row1("mnumber")
                    End If
                ElseIf t2 = data_row1("unite3") Then
                    wddd1 = data_row1("trem11")
                    If wddd1 = "" Then
                        wddd1 = data_row1("mnumber")
                    End If
                Else
                    wddd1 = data_row1("mnumber")
                End If
            End If
            brcod5 = wddd1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Nimbus Apps - A2617")
        End Try
        Return brcod5
    End Function
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Cancel marks the key as handled, so the grid does not delete the row; OK lets the
            ' grid's own deletion go ahead.
            If e.KeyCode = Keys.Delete Then
                Dim xit As String = "Confirm"
                Dim message As String = "really delete row?"
                Dim buttons As MessageBoxButtons = MessageBoxButtons.OKCancel
                Dim result As DialogResult = MessageBox.Show(message, xit, buttons)
                If result = System.Windows.Forms.DialogResult.Cancel Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Nimbus Apps - A2620")
        End Try
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Prints DataGridView1 as it is currently shown, using the JbsaPrintDataGridView library.
        PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub
End Class
