' Code behind part of a sales-invoice form, in four groups. Combo-box handlers reprice the rows of
' DataGridView1 and copy header values into them. Each reprice or copy ends by moving the current
' cell to row cr11 + 1. A loader reads invoice logo images from the database into picture boxes,
' and the save routines write those images back. Small SQL helpers delete or update rows through
' the shared oCmd connection. The form keeps its state in string flags such as close_lan ("2" for
' English, "1" or "3" for Arabic), bas62 and bas733, which pick the branch in most handlers.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports DevComponents.AdvTree
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Imports System.Net.Mail
Imports System.Net.WebRequestMethods
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.Management
Imports System.Security.AccessControl
Imports System.Data.OleDb
Imports System.Data.Common
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Private Sub Label40_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label40.Click
        ' Clicking the label does the same work as Button2 and passes the same sender and event
        ' arguments through.
        Button2_Click(sender, e)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        GroupBox22.Visible = False
        ' tajahl is set before the two exit handlers run, so they see "1" while they work.
        tajahl = "1"
        Process2_Exited(sender, e)
        If CheckBox3.Checked = True Then
            Process6_Exited(sender, e)
        End If
        ' After the handlers return, tajahl stays "1" only if they left it at "1" and dkyf is also
        ' "1". Any other combination resets it to "0".
        If Not (tajahl = "1" And dkyf = "1") Then
            tajahl = "0"
        End If
        ' The invoice entry fields are reset and the grid unlocked only when clos1 is "0".
        If clos1 = "0" Then
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Repricing runs only when add_fa11 is not "0" and hoo1 is "1". Otherwise a change of
        ' price type leaves the grid untouched.
        If add_fa11 <> "0" Then
            If hoo1 = "1" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ' In the Arabic branch, the confirmation is asked only when msg1_103 is "1".
                    ' The English branch always asks.
                    If msg1_103 = "1" Then
                        If MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.No Then
                            Lap_datagridveiw1()
                            Dim j5 As Integer = "0"
                            ' The loop covers rows 0 through cr11 inclusive, with cr11 read after
                            ' Lap_datagridveiw1 has run. The string "0" on the line above converts
                            ' implicitly to the integer 0.
                            For j2 As Integer = j5 To cr11
                                ' Get_price_un receives the row's Column2, Column4, Column1 and
                                ' Column19 values, the trimmed TextBox2 text, the chosen price
                                ' type and the row index. The price is then read from d_price.
                                Get_price_un(DataGridView1.Rows(j2).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(j2).Cells("Column4").Value, _
                                 DataGridView1.Rows(j2).Cells("Column1").Value, DataGridView1.Rows(j2).Cells("Column19").Value, j2)
                                ' The price is formatted with countn and parsed back, which rounds
                                ' it to that format. If countn were "0.00", a d_price of 12.3456
                                ' would become "12.35" and be stored as 12.35.
                                DataGridView1.Rows(j2).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                            Next
                            Refdata()
                        End If
                    End If
                ElseIf close_lan = "2" Then
                    If MessageBox.Show("Do you want to update the material prices?", "Warning", MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.No Then
                        Lap_datagridveiw1()
                        Dim j5 As Integer = "0"
                        For j2 As Integer = j5 To cr11
                            Get_price_un(DataGridView1.Rows(j2).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(j2).Cells("Column4").Value, _
                             DataGridView1.Rows(j2).Cells("Column1").Value, DataGridView1.Rows(j2).Cells("Column19").Value, j2)
                            DataGridView1.Rows(j2).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                        Next
                        Refdata()
                    End If
                End If
                ' And binds tighter than Or, so the test is (Arabic customer option with TextBox2
                ' empty) or (English option with TextBox20 empty). With no customer entered, the
                ' choice falls back to plain last-sale pricing.
                If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Or TextBox20.Text.Trim = "" And ComboBox6.Text = "Last sale customer" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = "Last sale"
                    End If
                End If
                ' The current cell is moved to the first empty row, row cr11 + 1. Its column is
                ' Column1 when bas62 is "1" and Column2 otherwise. If that row does not exist the
                ' exception is swallowed and focus stays where it was.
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
                hoo1 = "1"
            End If
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        DataGridView1.Focus()
    End Sub
    Public Sub lode_hd1hd2(ByVal t1 As String)
        ' ser_read is reset before each of the three image blocks, so a failure deletes only a row
        ' whose serial was read in that same block.
        Dim ser_read As Boolean = False
        Try
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            ' kk4 is the row count minus one, and comparing it with "0" succeeds only when exactly
            ' one row matched. Zero rows give -1 and two or more give 1 or more, and both clear
            ' the picture box.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                Dim MyData As Byte()
                MyData = data_set4.Tables(0).Rows(kk4).Item("photo")
                ' The serial is read before decoding, so if FromStream fails the catch deletes
                ' that same row. A NULL photo throws before the serial is read, so ser_read stops
                ' that delete.
                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True
                Dim stream As New IO.MemoryStream(MyData)
                Me.PictureBox1.Image = System.Drawing.Image.FromStream(stream)
            Else
                Me.PictureBox1.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة مبيعات الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        Try
            ' The second logo is looked up by a fixed caption rather than by t1, and it is loaded
            ' into PictureBox6.
            strSQL4 = "select * from hamzaph where txt = 'فاتورة نقطة بيع' "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                Dim MyData As Byte()
                MyData = data_set4.Tables(0).Rows(kk4).Item("photo")
                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True
                Dim stream As New IO.MemoryStream(MyData)
                Me.PictureBox6.Image = System.Drawing.Image.FromStream(stream)
            Else
                Me.PictureBox6.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة نقطة بيع الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        Try
            ' The third logo is read from the second photo table only when bas733 is "2".
            ' Otherwise PictureBox3 is left as it was.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaph1 where txt = @txt "
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim MyData As Byte()
                    MyData = data_set4.Tables(0).Rows(kk4).Item("photo")
                    Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                    ser_read = True
                    Dim stream As New IO.MemoryStream(MyData)
                    Me.PictureBox3.Image = System.Drawing.Image.FromStream(stream)
                Else
                    Me.PictureBox3.Image = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("الرجاء التحقق من شعار الفاتورة في لوحة التحكم معالج التقارير", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph1", "serial", Erorr_ser)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Table and column names go into
    ''' the SQL text as given, so they must be valid identifiers. Only the value is a parameter, and
    ''' a Nothing value becomes an empty string.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        ' A new connection is stored in the shared oCmd. Update_record8 relies on this, because it
        ' reuses oCmd.Connection without creating one.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim SQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim uCmd2 As New SqlClient.SqlCommand(SQL, oCmd.Connection)
        uCmd2.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            uCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5429")
        Finally
            ' The connection is closed in Finally, so it is released even when the delete fails
            ' and the error is shown.
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub R_print_photo1(ByVal r_photo As String)
        Try
            Dim ms As New MemoryStream()
            ' When PictureBox4 is empty the method returns before any database work, and nothing
            ' is inserted.
            If PictureBox4.Image Is Nothing Then Exit Sub
            ' Whatever format the image had, it is re-encoded as JPEG before storage.
            PictureBox4.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim data() As Byte = ms.ToArray()
            ms.Close()
            Using CN1 As New SqlConnection(CSUD)
            Dim CMD As New SqlCommand

            Dim SQLstatement As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim objCmd As New System.Data.SqlClient.SqlCommand(SQLstatement, CN1)
            ' The byte array is bound as an Image-typed parameter, so the binary data is not put
            ' into the SQL text.
            objCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data

            CN1.Open()
            objCmd.ExecuteNonQuery()
            CN1.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try
    End Sub
    Public Sub R_print_photoQR(ByVal r_photo As String)
        Try
            Dim taa01 As String = ToolStripTextBox1.Text.Trim
            Dim taa02 As String = ToolStripComboBox2.Text.Trim
            Dim taa03 As String = tarkhname
            ' Earlier rows with the same tarkhname key are deleted before the image is checked. If
            ' the chosen picture box is then empty, the method exits and leaves no row for that
            ' key.
            Delet_record92("drarador_phqr", "taa03", taa03)
            Dim conn As SqlConnection = Nothing
            Dim cmd As SqlCommand
            Dim param As SqlParameter
            Dim imgdata As Byte()
            Dim ms As New MemoryStream()
            ' Print_b = 2 picks PictureBox8, and any other value picks PictureBox7. Both are
            ' stored as PNG.
            If Print_b = 2 Then
                If PictureBox8.Image Is Nothing Then Exit Sub
                PictureBox8.Image.Save(ms, ImageFormat.Png)
            Else
                If PictureBox7.Image Is Nothing Then Exit Sub
                PictureBox7.Image.Save(ms, ImageFormat.Png)
            End If
            imgdata = ms.ToArray()

            conn = New SqlConnection(CSUD)
            Using conn
            cmd = New SqlCommand("INSERT INTO drarador_phqr (photo,taa01,taa02,taa03) VALUES ( @Image,@taa01,@taa02,@taa03)", conn)
            ' The parameter size is set to the exact byte length of the encoded PNG.
            param = New SqlParameter("@Image", SqlDbType.Image, imgdata.Length)
            param.Value = imgdata
            cmd.Parameters.Add(param)
            cmd.Parameters.AddWithValue("@taa01", taa01)
            cmd.Parameters.AddWithValue("@taa02", taa02)
            ' taa03 may be Nothing when tarkhname is unset, so it is replaced with an empty
            ' string. taa01 and taa02 come from trimmed text and need no such guard.
            cmd.Parameters.AddWithValue("@taa03", If(taa03, ""))
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try
    End Sub
    Public Sub R_print_photo(ByVal r_photo As String)
        ' PRLOG selects which logo is written: 1 writes PictureBox1 and, when bas733 is "2",
        ' PictureBox3; 2 writes PictureBox6. Any other value writes nothing.
        If PRLOG = 1 Then
            Try
                ' The target table is cleared first, so it holds at most the one image inserted
                ' below.
                Delet_hamzaphp("hamzaphp")
                Dim ms As New MemoryStream()
                ' This Exit Sub leaves the whole method, not just this block. When PictureBox1 is
                ' empty, the second table is cleared by neither this block nor the next.
                If PictureBox1.Image Is Nothing Then Exit Sub
                PictureBox1.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                Dim data() As Byte = ms.ToArray()
                ms.Close()
                Using CN1 As New SqlConnection(CSUD)
                Dim CMD As New SqlCommand

                Dim SQLstatement As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
                Dim objCmd As New System.Data.SqlClient.SqlCommand(SQLstatement, CN1)
                objCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data

                CN1.Open()
                objCmd.ExecuteNonQuery()
                CN1.Close()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5208")
            End Try
            Try
                If bas733 = "2" Then
                    Delet_hamzaphp("hamzaphp1")
                    Dim ms1 As New MemoryStream()
                    ' Here an empty PictureBox3 does not stop the insert. ms1 stays empty and a
                    ' zero-length byte array is stored.
                    If PictureBox3.Image IsNot Nothing Then
                        PictureBox3.Image.Save(ms1, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End If
                    Dim data1() As Byte = ms1.ToArray()
                    ms1.Close()
                    Using CN11 As New SqlConnection(CSUD)
                    Dim CMD1 As New SqlCommand

                    Dim SQLstatement1 As String = "INSERT INTO hamzaphp1(Photo)VALUES (@Photo)"
                    Dim objCmd1 As New System.Data.SqlClient.SqlCommand(SQLstatement1, CN11)
                    objCmd1.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data1

                    CN11.Open()
                    objCmd1.ExecuteNonQuery()
                    CN11.Close()
                    End Using

                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5188")
            End Try
        ElseIf PRLOG = 2 Then
            Try
                Delet_hamzaphp("hamzaphp")
                Dim ms As New MemoryStream()
                ' As with PictureBox3, an empty PictureBox6 leads to a zero-length image row
                ' rather than no row.
                If PictureBox6.Image IsNot Nothing Then
                    PictureBox6.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
                Dim data() As Byte = ms.ToArray()
                ms.Close()
                Using CN1 As New SqlConnection(CSUD)
                Dim cmd As New SqlCommand

                Dim SQLstatement As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
                Dim objCmd As New System.Data.SqlClient.SqlCommand(SQLstatement, CN1)
                objCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = data

                CN1.Open()
                objCmd.ExecuteNonQuery()
                CN1.Close()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5207")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets column t1 to t2 in every row whose key column equals tarkhname. The shared oCmd
    ''' connection must already exist, for example one set up by delet_record2 or Update_20, because
    ''' none is created here.
    ''' </summary>
    Public Sub Update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim SQL As String = "update " & table_name & " set " & t1 & " = @t2 where hamza40 = @hamza40 "
        Dim uCmd2 As New SqlClient.SqlCommand(SQL, oCmd.Connection)
        uCmd2.Parameters.AddWithValue("@t2", If(t2, ""))
        uCmd2.Parameters.AddWithValue("@hamza40", If(tarkhname, ""))

        Try
            oCmd.Connection.Open()
            uCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' t1 is the key matched against tba49. t2, t3 and t4 go into tba46, tba9 and tba38 in that
    ''' order, and any Nothing argument is stored as an empty string.
    ''' </summary>
    Public Sub Update_20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim SQL As String = "update " & table_name & " set tba46 = @t2, tba9 = @t3, tba38 = @t4 where tba49 = @t1"
        Dim uCmd2 As New SqlClient.SqlCommand(SQL, oCmd.Connection)
        uCmd2.Parameters.AddWithValue("@t2", If(t2, ""))
        uCmd2.Parameters.AddWithValue("@t3", If(t3, ""))
        uCmd2.Parameters.AddWithValue("@t4", If(t4, ""))
        uCmd2.Parameters.AddWithValue("@t1", If(t1, ""))

        Try
            oCmd.Connection.Open()
            uCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Lap_datagridveiw1()
        ' The header values are copied into every row only while Column11 and Column18 are both
        ' hidden, since the user cannot set them per row then.
        If Column11.Visible = False And Column18.Visible = False Then
            Dim j5 As Integer = "0"
            For j2 As Integer = j5 To cr11
                ' Both columns are rewritten together, so changing either combo box refreshes the
                ' pair from the current texts of both.
                DataGridView1.Rows(j2).Cells("Column11").Value() = ComboBox2.Text
                DataGridView1.Rows(j2).Cells("Column18").Value() = ComboBox13.Text
            Next
        End If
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
    End Sub
    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        ' This handler copies the same pair as ComboBox2's handler but does not move the current
        ' cell afterwards.
        If Column11.Visible = False And Column18.Visible = False Then
            Lap_datagridveiw1()
            Dim j5 As Integer = "0"
            For j2 As Integer = j5 To cr11
                DataGridView1.Rows(j2).Cells("Column11").Value() = ComboBox2.Text
                DataGridView1.Rows(j2).Cells("Column18").Value() = ComboBox13.Text
            Next
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The inner Try keeps a failed cell move from skipping the payment-type handling below
            ' it.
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
            ' Credit and Cash both hide the card tab. Only Card shows it and switches to it.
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
                ' Card details are pre-filled only when Label91 holds zero. The card amount is
                ' copied from TextBox17 and the second entry of ComboBox12 is chosen if one
                ' exists.
                If Val(Label91.Text) = "0" Then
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
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox4.SelectedIndexChanged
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
        ' ComboBox4 and ComboBox18 mirror each other. The reverse handler writes back the same
        ' text, so the pair settles instead of flipping.
        ComboBox18.Text = ComboBox4.Text
    End Sub
    Private Sub ComboBox18_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        ComboBox4.Text = ComboBox18.Text
    End Sub
    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        TextBox17.Select()
        TextBox17.Focus()
    End Sub
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            Dim CurrentColumn As Integer = Me.DataGridView1.CurrentCell.ColumnIndex
            ' The row index is turned into a string and converted back to Integer, which leaves it
            ' unchanged.
            Dim n15 As Integer = DataGridView1.CurrentRow.Index.ToString
            ' wd1 keeps the Column4 value of the row only when the edit starts in column index 6.
            ' Edits in any other column clear it to an empty string.
            If CurrentColumn = "6" Then
                wd1 = DataGridView1.Rows(n15).Cells("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
