' Part of Form74 that holds table-clearing helpers, a routine that stages one picture in the
' hamzaphp table, and the form's menu, toolbar and layout handlers. Every database call opens its
' own connection from the connection string CSUD. The save handler runs its checks in a fixed
' order and stops at the first failure. Only after every check passes does it call sa() and then
' ToolStripButton1_Click. Lookups share module-level fields such as data_adapter1, data_set1 and
' kk1, so each query overwrites the previous query's results.
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. The table and column names are
    ''' joined into the SQL text, and only the value is passed as a parameter; a null t2 is sent as
    ''' an empty string. The connection is opened before the Try, so a failed Open reaches the
    ''' caller instead of the message box.
    ''' </summary>
    Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        ' For example, delet_caltevik("bill9", "bill901", "5") builds "delete from bill9 where
        ' bill901 = @t2" with @t2 = "5".
        Dim strSql As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmdDelt As New SqlCommand(strSql, oCmd.Connection)
        oCmdDelt.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmdDelt.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2762")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of table_name, because the statement has no where clause.
    ''' </summary>
    Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSql As String = "delete from " & table_name
        Dim oCmdDelt As New SqlCommand(strSql, oCmd.Connection)
        Try
            oCmdDelt.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub r_print_photo(ByVal r_photo As String)
        Try

            Dim dsphoto As New DataSet
            ' hamzaphp is emptied before the insert below, so after a successful run it holds only
            ' this picture, unless this delete failed and only showed its message.
            delet_hamzaphp("hamzaphp")
            Dim strsql As String = "select * from hamzaph where txt = @txt "
            Dim adapter1 As New SqlClient.SqlDataAdapter(strsql, CSUD)
            adapter1.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            dsphoto = New DataSet
            adapter1.Fill(dsphoto)

            ' kp is the row count minus one. Exactly one matching row gives 0 and uses its photo
            ' column. No match (-1) or several matches fall back to wph.jpg under pp1.
            Dim kp As Integer = dsphoto.Tables(0).Rows.Count - 1
            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never shows a disposed image.
            Dim old_img As Image = PictureBox1.Image
            If kp = 0 Then
                Dim ch As Byte() = dsphoto.Tables(0).Rows(kp)("photo")
                ' Image.FromStream needs its stream left open for the image's lifetime, which is
                ' why chstr is not closed here.
                Dim chstr As New IO.MemoryStream(ch)
                PictureBox1.Image = Image.FromStream(chstr)
            Else
                PictureBox1.Image = Image.FromFile(pp1 + "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()


            ' The displayed image is re-encoded in its own RawFormat, so the stored bytes match
            ' whichever source was chosen above.
            Dim tstr As New IO.MemoryStream
            PictureBox1.Image.Save(tstr, PictureBox1.Image.RawFormat)
            Dim tbyte() As Byte = tstr.ToArray()
            tstr.Close()

            Dim tcon As New SqlConnection(CSUD)
            Dim tcmd As New SqlCommand
            Dim tstring As String
            tstring = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            tcmd = New SqlCommand(tstring, tcon)

            tcmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = tbyte
            Try
                tcon.Open()
                tcmd.ExecuteNonQuery()
            Finally
                tcon.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1066")
        End Try
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim f1 As New Form35
            ' When umatmovs is nonzero, the current item i_kode is looked up in treetable1 by
            ' mnumber, trem10 or trem11. Form35 is shown, filled and refreshed only when exactly
            ' one row matches.
            If umatmovs <> 0 Then
                strSQL2 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                data_adapter3 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    f1.Show()
                    f1.Label26.Text = data_row3("mnumber")
                    f1.Label25.Text = data_row3("mname")
                    f1.ToolStripButton1.PerformClick()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4404")
        End Try
    End Sub

    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        Try
            ' lode_mat11 is set before Form27 is created and shown, so that form can read the item
            ' when it loads.
            lode_mat11 = i_kode
            Dim f2 As New Form27
            f2.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4405")
        End Try
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Try

            ' In demo mode, c_dem("bill9") sets tajw. A result of "d" shows GroupBox23 and
            ' disables the three save-related buttons.
            If demo1 = 1 Then
                c_dem("bill9")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton11.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If
            If uc12 = "0" Then
                MsgBox("أنت لا تملك صلاحية حفظ فاتورة تصنيع", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            If TextBox1.Text.Trim = "" Then
                MsgBox("عذراً يجب إدخال حساب إخراج للمواد الأولية", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            ' Each account text must match a treetable row by acom. When several rows match, the
            ' last one is checked.
            Name = TextBox1.Text.Trim
            strSQL1 = "select * from treetable where acom = @acom "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", Name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                MsgBox("عذراً الرجاء التأكد من حساب إخراج المواد الأولية", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            data_row1 = data_set1.Tables(0).Rows(kk1)
            ' The string is compared with 3 through VB's implicit conversion, so an aend of "3"
            ' passes and any other value stops the save.
            If data_row1("aend").ToString <> 3 Then
                MsgBox("عذراً حساب إخراج المواد الأولية غير عائد للمتاجرة", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            If TextBox2.Text.Trim = "" Then
                MsgBox("عذراً يجب إدخال حساب إدخال للمواد المصنعة", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            Name = TextBox2.Text.Trim
            strSQL1 = "select * from treetable where acom = @acom "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", Name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                MsgBox("عذراً الرجاء التأكد من حساب إدخال المواد المصنعة", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            data_row1 = data_set1.Tables(0).Rows(kk1)
            If data_row1("aend").ToString <> 3 Then
                MsgBox("عذراً حساب إدخال المواد المصنعة غير عائد للمتاجرة", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            ' Pending cell edits are committed so that refdata() totals the values currently shown
            ' in the grids.
            DataGridView1.EndEdit()
            DataGridView2.EndEdit()
            DataGridView3.EndEdit()
            DataGridView4.EndEdit()

            ' A row with this name and mklfa8 = 0 marks a main cost centre. Any such row blocks
            ' the save.
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", 64 + 524288, "تنبيه")
                Exit Sub
            End If

            mklfa()
            ' A bas256 of "1" sets only d_mklfa, "2" sets only c_mklfa and "3" sets both. Any
            ' other value leaves both unchanged.
            If bas256 = "1" Then
                d_mklfa = ComboBox19.Text.Trim
                c_mklfa = ""
            ElseIf bas256 = "2" Then
                d_mklfa = ""
                c_mklfa = ComboBox19.Text.Trim
            ElseIf bas256 = "3" Then
                d_mklfa = ComboBox19.Text.Trim
                c_mklfa = ComboBox19.Text.Trim
            End If

            refdata()

            ' The totals are compared as label text after refdata() recalculates them, so the two
            ' labels must read exactly the same.
            If Label16.Text <> Label17.Text Then
                MsgBox("عذراً الرجاء التحقق من قيمة المواد المصنعة لأنها لاتساوي مجموع كلفة المواد الأولية مع الكلف والمخصصات ", 64 + 524288, "تنبيه")
                Exit Sub
            End If
            If MessageBox.Show("هل أنت متأكد من حفظ هذه الفاتورة برقم جديد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' The date is formatted as yyyy/MM/dd, for example 2024/03/05.
            dates = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            ' The bill9 rows for Modify_num(now_number_bill) are left in data_set1 and kk1
            ' immediately before sa() runs.
            strSQL1 = "select * from bill9 where bill901 =@bill901"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill901", If(Modify_num(now_number_bill), ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            sa()
            ' After saving, the same sender and event args are passed to ToolStripButton1_Click,
            ' and then the progress bar is reset.
            ToolStripButton1_Click(sender, e)
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2074")
        End Try
    End Sub

    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ' Only the panel is hidden; the buttons disabled in demo mode stay disabled.
        GroupBox23.Visible = False
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim f1 As New Form107
        f1.Show()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Every item takes the checkbox state. An empty list makes the loop run zero times.
        For j As Integer = 0 To ListView1.Items.Count - 1 Step 1
            If CheckBox2.Checked Then
                ListView1.Items(j).Checked = True
            Else
                ListView1.Items(j).Checked = False
            End If
        Next
    End Sub

    Private Sub DataGridView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView1.KeyPress
    End Sub

    Private Sub Form74_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Try
            ' The Double results are converted to Integer for Point. For example, a width of 800
            ' and a box width of 300 give 400 - 150 = 250.
            Me.GroupBox3.Location = New Point(Me.Width / 2 - Me.GroupBox3.Width / 2, Me.Height / 2 - Me.GroupBox3.Height / 2)
            Me.GroupBox22.Location = New Point(Me.Width / 2 - Me.GroupBox22.Width / 2, Me.Height / 2 - Me.GroupBox22.Height / 2)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter acts as Button1 and Escape as Button2. Any other key moves the caret to the end of
    ''' TextBox10 so typing continues there.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then
                Button2_Click(sender, e)
            Else
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
