' Handles attaching photos to a saved bill, listing that bill's stored photos, resizing a picked
' image for preview, refreshing per-row rates when the date changes, and styling and numbering
' grid rows. An image goes from ButtonX1 (load and resize into PictureBox5), to Process5_Exited
' (run by the Process5 exit event or ButtonX2), which stores it as PNG in drarador_ph03, and then
' to Process6_Exited, which reloads the list of photos for old_num. These steps share form-level
' state: CSUD for connections, new_bill and old_num for the current bill, now_number_bill115 for
' the stored number, and resizedimage for the preview.
Imports System.Data.SqlClient

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the same save path as the Process5 exit event, so both go through the same guards,
    ''' insert and list refresh.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Process5_Exited(sender, e)
    End Sub

    Private Sub Process5_Exited(sender As Object, e As EventArgs) Handles Process5.Exited
        Try

            ' Photos can only be attached when new_bill is "O"; any other value shows a warning
            ' and stops before any database work.
            If new_bill <> "O" Then
                MsgBox("يجب حفظ الفاتورة اولا  لايمكن ارفاق صور مؤرشفة على فاتورة غير محفوظ مسبقا", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            ' The next sequence number is taken from the last row when sorted by taa01 plus one,
            ' or 1 for an empty table; the whole table is read just to get that last row.
            strSQL21 = "select * from drarador_ph03 order by taa01 "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            data_set21 = New DataSet()
            data_adapter21.Fill(data_set21)

            kk21 = data_set21.Tables(0).Rows.Count - 1
            Dim taa01 As Integer
            If kk21 >= 0 Then
                data_row21 = data_set21.Tables(0).Rows(kk21)
                taa01 = Val(data_row21("taa01"))
                taa01 = taa01 + 1
            Else
                taa01 = 1
            End If
            Dim taa As String
            ' Pads to six digits so text ordering matches numeric ordering, e.g. 7 gives "000007"
            ' and 4521 gives "004521"; from 100000 upward the number is used unpadded.
            If taa01 <= 9 Then
                taa = "00000" & taa01
            ElseIf taa01 <= 99 Then
                taa = "0000" & taa01
            ElseIf taa01 <= 999 Then
                taa = "000" & taa01
            ElseIf taa01 <= 9999 Then
                taa = "00" & taa01
            ElseIf taa01 <= 99999 Then
                taa = "0" & taa01
            Else
                taa = taa01
            End If

            Dim reslt As String
            Dim taa02 As String = ""
            Dim taa03 As String = ""
            Dim taa04 As String = ""
            Dim taa05 As String = ""
            Dim taa06 As String = ""
            Dim taa07 As String = ""
            ' Label17 holds the full path and Label16 the bare file name, both set by ButtonX1
            ' when the image was picked.
            reslt = Label17.Text
            taa02 = taa
            taa03 = Trim(Label16.Text)
            taa04 = Trim(TextBox7.Text)
            taa05 = Trim(now_number_bill115)
            taa06 = Trim(TextBox4.Text)


            Dim con As SqlConnection = Nothing
            Dim ims As New System.IO.MemoryStream
            Dim data As Byte()
            ' With no preview image the method returns silently, before any connection is opened
            ' or any row is written.
            If PictureBox5.Image IsNot Nothing Then
                PictureBox5.Image.Save(ims, System.Drawing.Imaging.ImageFormat.Png)
            Else
                Exit Sub
            End If

            data = ims.ToArray()
            con = New SqlConnection(CSUD)
            ' Parameter names are offset by one from the columns: taa01 gets the padded number,
            ' taa02 the file name, taa03 TextBox7, taa04 the bill number, taa05 TextBox4 and taa06
            ' the value of taa07.
            Dim cmd As New SqlCommand("INSERT INTO drarador_ph03 (photo,Path_txt,taa01,taa02,taa03,taa04,taa05,taa06 ) VALUES ( @Image,@Path_txt,@taa02,@taa03,@taa04,@taa05,@taa06,@taa07)", con)
            Dim photo As New SqlParameter("@Image", SqlDbType.Image, data.Length)
            photo.Value = data
            cmd.Parameters.Add(photo)
            cmd.Parameters.AddWithValue("@Path_txt", reslt)
            cmd.Parameters.AddWithValue("@taa02", taa02)
            cmd.Parameters.AddWithValue("@taa03", taa03)
            cmd.Parameters.AddWithValue("@taa04", taa04)
            cmd.Parameters.AddWithValue("@taa05", taa05)
            cmd.Parameters.AddWithValue("@taa06", taa06)
            ' taa07 is never assigned after its declaration, so column taa06 is always stored as
            ' an empty string here.
            cmd.Parameters.AddWithValue("@taa07", taa07)
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            ' After a successful insert the preview is cleared, and the temp file pp1 &
            ' "phh001.Jpeg" is deleted; if that delete fails, the error is ignored.
            PictureBox5.Image = Nothing
            PictureBox5.ImageLocation = ""
            Try
                My.Computer.FileSystem.DeleteFile(pp1 & "phh001.Jpeg")
            Catch ex As Exception
            End Try
            ' Reloads the photo list so the newly inserted row appears at once.
            Process6_Exited(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5131")
        End Try
    End Sub


    Private Sub Process6_Exited(sender As Object, e As EventArgs) Handles Process6.Exited
        Try

            ' Everything is cleared before the old_num check, so a zero number leaves an empty
            ' list and blank detail fields.
            ImageList1.Images.Clear()
            ListView1.Items.Clear()
            PictureBox5.ImageLocation = ""
            PictureBox5.Image = Nothing


            PictureBox2.ImageLocation = ""
            PictureBox2.Image = Nothing
            Label60.Text = ""
            TextBox12.Text = ""
            Label59.Text = ""
            Label58.Text = ""
            TextBox13.Text = ""

            If old_num = 0 Then Exit Sub
            ' Matches on taa04 because the insert above stores the bill number in that column;
            ' rows come back in serial order.
            strSQL20 = "select * from drarador_ph03 where taa04 = @old_num order by serial"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@old_num", CStr(old_num))
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1
            ' A photo that fails to decode gets a blank placeholder, without a message.
            For xx = 0 To kk20
                Try
                    data_row20 = data_set20.Tables(0).Rows(xx)
                    Dim Img As System.Drawing.Image
                    Dim data As Byte() = DirectCast(data_set20.Tables(0).Rows(xx).Item("photo"), Byte())
                    Dim ms As New System.IO.MemoryStream(data)
                    Img = Image.FromStream(ms)
                    ' Every image gets the same key, so list items refer to images by position and
                    ' not by key.
                    ImageList1.Images.Add("myPhoto", Img)
                Catch ex As Exception
                    ImageList1.Images.Add("myPhoto", New Bitmap(ImageList1.ImageSize.Width, ImageList1.ImageSize.Height))
                End Try
            Next
            ' Item xx uses image index xx, which lines up because the first loop adds exactly one
            ' image, real or placeholder, per row.
            For xx = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(xx)
                item = ListView1.Items.Add("", xx)
                ' Detail columns show the sequence number, the TextBox4 value, the file name and
                ' the TextBox7 value, as written by the insert.
                item.SubItems.Add(data_row20("taa01"))
                item.SubItems.Add(data_row20("taa05"))
                item.SubItems.Add(data_row20("taa02"))
                item.SubItems.Add(data_row20("taa03"))

            Next
            ' Shows the row count; with no rows kk20 is -1, so both labels show 0.
            Label52.Text = kk20 + 1
            Label50.Text = kk20 + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5729")
        End Try
    End Sub


    Private Sub ButtonX9_Click(sender As Object, e As EventArgs) Handles ButtonX9.Click

        ' Flips between detail and large-icon views; if ListV2 holds any value other than 1 or 2,
        ' nothing changes.
        If ListV2 = 1 Then
            ListView1.View = View.Details
            ListV2 = 2
        ElseIf ListV2 = 2 Then
            ListView1.View = View.LargeIcon
            ListV2 = 1
        End If
    End Sub

    Private Sub ButtonX7_Click(sender As Object, e As EventArgs) Handles ButtonX7.Click
        Try
            ' Shrinks the preview to 80% per click, e.g. 500 by 400 becomes 400 by 320; the result
            ' is rounded to whole pixels.
            PictureBox5.Width = PictureBox5.Width * 0.8
            PictureBox5.Height = PictureBox5.Height * 0.8

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5578")
        End Try
    End Sub

    Private Sub ButtonX6_Click(sender As Object, e As EventArgs) Handles ButtonX6.Click
        Try
            ' Enlarges the preview by 20% per click, e.g. 400 by 320 becomes 480 by 384.
            PictureBox5.Width = PictureBox5.Width * 1.2
            PictureBox5.Height = PictureBox5.Height * 1.2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5577")
        End Try

    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Label17.Text = OpenFileDialog1.FileName
                Label16.Text = OpenFileDialog1.SafeFileName
                PictureBox2.Image = Image.FromFile(OpenFileDialog1.FileName)
                Dim ww As Integer
                Dim hh As Integer
                ' These are the dimensions of the loaded image, not of the PictureBox2 control.
                ww = PictureBox2.Image.Width
                hh = PictureBox2.Image.Height
                Label62.Text = ww & "X" & hh
                Dim ff1 As Integer
                Dim bb1 As Integer
                Dim bb2 As Integer
                ' Wide images over 1024 keep their ratio at width 1024: 2000x1500 gives ff1 75 and
                ' 1024x768, while 1920x1080 gives ff1 56 and 1024x573. Tall images over 768 keep
                ' their ratio at height 768, e.g. 1000x2000 gives 384x768.
                If ww > hh And ww > 1024 Then
                    ff1 = hh * 100 / ww
                    bb1 = 1024
                    bb2 = bb1 * ff1 / 100
                ElseIf hh > ww And hh > 768 Then
                    ff1 = ww * 100 / hh
                    bb1 = 768 * ff1 / 100
                    bb2 = 768
                Else
                    ' All other images, including squares of any size and small ones such as
                    ' 800x600, are stretched to exactly 1024x768.
                    bb1 = 1024
                    bb2 = 768
                End If
                Dim NewSize As New Size(bb1, bb2)
                ' resizedimage is what PictureBox5 shows and therefore what Process5_Exited later
                ' saves as PNG.
                resizedimage = New Bitmap(PictureBox2.Image, NewSize)

                PictureBox5.Width = resizedimage.Width
                PictureBox5.Height = resizedimage.Height
                PictureBox5.Image = resizedimage
                PictureBox5.Image = resizedimage
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5129")
        End Try
    End Sub


    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Try

            Lap_datagridveiw1()
            ' A negative cr11 after the grid reload means there is nothing to price, so both
            ' totals are set to 0 and the refresh is skipped.
            If cr11 < 0 Then
                Label22.Text = 0
                Label23.Text = 0
                Exit Sub
            End If


            Dim FF As String
            Dim BB As String
            For o2 As Integer = 0 To cr12
                FF = DataGridView1.Rows(o2).Cells("Column1").Value
                ' Each grid code is looked up in treetable1 against three columns: mnumber, trem10
                ' and trem11.
                strSQL25 = "select * from treetable1 where mnumber = @FF or trem10 = @FF or trem11 = @FF"
                data_adapter25 = New SqlDataAdapter(strSQL25, CSUD)
                data_adapter25.SelectCommand.Parameters.AddWithValue("@FF", If(FF, ""))
                data_set25 = New DataSet()
                data_adapter25.Fill(data_set25)
                kk25 = data_set25.Tables(0).Rows.Count - 1
                ' The rate is written only when exactly one treetable1 row matches; zero or
                ' several matches leave Column21 unchanged.
                If kk25 = 0 Then
                    data_row25 = data_set25.Tables(0).Rows(kk25)
                    ' The yyyy/MM/dd text form keeps string comparison in date order, so each
                    ' boundary picks the first rate column whose limit the date does not pass.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        BB = Val(data_row25("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        BB = Val(data_row25("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        BB = Val(data_row25("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        BB = Val(data_row25("trem70"))
                    End If
                    DataGridView1.Rows(o2).Cells("Column21").Value = BB
                End If

            Next

            Refdata()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5099")

        End Try
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Dim str As String

        str = TextBox4.Text
        ' The refresh waits until TextBox4 holds at least seven characters, so shorter partial
        ' input does not trigger it.
        If str.Length >= 7 Then

            Refdata()

        End If
    End Sub

    Public Sub Coloring_rows_DataGridView(dgv As DataGridView)
        Try
            Dim c As Integer
            ' Rows alternate, starting with light yellow on row 0: even rows are light yellow and
            ' odd rows are Ivory.
            For i As Integer = 0 To dgv.Rows.Count - 1 Step 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 160)
                    c = 1
                ElseIf c = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    c = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 160)
                    c = 1
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1131")
        End Try
    End Sub

    ''' <summary>
    ''' Same alternation as Coloring_rows_DataGridView, but even rows use LemonChiffon.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView3(dgv As DataGridView)
        Try
            Dim c As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1 Step 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.LemonChiffon
                    c = 1
                ElseIf c = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    c = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.LemonChiffon
                    c = 1
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1131")
        End Try
    End Sub

    Public Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            ' Both grids get a header width of 67 whatever grid is passed in, so the header
            ' numbers have room.
            DataGridView1.RowHeadersWidth = 67
            DataGridView3.RowHeadersWidth = 67
            Dim n As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                ' The new-row placeholder is skipped, so numbering counts only real rows, starting
                ' at 1.
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = n.ToString
                    n = n + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1132")
        End Try
    End Sub

End Class
