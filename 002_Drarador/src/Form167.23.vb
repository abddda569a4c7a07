' Builds invoice QR codes and moves their images and print settings between this form and SQL
' Server tables. qr02 turns five values into tag-length-value hex through convertTohex, StrToHex
' and ToHex, packs that hex into Base64 with HexToBase64 and encodes it. qr01 encodes a plain
' multi-line text instead, and both render with ZXing at error correction H and may paint the
' PictureBox9 logo in the middle. R_print_photoQR stores whatever qr01 or qr02 left in
' PictureBox7, so one of them has to run first. The print handlers pick the printer and paper from
' drarador014, and chek_date_ex walks the v_end dates of a table, asking jard_exp for running
' balances through the shared query3/data_set3 fields.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.SqlClient
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.QrCode.Internal
Imports System.Drawing.Drawing2D

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each non-empty value becomes a tag, a one-byte length and its UTF-8 bytes. An empty value is
    ''' left out entirely, so a blank bas740 gives no tag 01 rather than a zero-length one. The
    ''' Base64 of the joined bytes goes into TextBox49, and that text is exactly what gets encoded.
    ''' </summary>
    Private Sub qr02()
        'qr02 tamam
        Try

            Dim template_d As String
            Dim template_t As String

            Dim qr1 As String = ""
            Dim qr2 As String = ""

            template_d = ""
            template_t = ""
            If bas740 <> "" Then
                template_d = convertTohex("01", bas740)
            End If
            If bas741 <> "" Then
                template_t = convertTohex("02", bas741)
            End If
            ' ------------------
            Dim template_3 As String = ""
            ' The date and time pickers are combined into one instant before the UTC shift, so the
            ' date can roll back a day: at UTC+3, a local time of 01:30 becomes 22:30 on the
            ' previous UTC date.
            qr1 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "yyyy-MM-dd")
            qr2 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "HH:mm:ss")
            qr002 = qr1 + " " + qr2
            ' The time stamp is the date from DateTimePicker1 and the time from DateTimePicker2,
            ' converted to UTC, in the form yyyy-MM-ddTHH:mm:ssZ with 24-hour time.
            qr002 = qr1 + "T" + qr2 + "Z"
            If qr002 <> "" Then
                template_3 = convertTohex("03", qr002)
            End If
            ' ------------------
            Dim template_4 As String = ""
            ' Tag 04 takes TextBox41 as typed, untrimmed, while qr01 trims the same box.
            qr004 = TextBox41.Text
            If qr004 <> "" Then
                template_4 = convertTohex("04", qr004)
            End If
            ' ------------------
            Dim template_5 As String = ""
            qr005 = Label25.Text
            If qr005 <> "" Then
                template_5 = convertTohex("05", qr005)
            End If
            ' ----------------
            Dim template As String = template_d & template_t & template_3 & template_4 & template_5
            ' If the hex cannot be parsed, HexToBase64 returns "-1", and that string is what ends
            ' up encoded in the QR code.
            TextBox49.Text = HexToBase64(template)
            ' ------------------

            Try

                ' The logo is drawn only when bas763 is "1" and PictureBox9 holds an image; any
                ' other case falls through to the plain code.
                If bas763 = "1" And PictureBox9.Image IsNot Nothing Then
                    ' New Bitmap makes a separate copy, so disposing bmp below leaves
                    ' PictureBox9's own image intact.
                    Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    ' Level H can restore roughly 30% of the codewords, which lets the symbol
                    ' still read with its centre covered by the logo.
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    ' 390 by 390 is the requested output size; ZXing fits the modules and quiet
                    ' zone into it.
                    Dim matrix As Common.BitMatrix = writer.encode(TextBox49.Text, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    ' Define logo size and position
                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' The logo is sized to the dark area of the symbol divided by 3.5, capped at
                    ' the logo's own pixels. For example, a 350-pixel enclosing width gives 100,
                    ' and on a 390-pixel bitmap the logo starts at (390 - 100) / 2 = 145.
                    Dim logoSize As New System.Drawing.Size(
           Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
           Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
                    Dim logoLocation As New System.Drawing.Point(
             CInt((qrBitmap.Width - logoSize.Width) / 2),
           CInt((qrBitmap.Height - logoSize.Height) / 2))

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    ' The finished image is a fresh 32-bit ARGB bitmap with the QR bitmap copied
                    ' onto it, and the logo is drawn on that copy.
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using

                    ' Get a graphics object to draw the logo on top of the QR code
                    Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

                    ' Clear the space under the image by filling the background with white
                    qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

                    ' Draw the logo onto the QR code bitmap
                    qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
                    ' Only the drawing surface and the logo copy are released here; finalBitmap
                    ' stays alive because the picture boxes show it.
                    qrGraphics.Dispose()
                    bmp.Dispose()

                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    ' Both boxes hold the same Bitmap object, so disposing or changing one box's
                    ' image affects the other.
                    PictureBox8.Image = finalBitmap
                Else
                    ' Same encoding as above, but without a logo, so nothing is painted over the
                    ' centre.
                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(TextBox49.Text, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using
                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    PictureBox8.Image = finalBitmap

                End If

            Catch ex As Exception
                ' Rendering failures land here after TextBox49 has already been filled, so the
                ' payload text survives even when no image is produced.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5420")
            End Try
        Catch ex As Exception
            ' Failures while building the payload land here, and TextBox49 and the pictures keep
            ' their old contents.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5419")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the tag, two hex digits of the value's UTF-8 byte count, then the value's bytes in
    ''' hex. For example, tag "02" with "ABC" gives "02" + "03" + "414243" = "0203414243".
    ''' </summary>
    Public Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        Dim x As String = ""
        ' decValue is a shared field that StrToHex adds to, so it has to be zeroed before each
        ' call, or the lengths would pile up across tags.
        decValue = 0
        Dim strUTF As String = StrToHex(mtxt)
        ' Hex gives uppercase digits with no padding, so 3 becomes "3" and is padded to "03"
        ' below. A count above 255 gives three digits, which are passed on as they are.
        x = Hex(decValue)
        If Len(x) = 1 Then
            x = "0" & x
        End If
        convertTohex = mtag & x & strUTF
    End Function
    ''' <summary>
    ''' Walks the text one UTF-16 character at a time, adding each character's UTF-8 byte count to
    ''' decValue and appending its bytes in hex.
    ''' </summary>
    Public Function StrToHex(ByRef Datastring As String) As String
        Dim strText As String
        Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim encodedBytes() As Byte
        encodedBytes = utf8.GetBytes(Datastring)
        ' Converts to UTF-8 and straight back, so strText holds the same text that was passed in.
        strText = utf8.GetString(encodedBytes)
        Dim s As String = ""
        Dim s2 As String = ""
        Dim str As String = ""
        While strText.Length > 0
            s = strText.Substring(0, 1).ToString
            ' A Latin letter adds 1 and an Arabic letter adds 2, so "عA" adds 3 in total and
            ' produces "d8b941".
            decValue += ToByteArray(s).Length
            s2 = ToHex(ToByteArray(s))
            strText = strText.Substring(1, strText.Length - 1)
            str = str & s2
        End While
        StrToHex = str

    End Function
    Public Function ToByteArray(ByVal data As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function
    ''' <summary>
    ''' Writes two lowercase hex digits per byte; HexToBase64 reads either case, so the uppercase
    ''' length digits mix in fine.
    ''' </summary>
    Public Function ToHex(ByVal data As Byte()) As String
        Dim s As New System.Text.StringBuilder(String.Empty)
        For Each b As Byte In data
            s.Append(b.ToString("x2"))
        Next
        ToHex = s.ToString()
    End Function
    ''' <summary>
    ''' Reads the hex two characters at a time. "0203414243" becomes bytes 02 03 41 42 43 and then
    ''' "AgNBQkM=". An odd last character is dropped by the integer division, an empty input gives
    ''' an empty string, and any non-hex pair gives "-1".
    ''' </summary>
    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            Dim arrBytes = New Byte(strInput.Length \ 2 - 1) {}
            For i = 0 To arrBytes.Length - 1
                Dim substring = strInput.Substring(i * 2, 2)
                arrBytes(i) = Convert.ToByte(substring, 16)
            Next
            HexToBase64 = System.Convert.ToBase64String(arrBytes)
        Catch ex As Exception
            HexToBase64 = "-1"
        End Try
    End Function
    ''' <summary>
    ''' Writes a labelled, line-per-field text into TextBox42 and encodes that text at 500 by 500.
    ''' Only PictureBox7 is updated; PictureBox8 is left as it was.
    ''' </summary>
    Private Sub qr01()

        Try

            ' nline is a shared field, so Environment.NewLine is what separates every label in the
            ' text below.
            nline = Environment.NewLine

            Dim writer As New MultiFormatWriter()
            Dim hints As New Dictionary(Of EncodeHintType, Object)
            hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
            ' Val reads only the leading number, so "12a" gives 12 and text with no digits gives
            ' 0.
            qr001 = Val(ToolStripTextBox1.Text.Trim())
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The 12-hour time carries an AM/PM marker that follows the current culture.
            qr003 = Format(DateTimePicker2.Value, "hh:mm tt")
            qr004 = Val(Label26.Text.Trim())
            qr005 = Val(Label25.Text.Trim())
            qr006 = TextBox41.Text.Trim()
            qr007 = TextBox9.Text.Trim()
            qr008 = TextBox28.Text.Trim()
            qr009 = TextBox15.Text.Trim()
            qr010 = bas746

            ' The Arabic labels are, in order: tax number, address, quotation, invoice number,
            ' date, time, buyer name, buyer tax number, buyer address, total before tax, VAT, and
            ' total including tax. The first line, bas740, has no label.
            TextBox42.Text = bas740 + nline +
                "الرقم الضريبي : " + bas741 + nline +
                "العنوان : " + bas745 + nline +
                "عرض سعر" + nline +
                "رقم االفاتورة : " + qr001 + nline +
                "التاريخ : " + qr002 + nline +
                "الوقت : " + qr003 + nline +
                "اسم المشتري : " + qr007 + nline +
                "الرقم الضريبي المشتري :" + qr008 + nline +
                "عنوان المشتري : " + qr009 + nline +
                "المجموع قبل الضريبة : " + qr004 + nline +
                "ضريبة القيمة المضافة : " + qr005 + nline +
                "المجموع شامل الضريبة : " + qr006

            Dim matrix As Common.BitMatrix = writer.encode(TextBox42.Text, BarcodeFormat.QR_CODE, 500, 500, hints)
            ' Create QR code bitmap
            Dim barcodeWriter As New BarcodeWriter
            Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)
            ' With no logo in PictureBox9 the code is shown without one.
            If PictureBox9.Image Is Nothing Then PictureBox7.Image = qrBitmap : Exit Sub
            Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

            ' Define logo size and position
            Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

            Dim logoSize As New System.Drawing.Size(
               Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
               Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
            Dim logoLocation As New System.Drawing.Point(
               CInt((qrBitmap.Width - logoSize.Width) / 2),
               CInt((qrBitmap.Height - logoSize.Height) / 2))

            ' Create a new bitmap that will be the final result
            Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                ' Draw the QR code bitmap to the final bitmap
                g.DrawImage(qrBitmap, 0, 0)
            End Using

            ' Get a graphics object to draw the logo on top of the QR code
            Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

            ' Clear the space under the image by filling the background with white
            qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

            ' Draw the logo onto the QR code bitmap
            qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
            qrGraphics.Dispose()
            bmp.Dispose()

            ' Display the result in your application.
            PictureBox7.Image = finalBitmap

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5376")
        End Try

    End Sub

    ''' <summary>
    ''' Adds a new hamzaphp row holding PictureBox1 encoded as JPEG, and nothing is deleted first,
    ''' so repeated calls add more rows.
    ''' </summary>
    Public Sub R_print_photo1(ByVal r_photo As String)
        Try
            Dim ms As New MemoryStream
            ' With no picture the method returns before opening any connection, and nothing is
            ' written.
            If PictureBox1.Image Is Nothing Then Exit Sub
            PictureBox1.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim PictureByteArray() As Byte = ms.ToArray
            ms.Close()
            Dim Con As New SqlConnection(CSUD)
            Dim Cmd As New SqlCommand

            Dim SqlString As String
            SqlString = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd1 As SqlCommand = New SqlCommand(SqlString, Con)
            cmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = PictureByteArray

            Con.Open()
            cmd1.ExecuteNonQuery()
            Con.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5377")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the drarador_phqr row keyed by tarkhname in taa03 with PictureBox7's image,
    ''' together with the invoice number text and the combo text.
    ''' </summary>
    Public Sub R_print_photoQR(ByVal r_photo As String)
        Try
            Dim name1 As String
            Dim name2 As String
            name1 = ToolStripTextBox1.Text.Trim
            name2 = ToolStripComboBox2.Text.Trim
            Dim txtarkeam As String = tarkhname
            ' The delete runs before the image check, so an empty PictureBox7 removes the old row
            ' and writes no new one. A failed delete is reported inside Delet_record92, and the
            ' insert still goes ahead.
            Delet_record92("drarador_phqr", "taa03", txtarkeam)
            Dim conx As SqlConnection = Nothing
            Dim pictureByteArray As MemoryStream = New MemoryStream()
            ' Either value of Print_b saves PictureBox7 as PNG, which is lossless, so the QR
            ' module edges are stored unchanged.
            If Print_b = 2 Then
                If PictureBox7.Image Is Nothing Then Exit Sub
                PictureBox7.Image.Save(pictureByteArray, System.Drawing.Imaging.ImageFormat.Png)
            Else
                If PictureBox7.Image Is Nothing Then Exit Sub
                PictureBox7.Image.Save(pictureByteArray, System.Drawing.Imaging.ImageFormat.Png)
            End If
            Dim a() As Byte = pictureByteArray.ToArray
            conx = New SqlConnection(CSUD)
            Dim sqlQuery As SqlCommand = New SqlCommand("INSERT INTO drarador_phqr (photo,taa01,taa02,taa03) VALUES ( @Image, @taa01, @taa02, @taa03)", conx)

            ' The parameter size is set to the byte count of the PNG.
            Dim sqlParam As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, a.Length)
            sqlParam.Value = a
            sqlQuery.Parameters.Add(sqlParam)
            sqlQuery.Parameters.AddWithValue("@taa01", If(name1, ""))
            sqlQuery.Parameters.AddWithValue("@taa02", If(name2, ""))
            sqlQuery.Parameters.AddWithValue("@taa03", If(txtarkeam, ""))
            conx.Open()
            sqlQuery.ExecuteNonQuery()
            conx.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5378")
        End Try
    End Sub

    ''' <summary>
    ''' Calls delet_hamzaphp with the table name, loads the photo whose txt matches r_photo into
    ''' PictureBox1, and then inserts that image into hamzaphp.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")

            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk4 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' Only exactly one match uses the stored photo. Zero matches, or two or more, fall
            ' back to the wph.jpg file.
            If kk4 = 0 Then
                Dim r_img As Byte()
                r_img = data_set4.Tables(0).Rows(kk4)("photo")
                Dim strm As New MemoryStream(r_img)
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(strm)
            Else
                ' pp1 is joined to the file name directly, so it has to end with a path separator.
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If

            Dim ms As New MemoryStream
            ' RawFormat keeps the encoding the image was loaded in, so a stored JPEG goes back in
            ' as JPEG.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)

            Dim PictureByteArray() As Byte = ms.ToArray
            ms.Close()
            Dim Con As New SqlConnection(CSUD)

            Dim Cmd As New SqlCommand

            Dim SqlString As String
            SqlString = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"

            Dim cmd1 As SqlCommand = New SqlCommand(SqlString, Con)
            cmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = PictureByteArray

            Con.Open()
            cmd1.ExecuteNonQuery()
            Con.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5380")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose t1 column equals t2. Errors are shown in a message
    ''' box, not thrown, so callers carry on.
    ''' </summary>
    Public Sub Delet_record92(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        '*******************

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' table_name and t1 are placed straight into the SQL text, so they must be valid
        ' identifiers; only t2 is sent as a parameter.
        Dim query As String = "delete from " + table_name + " where " + t1 + " = @t2 "

        Dim Scmd As New SqlCommand(query, oCmd.Connection)
        Scmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try

            oCmd.Connection.Open()
            Scmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5379")
        Finally
            ' The connection is closed whether or not the delete worked.
            oCmd.Connection.Close()
        End Try

    End Sub
    ' ****************************************************************************************************
    Private Sub ToolStripSplitButton3_ButtonClick(sender As System.Object, e As System.EventArgs) Handles ToolStripSplitButton3.ButtonClick
        ' Reloads the invoice named in invoice_id1, logs the print action, applies the printer and
        ' paper from drarador014 and prints.
        Try
            temp1 = "d"
            Dim tarkhnameg As String = "فاتورة"
            Dim indexNo As Integer = "1"

            pageNum = "0"

            ToolStripTextBox1.Text = invoice_id1
            ' Calling the Leave handler directly runs the same reload the user would trigger by
            ' leaving the box.
            ToolStripTextBox1_Leave(sender, e)

            ' Records the user, the time in both 12- and 24-hour form, the machine name and
            ' address, and the invoice number for this print action.
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة",
                                     "Print", "فواتير عرض السعر", "Quotatione", reselw,
                                     rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address,
                                     tarkhname,
                                     "", "", "", "", "", "", "", "", "", "")
            PrintDocument1.DefaultPageSettings.Landscape = False
            from_row = "0"
            to_row = -1
            Dim keyValue As String
            If temp1 = "d" Then
                strsql12 = "select * from drarador014 where taa164 = @key and taa02= @taa02 and taa05= @taa05"
                keyValue = CStr(indexNo)
            Else
                strsql12 = "select * from drarador014 where taa04 = @key and taa02= @taa02 and taa05= @taa05"
                keyValue = If(Convert.ToString(temp1), "")
            End If

            '*******************
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@key", keyValue)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", tarkhnameg)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(Convert.ToString(snnb3), ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' *******************
            If kk12 >= 0 Then
                ' When more than one settings row matches, the last one returned is used.
                data_row12 = data_set12.Tables(0).Rows(kk12)

                ' *******************
                If data_row12("taa416").ToString.Trim <> "" Then
                    ' A blank taa416 means the system default printer.
                    Dim printerName As String = data_row12("taa416").ToString.Trim
                    PrintDocument1.PrinterSettings.PrinterName = printerName
                Else
                    PrintDocument1.PrinterSettings.PrinterName = DefaultPrinterName
                End If
                ' *******************
                If data_row12("taa721") = "افقي" Then
                    PrintDocument1.DefaultPageSettings.Landscape = True
                    If data_row12("taa479") = "A4" Then
                        ' PaperSize takes hundredths of an inch, so 1100 by 850 is 11 by 8.5
                        ' inches. A taa479 value other than "A4" or "A5" leaves the paper size
                        ' untouched.
                        PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("A4", 1100, 850)
                    ElseIf data_row12("taa479") = "A5" Then
                        PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("custom", 600, 850)

                    End If
                ElseIf data_row12("taa479") = "A4" Then
                    PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("A4", 850, 1100)
                ElseIf data_row12("taa479") = "A5" Then
                    PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("custom", 850, 600)


                End If
            End If
            ' With no matching row, the print goes out with whatever printer and paper
            ' PrintDocument1 already had.
            PrintDocument1.Print()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4279")
        Finally
            ' pageNum goes back to zero even when printing fails, so the next print starts from
            ' the first page.
            pageNum = "0"
        End Try
    End Sub
    Private ReadOnly Property DefaultPrinterName() As String
        Get
            ' *******************

            Dim oPS As New System.Drawing.Printing.PrinterSettings
            ' A freshly created PrinterSettings points at the system default printer.
            Return oPS.PrinterName
        End Get
    End Property
    ''' <summary>
    ''' Prints using the clicked item's text as temp1. It does not look up drarador014, so the
    ''' printer and paper left by the last print stay in effect.
    ''' </summary>
    Private Sub ToolStripSplitButton3_DropDownItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        ' *******************
        temp1 = e.ClickedItem.Text.ToString
        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = 0
        to_row = -1
        PrintDocument1.Print()
        ' *******************
    End Sub
    ''' <summary>
    ''' Sets now_date_exp to the first v_end at which the running balance of the item's table
    ''' becomes positive, and keeps ffdate when none does.
    ''' </summary>
    Public Sub chek_date_ex(ByVal t1 As String)
        Try
            Dim r0_n1 As Decimal
            Dim r0_n2 As Decimal
            Dim r0_n3 As Decimal
            Dim unit1 As String
            Dim unit2 As String
            Dim unit3 As String
            Dim ttt1 As String

            now_date_exp = ffdate

            '******************
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                r0_n1 = data_row3("sub1")
                r0_n2 = data_row3("sub2")
                unit1 = data_row3("unite1")
                unit2 = data_row3("unite2")
                unit3 = data_row3("unite3")
                r0_n3 = 0
            Else
                Exit Sub
            End If

            ttt1 = Get_t(t1, 1)

            ' Ordering by v_end keeps equal dates next to each other, so the check below can skip
            ' repeats.
            query3 = "select * from " & ttt1 & " order by v_end"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' jard_exp replaces data_set3, so the loop keeps this table of dates.
            Dim dates_table As DataTable = data_set3.Tables(0)
            ' For example, with in 10 and out 10 at D1, then in 4 at D2, D1 sums to 0 and is
            ' passed over, while D2 sums to 4 and becomes now_date_exp.
            For i As Integer = 0 To kk3 Step 1
                data_row3 = dates_table.Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3("v_end")
                    If CDec(jard_exp(ttt1, r1_n1)) > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    Else
                        r1_n2 = r1_n1
                    End If
                Else
                    r1_n1 = data_row3("v_end")
                    ' A date equal to the previous one was already checked, so jard_exp is not
                    ' called again for it.
                    If r1_n1 <> r1_n2 Then
                        If CDec(jard_exp(ttt1, r1_n1)) > 0 Then
                            now_date_exp = r1_n1
                            Exit For
                        Else
                            r1_n2 = r1_n1
                        End If
                    End If

                End If

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3010")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the total of a_in minus the total of a_out over all rows of table t1 with v_end up
    ''' to t2. Any error returns 0, which chek_date_ex treats as not positive.
    ''' </summary>
    Public Function jard_exp(ByVal t1 As String, ByVal t2 As String)
        Dim m1 As Decimal
        Dim m2 As Decimal

        Try

            ' t1 is placed straight into the SQL text as a table name; only the date is sent as a
            ' parameter.
            query3 = "select * from " & t1 & " where v_end <= @t2"
            ' Writes the same shared query3, data_adapter3, data_set3, kk3 and data_row3 fields
            ' that chek_date_ex uses, which keeps its own table of dates for its loop.
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            m1 = 0
            m2 = 0
            For i As Integer = 0 To kk3 Step 1
                data_row3 = data_set3.Tables(0).Rows(i)
                m1 = m1 + data_row3("a_in")
                m2 = m2 + data_row3("a_out")
            Next
            Return m1 - m2
        Catch ex As Exception
            Return 0D
        End Try
    End Function

    Private Sub ToolStripMenuItem29_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem29.Click
        'tameel matrial
        Try
            lode_mat11 = i_kode
            Dim NewForm As New Form27
            ' Show is modeless, so this handler returns at once and the new form runs alongside
            ' this one.
            NewForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4034")
        End Try
    End Sub

End Class
