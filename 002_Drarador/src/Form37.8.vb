' Builds the invoice QR code shown in PictureBox1 and handles the form's lookups for payment
' cards, member cards and branches. qr02 packs five values as tag, length and hex-encoded UTF-8
' bytes, then turns the hex into Base64 and encodes that text; qr01 encodes a readable multi-line
' text instead. Both render a 390-pixel QR with ZXing at error-correction level H and can stamp
' the PictureBox9 image in the middle. convertTohex and StrToHex share the form field decValue:
' convertTohex zeroes it, StrToHex adds each character's byte count, and convertTohex then reads
' the total as the length byte. The card handlers fill per-slot fields from table drarador021 and
' share one set of query fields.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Drawing.Drawing2D
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a hex string into Base64 by reading it two characters at a time, for example "0102"
    ''' becomes the bytes 1 and 2 and then "AQI=".
    ''' </summary>
    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            ' Integer division sizes the buffer, so an odd trailing character is ignored and an
            ' empty input gives an empty array and an empty result.
            Dim arrBuffer(strInput.Length \ 2 - 1) As Byte
            Dim bytePacket As String
            For i = 0 To arrBuffer.Length - 1
                bytePacket = strInput.Substring(i * 2, 2)
                ' Base 16 parsing accepts upper and lower case, so the mixed-case output of
                ' convertTohex is accepted; any other character throws and lands in the Catch.
                arrBuffer(i) = Convert.ToByte(bytePacket, 16)
            Next
            HexToBase64 = Convert.ToBase64String(arrBuffer)
        Catch ex As Exception

            ' "-1" is returned in place of an exception; qr02 puts whatever comes back into
            ' TextBox12 and the QR.
            HexToBase64 = "-1"

        End Try
    End Function
    ''' <summary>
    ''' Builds the tag-length-value QR: each non-empty value becomes one record, the records are
    ''' joined in tag order 01 to 05, and the joined hex is shown as Base64 and encoded.
    ''' </summary>
    Private Sub qr02()
        Try
            ' "1" selects a UTC timestamp and the centred logo; any other value keeps local time
            ' and draws no logo.
            If bas763 = "1" Then
                Dim rtag001 As String = ""
                If bas740 <> "" Then
                    ' Tag 01 carries bas740 and tag 02 carries bas741, the same values qr01 prints
                    ' first and after "VAT NO.".
                    rtag001 = convertTohex("01", bas740)
                End If
                Dim rtag002 As String = ""
                If bas741 <> "" Then
                    rtag002 = convertTohex("02", bas741)
                End If
                Dim rtag003 As String = ""
                Dim s As String
                Dim t As String
                s = Format(DateTimePicker1.Value.ToUniversalTime(), "yyyy-MM-dd")
                t = Format(DateTimePicker1.Value.ToUniversalTime(), "HH:mm:ss")
                ' The picker's value is converted to UTC and written with a "Z" and a 24-hour
                ' clock, for example "2024-01-05T14:30:00Z".
                qr002 = s + "T" + t + "Z"
                ' qr002 is never empty at this point, so tag 03 is always written; the other tags
                ' are left out entirely when their value is empty, not written with length zero.
                If qr002 <> "" Then
                    rtag003 = convertTohex("03", qr002)
                End If
                Dim rtag004 As String = ""
                ' Label56 and Label53 are the values qr01 labels as total including tax and as
                ' value added tax.
                qr004 = Label56.Text
                If qr004 <> "" Then
                    rtag004 = convertTohex("04", qr004)
                End If
                Dim rtag005 As String = ""
                qr005 = Label53.Text
                If qr005 <> "" Then
                    rtag005 = convertTohex("05", qr005)
                End If
                ' Example: tag 04 with "115.00" adds "04" + "06" + "3131352e3030"; a missing value
                ' adds nothing, so the remaining records simply close up.
                Dim rallhex As String = rtag001 + rtag002 + rtag003 + rtag004 + rtag005
                ' The Base64 text, not the hex, is what the QR carries.
                TextBox12.Text = HexToBase64(rallhex)
                ' Copying PictureBox9.Image throws when it holds no image, which ends up in the
                ' Catch below.
                Dim overlayImage As New Bitmap(PictureBox9.Image)
                Dim bcodeWrite As New ZXing.MultiFormatWriter
                Dim qrHints = New Dictionary(Of ZXing.EncodeHintType, Object)
                qrHints.Add(ZXing.EncodeHintType.CHARACTER_SET, "UTF-8")
                ' Level H lets a QR be read with about 30% of it damaged, which leaves room for
                ' the logo covering the centre.
                qrHints.Add(ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.H)
                Dim MyBitMatrix As ZXing.Common.BitMatrix = bcodeWrite.encode(TextBox12.Text, ZXing.BarcodeFormat.QR_CODE, 390, 390, qrHints)
                Dim MyBitMap As Bitmap = New ZXing.BarcodeWriter().Write(MyBitMatrix)
                ' The enclosing rectangle is left, top, width and height of the dark modules, so
                ' rect(2) and rect(3) measure the symbol without its quiet zone.
                Dim rect = MyBitMatrix.getEnclosingRectangle
                ' The logo takes about 1/3.5 of the symbol, e.g. a 350-pixel symbol gives 100, but
                ' never more than the logo's own pixel size.
                Dim overlayWidth As Integer = Math.Min(CInt(rect(2) / 3.5), overlayImage.Width)
                Dim overlayHeight As Integer = Math.Min(CInt(rect(3) / 3.5), overlayImage.Height)
                ' Centering example: a 390-pixel bitmap with a 100-pixel logo gives (390 - 100) /
                ' 2 = 145.
                Dim overlayX As Integer = CInt((MyBitMap.Width - overlayWidth) / 2)
                Dim overlayY As Integer = CInt((MyBitMap.Height - overlayHeight) / 2)
                ' A fresh 32-bit ARGB canvas receives a copy of the rendered QR, so the logo is
                ' drawn on this copy and MyBitMap is left as rendered.
                Dim newImage As New Bitmap(MyBitMap.Width, MyBitMap.Height, Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.SmoothingMode = SmoothingMode.HighQuality
                    g.CompositingQuality = CompositingQuality.HighQuality
                    g.DrawImage(MyBitMap, 0, 0)
                End Using
                Using graphic As Graphics = Graphics.FromImage(newImage)
                    ' The white fill sits under the logo, so transparent logo pixels show white
                    ' rather than the QR modules beneath.
                    graphic.FillRectangle(Brushes.White, overlayX, overlayY, overlayWidth, overlayHeight)
                    graphic.DrawImage(overlayImage, overlayX, overlayY, overlayWidth, overlayHeight)
                End Using
                overlayImage.Dispose()
                ' The new image is assigned before the old one is disposed, so the PictureBox
                ' never points at a disposed image.
                Dim oldImage As Image = PictureBox1.Image
                PictureBox1.Image = newImage
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Else
                Dim rtag001 As String = ""
                If bas740 <> "" Then
                    rtag001 = convertTohex("01", bas740)
                End If
                Dim rtag002 As String = ""
                If bas741 <> "" Then
                    rtag002 = convertTohex("02", bas741)
                End If
                Dim rtag003 As String = ""
                ' "HH" is the 24-hour clock, so 02:00 and 14:00 produce different text.
                qr002 = Format(DateTimePicker1.Value, "yyyy-MM-dd HH:mm:ss")
                If qr002 <> "" Then
                    rtag003 = convertTohex("03", qr002)
                End If
                Dim rtag004 As String = ""
                qr004 = Label56.Text
                If qr004 <> "" Then
                    rtag004 = convertTohex("04", qr004)
                End If
                Dim rtag005 As String = ""
                qr005 = Label53.Text
                If qr005 <> "" Then
                    rtag005 = convertTohex("05", qr005)
                End If
                Dim rallhex As String = rtag001 + rtag002 + rtag003 + rtag004 + rtag005
                TextBox12.Text = HexToBase64(rallhex)
                Dim bcodeWrite As New ZXing.MultiFormatWriter
                Dim qrHints = New Dictionary(Of ZXing.EncodeHintType, Object)
                qrHints.Add(ZXing.EncodeHintType.CHARACTER_SET, "UTF-8")
                qrHints.Add(ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.H)
                Dim MyBitMatrix As ZXing.Common.BitMatrix = bcodeWrite.encode(TextBox12.Text, ZXing.BarcodeFormat.QR_CODE, 390, 390, qrHints)
                Dim MyBitMap As Bitmap = New ZXing.BarcodeWriter().Write(MyBitMatrix)
                Dim rect = MyBitMatrix.getEnclosingRectangle
                Dim newImage As New Bitmap(MyBitMap.Width, MyBitMap.Height, Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.SmoothingMode = SmoothingMode.HighQuality
                    g.CompositingQuality = CompositingQuality.HighQuality
                    g.DrawImage(MyBitMap, 0, 0)
                End Using

                ' This branch shows the plain QR without any centre logo.
                PictureBox1.Image = newImage
            End If
        Catch ex As Exception
            ' On any failure the message is shown and PictureBox1 keeps its previous image.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5417")
        End Try
    End Sub
    ''' <summary>
    ''' Returns tag + two-digit length + hex value, e.g. ("01", "AB") gives "01" + "02" + "4142".
    ''' </summary>
    Public Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        Dim rszHex As String = ""
        ' StrToHex only adds to decValue, so without this reset the lengths of earlier fields
        ' would be counted again.
        decValue = 0
        Dim r = StrToHex(mtxt)
        ' Hex gives upper case without padding, so 10 bytes becomes "A" and then "0A"; more than
        ' 255 bytes gives three digits, which are not changed.
        rszHex = Hex(decValue)
        If Len(rszHex) = 1 Then
            rszHex = "0" + rszHex
        End If
        Return mtag + rszHex + r
    End Function
    ''' <summary>
    ''' Returns the lowercase hex of the string's UTF-8 bytes and, as a side effect, adds their
    ''' count to decValue.
    ''' </summary>
    Public Function StrToHex(ByRef Datastring As String) As String
        Dim sChar As String
        Dim iCharBuffer As String
        Dim originalContent As String = Datastring
        Dim utf8Encoder As New System.Text.UTF8Encoding()
        Dim utf8Bytes() As Byte = utf8Encoder.GetBytes(originalContent)
        ' Encoding to UTF-8 and decoding again gives the text that is then split, so the bytes
        ' counted match those written.
        Dim sourceContent2 As String = utf8Encoder.GetString(utf8Bytes)

        iCharBuffer = ""
        StrToHex = ""

        ' Works one UTF-16 character at a time: "A" adds 1 and "41", an Arabic letter such as "م"
        ' adds 2 and "d985".
        Do While sourceContent2.Length > 0
            sChar = sourceContent2.Substring(0, 1).ToString
            decValue = decValue + ToByteArray(sChar).Length
            iCharBuffer = ToHex(ToByteArray(sChar))
            sourceContent2 = sourceContent2.Substring(1, sourceContent2.Length - 1)
            StrToHex = StrToHex & iCharBuffer
        Loop

    End Function
    Public Function ToByteArray(ByVal data As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function

    ''' <summary>
    ''' Each byte becomes two lowercase hex digits, so a zero byte gives "00" and the output length
    ''' is always twice the byte count.
    ''' </summary>
    Public Function ToHex(ByVal data As Byte()) As String
        Dim hex As New StringBuilder(String.Empty)
        For Each b As Byte In data
            hex.Append(b.ToString("x2"))
        Next
        Return hex.ToString
    End Function

    ''' <summary>
    ''' Builds a QR holding readable multi-line invoice text with the PictureBox9 image centred on
    ''' it.
    ''' </summary>
    Private Sub qr01()
        Try


            Try
                ' This copy only tests that PictureBox9 has a usable image; the local name hides
                ' the PictureBox1 control inside this Try only, and on failure the method returns
                ' without a message and without changing the QR.
                Dim PictureBox1 = New Bitmap(PictureBox9.Image)
                PictureBox1.Dispose()
            Catch ex As Exception
                Return
            End Try

            qr001 = TextBox4.Text.Trim
            ' The date uses slashes here, and the time comes from Label30 rather than from the
            ' picker.
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            qr003 = Label30.Text.Trim
            qr004 = Label56.Text
            qr005 = Label53.Text
            nline = Environment.NewLine
            Dim overlayImage As New Bitmap(PictureBox9.Image)
            Dim bcodeWrite As New ZXing.MultiFormatWriter
            Dim qrHints = New Dictionary(Of ZXing.EncodeHintType, Object)
            qrHints.Add(ZXing.EncodeHintType.CHARACTER_SET, "UTF-8")
            qrHints.Add(ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.H)
            ' Plain text that any scanner shows as is; the two Arabic labels read "total including
            ' tax" and "value added tax", and the UTF-8 hint lets them be encoded.
            TextBox11.Text = bas740 + nline + "VAT NO. " + bas741 + nline + "Address. " + bas745 + nline + "Sales NO. " + qr001 + nline + "Date : " + qr002 + " " + qr003 + nline + "المجموع شامل الضريبة : " + qr004 + nline + "ضريبة القيمة المضافة : " + qr005
            Dim MyBitMatrix As ZXing.Common.BitMatrix = bcodeWrite.encode(TextBox11.Text, ZXing.BarcodeFormat.QR_CODE, 390, 390, qrHints)
            Dim MyBitMap As Bitmap = New ZXing.BarcodeWriter().Write(MyBitMatrix)
            Dim rect = MyBitMatrix.getEnclosingRectangle
            ' Same sizing and centering rule as in qr02.
            Dim overlayWidth As Integer = Math.Min(CInt(rect(2) / 3.5), overlayImage.Width)
            Dim overlayHeight As Integer = Math.Min(CInt(rect(3) / 3.5), overlayImage.Height)
            Dim overlayX As Integer = CInt((MyBitMap.Width - overlayWidth) / 2)
            Dim overlayY As Integer = CInt((MyBitMap.Height - overlayHeight) / 2)
            Dim newImage As New Bitmap(MyBitMap.Width, MyBitMap.Height, Imaging.PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(newImage)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.SmoothingMode = SmoothingMode.HighQuality
                g.CompositingQuality = CompositingQuality.HighQuality
                g.DrawImage(MyBitMap, 0, 0)
            End Using
            Using graphic As Graphics = Graphics.FromImage(newImage)
                graphic.FillRectangle(Brushes.White, overlayX, overlayY, overlayWidth, overlayHeight)
                graphic.DrawImage(overlayImage, overlayX, overlayY, overlayWidth, overlayHeight)
            End Using
            overlayImage.Dispose()
            ' newImage holds its own copy of the pixels, so the rendered bitmap can be released.
            MyBitMap.Dispose()
            PictureBox1.Image = newImage
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5351")
        End Try
    End Sub

    ''' <summary>
    ''' Loads card type 1: an empty choice clears its names and resets its two boxes, otherwise the
    ''' matching row fills the slot-1 fields.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        If ComboBox12.Text.Trim = "" Then
            ar_card1 = ""
            en_card1 = ""

            TextBox22.Text = "0"
            TextBox9.Text = ""
        Else
            ' Matching on either taa03 or taa04 lets the combo hold the card name in either
            ' language.
            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' With several matches the last row wins; with none, all slot fields keep their
            ' earlier values.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ar_card1 = data_row2.Item("taa03")
                en_card1 = data_row2.Item("taa04")
                per_bank1 = Val(data_row2.Item("taa05"))
                card_acc1 = data_row2.Item("taa06")
                per_acc1 = data_row2.Item("taa07")
                Top_acc1 = Val(data_row2.Item("taa08"))
                ' Modify_table is applied three times in a row, each call taking the previous
                ' result; the commission value goes through the same chain.
                bank1_acc = Modify_table(card_acc1)
                bank1_acc = Modify_table(bank1_acc)
                bank1_acc = Modify_table(bank1_acc)
                bank1_Commission = Modify_table(per_acc1)
                bank1_Commission = Modify_table(bank1_Commission)
                bank1_Commission = Modify_table(bank1_Commission)


            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for card 1, filling the slot-2 fields and boxes; these handlers share
    ''' strSQL2, data_adapter2, data_set2, kk2 and data_row2.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged
        If ComboBox16.Text.Trim = "" Then
            ar_card2 = ""
            en_card2 = ""
            TextBox25.Text = "0"
            TextBox24.Text = ""
        Else
            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox16.Text)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ar_card2 = data_row2.Item("taa03")
                en_card2 = data_row2.Item("taa04")
                per_bank2 = data_row2.Item("taa05")
                card_acc2 = data_row2.Item("taa06")
                per_acc2 = data_row2.Item("taa07")
                Top_acc2 = Val(data_row2.Item("taa08"))
                bank2_acc = Modify_table(card_acc2)
                bank2_acc = Modify_table(bank2_acc)
                bank2_acc = Modify_table(bank2_acc)
                bank2_Commission = Modify_table(per_acc2)
                bank2_Commission = Modify_table(bank2_Commission)
                bank2_Commission = Modify_table(bank2_Commission)


            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup again for card slot 3.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        If ComboBox17.Text.Trim = "" Then
            ar_card3 = ""
            en_card3 = ""
            TextBox27.Text = "0"
            TextBox26.Text = ""
        Else
            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox17.Text)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ar_card3 = data_row2.Item("taa03")
                en_card3 = data_row2.Item("taa04")
                per_bank3 = data_row2.Item("taa05")
                card_acc3 = data_row2.Item("taa06")
                per_acc3 = data_row2.Item("taa07")
                Top_acc3 = Val(data_row2.Item("taa08"))
                bank3_acc = Modify_table(card_acc3)
                bank3_acc = Modify_table(bank3_acc)
                bank3_acc = Modify_table(bank3_acc)
                bank3_Commission = Modify_table(per_acc3)
                bank3_Commission = Modify_table(bank3_Commission)
                bank3_Commission = Modify_table(bank3_Commission)


            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps ComboBox18 and ToolStripComboBox6 showing the same text and derives box_N from it
    ''' through three Modify_table calls.
    ''' </summary>
    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        Try
            ToolStripComboBox6.Text = ComboBox18.Text
            box_N = Modify_table(ToolStripComboBox6.Text)
            box_N = Modify_table(box_N)
            box_N = Modify_table(box_N)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5112")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the ComboBox18 handler, so a choice in either box sets both and box_N.
    ''' </summary>
    Private Sub ToolStripComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox6.SelectedIndexChanged
        Try
            ComboBox18.Text = ToolStripComboBox6.Text
            box_N = Modify_table(ToolStripComboBox6.Text)
            box_N = Modify_table(box_N)
            box_N = Modify_table(box_N)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5112")
        End Try
    End Sub

    Private Sub ToolStripComboBox6_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox6.Click
        Try
            ComboBox18.Text = ToolStripComboBox6.Text
            box_N = Modify_table(ToolStripComboBox6.Text)
            box_N = Modify_table(box_N)
            box_N = Modify_table(box_N)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5112")
        End Try
    End Sub
    ''' <summary>
    ''' Esc clears the member number; Enter looks the number up in libraa08 and fills the member
    ''' fields, or offers to create a card.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        Try

            If e.KeyChar = Chr(27) Then
                TextBox6.Text = ""
                TextBox6.Select()
                TextBox6.Focus()
            ElseIf e.KeyChar = Chr(13) Then
                ' Val keeps only the leading number, so "12ab" searches for 12 and text without
                ' digits searches for 0.
                strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox6.Text.Trim) & "' "
                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                kk43 = data_set43.Tables(0).Rows.Count - 1
                If kk43 >= 0 Then
                    data_row43 = data_set43.Tables(0).Rows(kk43)
                    ' The box is overwritten with the stored number, so what was typed is replaced
                    ' by the table's form of it; if several rows match, the last one is used.
                    TextBox6.Text = data_row43.Item("taa05")
                    TextBox7.Text = data_row43.Item("taa04")
                    TextBox8.Text = data_row43.Item("taa15")
                    Label45.Text = data_row43.Item("taa02")
                Else
                    ' Asks whether to create a new membership card for this number; anything other
                    ' than OK clears the number, TextBox7 and Label45.
                    If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟",
                                                "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
                                                MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        TextBox6.Text = ""
                        TextBox7.Text = ""
                        Label45.Text = ""

                    Else

                        ' The number is handed over through moubb198, and Show opens Form198
                        ' without waiting, so this handler returns at once.
                        moubb198 = TextBox6.Text.Trim
                        Dim new_form As Form198 = New Form198
                        new_form.Show()

                    End If


                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4648")
        End Try
    End Sub
    ''' <summary>
    ''' Refills the branch lists from drarador026 and sets the current branch in both languages
    ''' together with branch_ar and branch_en.
    ''' </summary>
    Public Sub ToolStripCombo2()
        Dim d, d1 As String
        Try

            ' Clearing first keeps repeated calls from adding the branches twice.
            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox2.Items.Clear()
            ComboBox1.Items.Clear()

            query13 = "select * from drarador026 "


            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            For ik As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(ik)
                ToolStripComboBox1.Items.Add(data_row13.Item("taa01"))
                ToolStripComboBox2.Items.Add(data_row13.Item("taa02"))
                ' The "all branches" entry (كل الفروع) is added once, ahead of the first branch,
                ' and only when the table has rows.
                If ik = 0 Then
                    ComboBox1.Items.Add("كل الفروع")
                End If
                ComboBox1.Items.Add(data_row13.Item("taa01"))
                ' d1 and d keep the Arabic and English names of the row whose name in either language
                ' is reselbox (Form72 offers the names of its interface's language). If no row matches,
                ' both stay Nothing and the branch boxes are given no text.
                If data_row13.Item("taa01") = reselbox Or data_row13.Item("taa02") = reselbox Then
                    d1 = data_row13.Item("taa01")
                    d = data_row13.Item("taa02")
                End If
            Next

            ComboBox1.Text = "كل الفروع"
            ' With no reselbox, reselw and rsbar become the branch names instead of a looked-up
            ' row.
            If reselbox <> "" Then
                ToolStripComboBox1.Text = d1
                branch_ar = ToolStripComboBox1.Text
                ToolStripComboBox2.Text = d
                branch_en = ToolStripComboBox2.Text
            Else
                ToolStripComboBox1.Text = reselw
                branch_ar = ToolStripComboBox1.Text
                ToolStripComboBox2.Text = rsbar
                branch_en = ToolStripComboBox2.Text
            End If



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4160")
        End Try
    End Sub
End Class
