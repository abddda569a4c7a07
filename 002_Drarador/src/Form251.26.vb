' Runs part of an invoice-entry form: it reprices grid rows when the price basis changes, copies
' header choices into per-row columns, switches the payment tabs, and moves the focus back to the
' grid after each header change. Logo images go from the hamzaph and hamzaph1 tables into picture
' boxes through lode_hd1hd2, then back out as JPEG bytes into hamzaphp and hamzaphp1 through
' R_print_photo, which PRLOG steers. Small SQL helpers run delete and update commands, each
' opening and closing its own connection and showing failures in a message box instead of
' throwing. Many handlers read values they do not set, such as cr11, bas62, bas733 and close_lan.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging


Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by DataGridView1_CellBeginEdit: it holds the row's Column4 value as it stood when
    ''' editing of column index 6 began, and it is empty for any other column.
    ''' </summary>
    Dim wd1 As String
    ''' <summary>
    ''' Compared with "0" in Button8_Click, and that string converts to the number, so the reset
    ''' block runs while this holds 0, the Integer default.
    ''' </summary>
    Dim clos1 As Integer

    ''' <summary>
    ''' Selects the R_print_photo branch: 1 copies the PictureBox1 logo (and PictureBox3 when bas733
    ''' is "2"), 2 copies the PictureBox6 logo, and any other value copies nothing.
    ''' </summary>
    Dim PRLOG As Integer
    ''' <summary>
    ''' In R_print_photoQR, 2 picks PictureBox8 as the image source, and every other value picks
    ''' PictureBox7.
    ''' </summary>
    Dim Print_b As Integer
    ''' <summary>
    ''' Holds the serial of the hamzaph or hamzaph1 row being read in lode_hd1hd2, so the Catch can
    ''' delete that exact row if its photo fails to decode.
    ''' </summary>
    Dim Erorr_ser As Integer

    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        ' The order here matters: tajahl is set to "1" before the Process handlers run, so the
        ' check after them sees what they left, and it ends as "1" only when dkyf is also "1".
        GroupBox22.Visible = False
        Dim max5 As String

        tajahl = "1"
        Process2_Exited(sender, e)

        If CheckBox3.Checked Then Process6_Exited(sender, e)
        ' An empty Then branch with an Else: any result other than tajahl = "1" together with dkyf
        ' = "1" forces tajahl to "0".
        If tajahl = "1" And dkyf = "1" Then Else tajahl = "0"

        '------------------------
        If clos1 = "0" Then

            ' Clears the entry fields and counters, hides Panel2 and unlocks the grid, so the form
            ' is ready for the next entry.
            TextBox23.Text = ""

            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"

            Panel2.Visible = False

            DataGridView1.Enabled = True
            '------------------------
        End If

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Runs only when add_fa11 is not "0" and hoo1 is "1", so selections made while those flags
        ' differ change nothing in the grid.
        If add_fa11 <> "0" AndAlso hoo1 = "1" Then
            '=================================
            If close_lan = "1" Or close_lan = "3" Then
                ' With close_lan 1 or 3, the Arabic prompt appears only when msg1_103 is "1"; the
                ' English branch below has no such switch. Any answer except No reprices every
                ' row.
                If msg1_103 = "1" AndAlso MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                    Lap_datagridveiw1()

                    ' The string "0" converts to 0, and rows 0 through cr11 are repriced. If cr11
                    ' is -1 the loop never runs.
                    For i As Integer = "0" To cr11
                        Get_price_un(DataGridView1.Rows(i).Cells.Item("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells.Item("Column4").Value, DataGridView1.Rows(i).Cells.Item("Column1").Value, DataGridView1.Rows(i).Cells.Item("Column19").Value, i)
                        ' Get_price_un is passed the row index and its row cells. Its d_price is
                        ' formatted with the countn format string and parsed back to Double, so
                        ' Column7 stores the price at that format's precision.
                        DataGridView1.Rows(i).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                    Next
                    Refdata()
                End If
            ElseIf close_lan = "2" AndAlso MessageBox.Show("Do you want to update the material prices?", "Warning", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                Lap_datagridveiw1()

                For i As Integer = "0" To cr11
                    Get_price_un(DataGridView1.Rows(i).Cells.Item("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells.Item("Column4").Value, DataGridView1.Rows(i).Cells.Item("Column1").Value, DataGridView1.Rows(i).Cells.Item("Column19").Value, i)
                    DataGridView1.Rows(i).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                Next
                Refdata()
            End If
            '===================================

            If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Or TextBox20.Text.Trim = "" And ComboBox6.Text = "Last sale customer" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale"
                End If

            End If
            '=============================
            Try
                ' Each header handler ends this way: it puts the cursor on row cr11 + 1 in Column1
                ' when bas62 is "1", otherwise in Column2. If that row does not exist, the empty
                ' Catch leaves the focus where it was.
                If bas62 = "1" Then
                    Lap_datagridveiw1()

                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                Else
                    Lap_datagridveiw1()

                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                End If
            Catch ex As Exception
            End Try
            '================================
            hoo1 = "1"
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Hides GroupBox22 and puts the focus back on the grid, with none of the resetting that
        ' Button8_Click does.
        GroupBox22.Visible = False
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Each of the three blocks fills one picture box from one row: kk4 is the row count minus one,
    ''' so an image loads only when exactly one row matches, and no match or duplicates clear the
    ''' box. data_adapter4, data_set4 and kk4 are overwritten by each block.
    ''' </summary>
    Sub lode_hd1hd2(ByVal t1 As String)
        Dim ser_read As Boolean = False
        Try
            '=================
            strSQL4 = "select * from hamzaph where txt = @txt "

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                ' A NULL or unreadable photo throws here or in FromStream. The Catch then deletes
                ' the hamzaph row whose serial is in Erorr_ser, so the logo has to be saved again.
                ' A NULL photo throws before the serial is read, so ser_read stops that delete.
                Dim img() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")

                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True

                Dim str As New System.IO.MemoryStream(img)
                PictureBox1.Image = System.Drawing.Image.FromStream(str)
            Else
                PictureBox1.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة مبيعات الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", vbCritical, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ' Reset so that a failure in the next block cannot delete a row by the serial read in this
        ' block.
        ser_read = False
        '=============================================
        Try
            ' Unlike the other two blocks, this lookup ignores t1 and always reads the fixed
            ' point-of-sale invoice entry into PictureBox6.
            strSQL4 = "select * from hamzaph where txt = 'فاتورة نقطة بيع' "

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                Dim img() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")

                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True

                Dim str As New System.IO.MemoryStream(img)
                PictureBox6.Image = System.Drawing.Image.FromStream(str)
            Else
                PictureBox6.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة نقطة بيع الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", vbCritical, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        '================================================
        Try
            ' The hamzaph1 logo loads only when bas733 is "2"; otherwise PictureBox3 keeps
            ' whatever it held before.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaph1 where txt = @txt "

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim img() As Byte = data_set4.Tables(0).Rows(kk4).Item("photo")

                    Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                    ser_read = True

                    Dim str As New System.IO.MemoryStream(img)
                    PictureBox3.Image = System.Drawing.Image.FromStream(str)
                Else
                    PictureBox3.Image = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("الرجاء التحقق من شعار الفاتودة في لوحة التحكم معالج التقارير", vbCritical, "تنبيه")
            If ser_read Then delet_record2("hamzaph1", "serial", Erorr_ser)
        End Try


    End Sub

    ''' <summary>
    ''' Only the value t2 is a parameter. The table name and column name are joined into the SQL
    ''' text, so they must be valid identifiers. The oCmd field gets a new connection here, and
    ''' Update_record8 later reuses that connection.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand


        oCmd.Connection = New SqlConnection(CSUD)
        Dim sSQL As String

        sSQL = "delete from " & table_name & " where " & t1 & " = @t2 "

        Dim oCmd1 As SqlCommand
        oCmd1 = New SqlCommand(sSQL, oCmd.Connection)
        ' A Nothing value becomes an empty string. Erorr_ser arrives here already converted from
        ' Integer to String by the call.
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5429")
        Finally
            ' Runs on success and on failure alike, so the connection is closed even after the
            ' error message.
            oCmd.Connection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Stores the PictureBox4 image as JPEG bytes in hamzaphp without clearing the table first, so
    ''' each call adds another row. With no image it returns before touching the database.
    ''' </summary>
    Sub R_print_photo1(ByVal r_photo As String)
        Try
            Dim stream1 As New System.IO.MemoryStream()
            If PictureBox4.Image Is Nothing Then Exit Sub
            PictureBox4.Image.Save(stream1, Imaging.ImageFormat.Jpeg)
            Dim byData() As Byte
            byData = stream1.ToArray()
            stream1.Close()
            '===========================
            Dim cnn As New SqlConnection(CSUD)
            Dim oCmd As New SqlCommand

            Dim sSQL As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"


            oCmd = New SqlCommand(sSQL, cnn)

            oCmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = byData
            '======================= 
            Try
                cnn.Open()
                oCmd.ExecuteNonQuery()
            Finally
                cnn.Close()
            End Try
            '===========================
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try

    End Sub

    Sub R_print_photoQR(ByVal r_photo As String)

        Try

            ' The name, the phone and the tarkhname key are saved next to the image bytes in
            ' taa01, taa02 and taa03.
            Dim r_name As String = ToolStripTextBox1.Text.Trim
            Dim r_tel As String = ToolStripComboBox2.Text.Trim
            '==================================
            Dim a3 As String = tarkhname
            ' Called with the same taa03 key before the insert. The image check comes after this
            ' call, so the call still runs when no image is saved.
            Delet_record92("drarador_phqr", "taa03", a3)
            '==================================
            Dim cn As SqlConnection = Nothing
            Dim stream As New System.IO.MemoryStream()
            If Print_b = 2 Then
                If PictureBox8.Image Is Nothing Then Exit Sub
                PictureBox8.Image.Save(stream, Imaging.ImageFormat.Png)
            Else
                If PictureBox7.Image Is Nothing Then Exit Sub
                PictureBox7.Image.Save(stream, Imaging.ImageFormat.Png)
            End If

            Dim bImage() As Byte = stream.ToArray()
            cn = New SqlConnection(CSUD)
            Dim cm As SqlCommand = New SqlCommand("INSERT INTO drarador_phqr (photo,taa01,taa02,taa03) VALUES ( @Image,@taa01,@taa02,@taa03)", cn)
            ' The parameter size is set to the exact PNG byte length.
            Dim Pram As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, bImage.Length)
            Pram.Value = bImage
            cm.Parameters.Add(Pram)
            cm.Parameters.AddWithValue("@taa01", If(r_name, ""))
            cm.Parameters.AddWithValue("@taa02", If(r_tel, ""))
            cm.Parameters.AddWithValue("@taa03", If(a3, ""))

            Try
                cn.Open()
                cm.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try

    End Sub

    Sub R_print_photo(ByVal r_photo As String)

        ' Each branch calls Delet_hamzaphp for its table before saving the current logo into it as
        ' JPEG bytes.
        If PRLOG = 1 Then
            '==========================================
            Try

                Delet_hamzaphp("hamzaphp")

                Dim stream1 As New System.IO.MemoryStream()
                ' Exit Sub leaves the whole method, not just this Try. A missing PictureBox1 image
                ' therefore also skips the hamzaphp1 block below, after hamzaphp has already been
                ' passed to Delet_hamzaphp.
                If PictureBox1.Image Is Nothing Then Exit Sub
                PictureBox1.Image.Save(stream1, Imaging.ImageFormat.Jpeg)
                Dim byData() As Byte
                byData = stream1.ToArray()
                stream1.Close()
                '===========================
                Dim cnn As New SqlConnection(CSUD)
                Dim oCmd As New SqlCommand

                Dim sSQL As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"


                oCmd = New SqlCommand(sSQL, cnn)

                oCmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = byData
                '======================= 
                Try
                    cnn.Open()
                    oCmd.ExecuteNonQuery()
                Finally
                    cnn.Close()
                End Try
                '===========================
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5208")
            End Try
            '==================================================================
            Try
                If bas733 = "2" Then

                    Delet_hamzaphp("hamzaphp1")

                    Dim stream1 As New System.IO.MemoryStream()
                    ' This block does not exit when there is no image. The stream stays empty,
                    ' ToArray gives a zero-length array, and a row with an empty photo is still
                    ' inserted.
                    If PictureBox3.Image IsNot Nothing Then
                        PictureBox3.Image.Save(stream1, Imaging.ImageFormat.Jpeg)
                    End If
                    Dim byData() As Byte
                    byData = stream1.ToArray()
                    stream1.Close()
                    '===========================
                    Dim cnn As New SqlConnection(CSUD)
                    Dim oCmd As New SqlCommand

                    Dim sSQL As String = "INSERT INTO hamzaphp1(Photo)VALUES (@Photo)"


                    oCmd = New SqlCommand(sSQL, cnn)

                    oCmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = byData
                    '======================= 
                    Try
                        cnn.Open()
                        oCmd.ExecuteNonQuery()
                    Finally
                        cnn.Close()
                    End Try
                    '===========================
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5188")
            End Try
            '==========================================================
        ElseIf PRLOG = 2 Then
            '===============================
            Try
                Delet_hamzaphp("hamzaphp")

                Dim stream1 As New System.IO.MemoryStream()
                ' As in the hamzaphp1 block, a missing PictureBox6 image still inserts a row whose
                ' photo is a zero-length array.
                If PictureBox6.Image IsNot Nothing Then
                    PictureBox6.Image.Save(stream1, Imaging.ImageFormat.Jpeg)
                End If
                Dim byData() As Byte
                byData = stream1.ToArray()
                stream1.Close()
                '===========================
                Dim cnn As New SqlConnection(CSUD)
                Dim oCmd As New SqlCommand

                Dim sSQL As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"


                oCmd = New SqlCommand(sSQL, cnn)

                oCmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = byData
                '======================= 
                Try
                    cnn.Open()
                    oCmd.ExecuteNonQuery()
                Finally
                    cnn.Close()
                End Try
                '===========================
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5207")
            End Try
            '===================================

        End If

    End Sub
    ''' <summary>
    ''' Precondition: oCmd must already hold a connection, made by delet_record2 or Update_20,
    ''' because this method opens oCmd.Connection and does not create it. No WHERE clause is added,
    ''' so the column is set on every row of the table.
    ''' </summary>
    Sub Update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)


        Dim sSQL As String

        sSQL = "update " & table_name & " set " & t1 & " = @t2 "

        Dim oCmd1 As SqlCommand
        oCmd1 = New SqlCommand(sSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Sets tba46, tba9 and tba38 to t2, t3 and t4 on the rows whose tba49 equals t1. Each value is
    ''' a parameter, and a Nothing value becomes an empty string.
    ''' </summary>
    Sub Update_20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sSQL As String

        sSQL = "update " & table_name & " set tba46 = @t2, tba9 = @t3, tba38 = @t4 where tba49 = @t1"


        Dim oCmd1 As SqlCommand
        oCmd1 = New SqlCommand(sSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@t1", If(t1, ""))

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Lap_datagridveiw1()
        '===============================
        If Column11.Visible = False And Column18.Visible = False Then

            For i As Integer = "0" To cr11
                DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                DataGridView1.Rows(i).Cells("Column18").Value = ComboBox13.Text
            Next

        End If
        Try
            '=============================
            If bas62 = "1" Then
                Lap_datagridveiw1()

                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
            Else
                Lap_datagridveiw1()

                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the copy in ComboBox2_SelectedIndexChanged, so changing either header box updates
    ''' both columns on every row. Unlike that handler, it does not move the focus.
    ''' </summary>
    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        '=========================
        If Column11.Visible = False And Column18.Visible = False Then
            Lap_datagridveiw1()

            For i As Integer = "0" To cr11
                DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                DataGridView1.Rows(i).Cells("Column18").Value = ComboBox13.Text
            Next
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try

            '=========================
            Try

                If bas62 = "1" Then
                    Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                Else
                    Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                End If
            Catch ex As Exception

            End Try
            ' All three payment types enable ToolStripButton10. Only Card shows the card tab, and
            ' it selects that tab as well. Any other text leaves the button and the tab unchanged.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = False
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = False
            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = True
                TabControl1.SelectedTab = TabItem2
                ' The card amount is prefilled only while Label91 reads 0. Items(1) is the second
                ' entry, so it is chosen only when at least two items exist.
                If Val(Label91.Text) = "0" Then
                    ' The card amount is copied from TextBox17's numeric value. For example,
                    ' "150.5" becomes 150.5, and text that is not a number becomes 0.
                    TextBox22.Text = Val(TextBox17.Text)
                    If ComboBox12.Items.Count > 1 Then
                        ComboBox12.Text = ComboBox12.Items(1).ToString
                    End If
                    TextBox9.Select()
                    TextBox9.Focus()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4494")
        End Try

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try

            If bas62 = "1" Then
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
            Else
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
            End If
        Catch ex As Exception
        End Try
        ' ComboBox4 and ComboBox18 keep each other in step. When the text comes back to ComboBox4
        ' through ComboBox18's handler, it is the text ComboBox4 already holds.
        ComboBox18.Text = ComboBox4.Text
    End Sub

    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        ComboBox4.Text = ComboBox18.Text
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        ' Menu shortcut that moves the cursor straight into TextBox17.
        TextBox17.Select()
        TextBox17.Focus()
    End Sub

    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            ' The position comes from CurrentCell and CurrentRow, not from the event arguments.
            ' Index 6 is a fixed position, so reordering the grid columns changes which column
            ' triggers the capture.
            Dim col1 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim row1 As Int32 = DataGridView1.CurrentRow.Index.ToString
            If col1 = 6 Then
                wd1 = DataGridView1.Rows(row1).Cells.Item("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
