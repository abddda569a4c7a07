' Builds the invoice QR code shown in PictureBox9, looks up a membership card when Enter is
' pressed in TextBox6, and fills the branch, warehouse and cash-account pickers from the database.
' qr02 turns five invoice fields into tag-length-value hex through convertTohex, StrToHex,
' ToByteArray and ToHex, converts that hex to Base64 with HexToBase64, and encodes the result.
' qr01 encodes a readable multi-line text instead. Both read the seller, VAT number and totals
' from shared variables and labels. convertTohex and StrToHex also share decValue, which holds the
' byte count of the field being encoded.
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the input two characters at a time as one hex byte and returns the bytes as Base64, so
    ''' "0102" gives bytes 1 and 2 and then "AQI=".
    ''' </summary>
    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            Dim bytes As Byte()
            ' Integer division sizes the array, so a trailing odd character is ignored, and an
            ' empty string gives a zero-length array and an empty result.
            ReDim bytes(strInput.Length \ 2 - 1)
            For i = 0 To bytes.Length - 1
                Dim item = strInput.Substring(i * 2, 2)
                ' Convert.ToByte with base 16 accepts both cases, so the uppercase length digits
                ' and the lowercase value digits from convertTohex parse alike.
                bytes(i) = Convert.ToByte(item, 16)
            Next
            HexToBase64 = Convert.ToBase64String(bytes)
        Catch ex As Exception
            ' Any parse failure, including a non-hex pair, returns the literal "-1", and callers
            ' encode that text as given.
            Return "-1"
        End Try
    End Function

    ''' <summary>
    ''' Builds the TLV payload, tags 01 to 05 for seller, VAT number, timestamp, total with VAT and
    ''' VAT amount, puts its Base64 in TextBox18 and renders it as a 390 by 390 QR code.
    ''' </summary>
    Private Sub qr02()
        Try
            ' When bas763 is "1" the timestamp is UTC in ISO form and the logo is overlaid;
            ' otherwise the local date and Label30's time are used and no logo is drawn.
            If bas763 = "1" Then
                '-----بناء الرمز البارى خيار جديد------------------------------
                Dim ttt, AA, BB As String
                Dim q1, q3, q4, q5, q6 As String
                '----seller---------888-------
                q1 = ""
                ' A blank field is left out entirely, so the payload holds only the tags whose
                ' values are present.
                If bas740 <> "" Then q1 = convertTohex("01", bas740)
                '----reg number-------999-------------
                q3 = ""
                If bas741 <> "" Then q3 = convertTohex("02", bas741)
                '----date iso8601---000------------
                q4 = ""
                ' The picker's value is converted to UTC before both the date part and the time
                ' part are formatted from it.
                AA = Format(DateTimePicker1.Value.ToUniversalTime(), "yyyy-MM-dd")
                BB = Format(DateTimePicker1.Value.ToUniversalTime(), "HH:mm:ss")
                ' Gives the UTC time as yyyy-MM-ddTHH:mm:ss with a Z appended. HH is 24-hour, and
                ' Format uses the current culture's calendar.
                qr002 = AA + "T" + BB + "Z"
                If qr002 <> "" Then q4 = convertTohex("03", qr002)
                '----total with vat---111--------------
                q5 = ""
                qr004 = Label56.Text
                If qr004 <> "" Then q5 = convertTohex("04", qr004)
                '----vat total----222--------------------
                q6 = ""
                qr005 = Label42.Text
                If qr005 <> "" Then q6 = convertTohex("05", qr005)
                '---t---
                ttt = q1 + q3 + q4 + q5 + q6
                '---bin---
                TextBox18.Text = HexToBase64(ttt)
                '---------عمل الباركود------------------------
                Dim img As New Bitmap(PictureBox10.Image)
                ' The QR encodes TextBox18's text, so whatever HexToBase64 returned, "-1"
                ' included, is what gets scanned.
                Dim qrWriter As New ZXing.MultiFormatWriter
                Dim zxHints As New Dictionary(Of ZXing.EncodeHintType, Object)
                Dim BitMatrix As ZXing.Common.BitMatrix
                zxHints.Add(ZXing.EncodeHintType.CHARACTER_SET, "UTF-8")
                ' Level H lets about 30% of the codewords be lost, which leaves room for the logo
                ' that covers the centre.
                zxHints.Add(ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.H)
                BitMatrix = qrWriter.encode(TextBox18.Text, ZXing.BarcodeFormat.QR_CODE, 390, 390, zxHints)
                Dim QRImage As Bitmap = New ZXing.BarcodeWriter().Write(BitMatrix)

                ' getEnclosingRectangle returns left, top, width and height, so indexes 2 and 3
                ' are the width and height of the dark modules' area.
                Dim logoRect = BitMatrix.getEnclosingRectangle
                ' The logo is 1/3.5 of the code area but never wider than the logo image; a width
                ' of 350 gives CInt(100) = 100, and an 80-pixel logo then stays at 80.
                Dim logoWidthConstrain = Math.Min(CInt(logoRect(2) / 3.5), img.Width)
                Dim logoHeightConstrain = Math.Min(CInt(logoRect(3) / 3.5), img.Height)
                ' Centres the logo; with a 390-pixel image and an 80-pixel logo, logoX = CInt(310
                ' / 2) = 155.
                Dim logoX = CInt((QRImage.Width - logoWidthConstrain) / 2)
                Dim logoY = CInt((QRImage.Height - logoHeightConstrain) / 2)
                Dim finalImg = New Bitmap(QRImage.Width, QRImage.Height, Imaging.PixelFormat.Format32bppArgb)
                Using graph = Graphics.FromImage(finalImg)
                    graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    graph.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    graph.DrawImage(QRImage, 0, 0)
                End Using
                Dim blackboxGraph = Graphics.FromImage(finalImg)
                ' The white box is filled first, so transparent parts of the logo show white
                ' rather than QR modules.
                blackboxGraph.FillRectangle(Brushes.White, logoX, logoY, logoWidthConstrain, logoHeightConstrain)
                blackboxGraph.DrawImage(img, logoX, logoY, logoWidthConstrain, logoHeightConstrain)
                blackboxGraph.Dispose()
                ' img is a new Bitmap copied from PictureBox10's image, so disposing it leaves
                ' PictureBox10 untouched.
                img.Dispose()
                QRImage.Dispose()
                Dim oldImage As Image = PictureBox9.Image
                PictureBox9.Image = finalImg
                ' The old image is disposed only after PictureBox9 points at the new one, so the
                ' control never paints a disposed bitmap.
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Else
                Dim ttt As String
                Dim q1, q3, q4, q5, q6 As String
                '----seller---------888-------
                q1 = ""
                If bas740 <> "" Then q1 = convertTohex("01", bas740)
                '----reg number-------999-------------
                q3 = ""
                If bas741 <> "" Then q3 = convertTohex("02", bas741)
                '----date iso8601---000------------
                q4 = ""
                ' The timestamp is the picker's local date, a space, Label30's text and ":00", so
                ' a label of "14:05" yields a time part of "14:05:00".
                qr002 = Format(DateTimePicker1.Value, "yyyy-MM-dd")
                qr002 = qr002 + " " + Label30.Text + ":00"
                If qr002 <> "" Then q4 = convertTohex("03", qr002)
                '----total with vat---111--------------
                q5 = ""
                qr004 = Label56.Text
                If qr004 <> "" Then q5 = convertTohex("04", qr004)
                '----vat total----222--------------------
                q6 = ""
                qr005 = Label42.Text
                If qr005 <> "" Then q6 = convertTohex("05", qr005)
                '---t---
                ttt = q1 + q3 + q4 + q5 + q6
                '---bin---
                TextBox18.Text = HexToBase64(ttt)
                '---------عمل الباركود------------------------
                Dim qrWriter As New ZXing.MultiFormatWriter
                Dim zxHints As New Dictionary(Of ZXing.EncodeHintType, Object)
                Dim bitMatrix As ZXing.Common.BitMatrix
                zxHints.Add(ZXing.EncodeHintType.CHARACTER_SET, "UTF-8")
                zxHints.Add(ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.H)
                ' This branch draws no logo, so the whole QR stays unobstructed.
                bitMatrix = qrWriter.encode(TextBox18.Text, ZXing.BarcodeFormat.QR_CODE, 390, 390, zxHints)
                Dim QRImage As Bitmap = New ZXing.BarcodeWriter().Write(bitMatrix)
                Dim logoRect = bitMatrix.getEnclosingRectangle
                Dim finalImg = New Bitmap(QRImage.Width, QRImage.Height, Imaging.PixelFormat.Format32bppArgb)
                Using graph = Graphics.FromImage(finalImg)
                    graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    graph.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    graph.DrawImage(QRImage, 0, 0)
                End Using
                QRImage.Dispose()
                Dim oldImage As Image = PictureBox9.Image
                PictureBox9.Image = finalImg
                If oldImage IsNot Nothing Then oldImage.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5418")
        End Try
    End Sub

    ''' <summary>
    ''' Returns tag, two-digit hex byte length, then the value's UTF-8 hex; "SA" under tag "01"
    ''' gives "01" &amp; "02" &amp; "5341" = "01025341".
    ''' </summary>
    Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        Dim strHex As String = ""
        ' decValue must be zeroed before StrToHex runs, because StrToHex only adds to it and
        ' Hex(decValue) reads it afterwards.
        decValue = 0
        Dim strHex2 As String = StrToHex(mtxt)
        ' Hex gives uppercase digits and one digit is padded to two, so the length field is two
        ' characters only for lengths up to 255.
        strHex = Hex(decValue)
        If Len(strHex) = 1 Then
            strHex = "0" & strHex
        End If
        convertTohex = mtag & strHex & strHex2
    End Function

    ''' <summary>
    ''' Walks the text one character at a time, appends each character's UTF-8 bytes as lowercase
    ''' hex and adds their count to decValue.
    ''' </summary>
    Function StrToHex(ByRef Datastring As String) As String

        Dim inputString As String = Datastring
        Dim encoding As New UTF8Encoding

        Dim bytes As Byte() = encoding.GetBytes(inputString)
        ' The text is encoded to UTF-8 and decoded back before the walk, so the loop runs over
        ' that round-tripped copy.
        Dim input As String = encoding.GetString(bytes)

        Dim text As String = ""
        Dim res As String = ""


        While input.Length > 0
            Dim cutText As String = input.Substring(0, 1).ToString
            ' The count is in bytes, not characters: an Arabic letter such as "م" adds 2 to
            ' decValue and "d985" to the result.
            decValue += ToByteArray(cutText).Length
            text = ToHex(ToByteArray(cutText))
            input = input.Substring(1, input.Length - 1)
            res += text
        End While

        StrToHex = res

    End Function

    ''' <summary>
    ''' UTF-8 bytes of the text; used both for counting bytes and for producing hex.
    ''' </summary>
    Function ToByteArray(data As String) As Byte()
        Return Encoding.UTF8.GetBytes(data)
    End Function

    ''' <summary>
    ''' Two lowercase hex digits per byte, so byte 10 becomes "0a" and the result is always twice
    ''' the byte count long.
    ''' </summary>
    Function ToHex(data As Byte()) As String

        Dim stringBuilder1 As New StringBuilder(String.Empty)

        For Each character As Byte In data
            stringBuilder1.Append(character.ToString("x2"))
        Next

        ToHex = stringBuilder1.ToString

    End Function

    ''' <summary>
    ''' Encodes a readable text QR of 410 by 410 pixels with the logo overlaid, built from the same
    ''' shared seller and total values as qr02.
    ''' </summary>
    Private Sub qr01()

        Try
            ' Nothing happens while ff_lode is 1, leaving PictureBox9 and TextBox17 as they were.
            If ff_lode = 1 Then Exit Sub
            qr001 = TextBox4.Text.Trim
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            qr003 = Label30.Text.Trim
            qr004 = Label56.Text
            qr005 = Label42.Text
            nline = System.Environment.NewLine
            Dim img As New Bitmap(PictureBox10.Image)
            Dim qrWriter As New ZXing.MultiFormatWriter
            Dim zxHints As New Dictionary(Of ZXing.EncodeHintType, Object)
            Dim bitMatrix As ZXing.Common.BitMatrix
            zxHints.Add(ZXing.EncodeHintType.CHARACTER_SET, "UTF-8")
            zxHints.Add(ZXing.EncodeHintType.ERROR_CORRECTION, ZXing.QrCode.Internal.ErrorCorrectionLevel.H)
            ' Lines are joined with the system newline, and the two total lines carry Arabic
            ' captions for total with VAT and VAT amount.
            TextBox17.Text = bas740 + nline & "VAT NO. " + bas741 + nline & "Address. " + bas745 + nline & _
                             "Sales NO. " + qr001 + nline & "Date : " + qr002 + " " + qr003 + nline & _
                             "المجموع شامل الضريبة : " + qr004 + nline & "ضريبة القيمة المضافة : " + qr005
            bitMatrix = qrWriter.encode(TextBox17.Text, ZXing.BarcodeFormat.QR_CODE, 410, 410, zxHints)
            Dim QRImage As Bitmap = New ZXing.BarcodeWriter().Write(bitMatrix)

            Dim logoRect = bitMatrix.getEnclosingRectangle
            ' Same logo sizing and centring as qr02, so a 410-pixel image places an 80-pixel logo
            ' at CInt(330 / 2) = 165.
            Dim logoWidthConstrain = Math.Min(CInt(logoRect(2) / 3.5), img.Width)
            Dim logoHeightConstrain = Math.Min(CInt(logoRect(3) / 3.5), img.Height)
            Dim logoX = CInt((QRImage.Width - logoWidthConstrain) / 2)
            Dim logoY = CInt((QRImage.Height - logoHeightConstrain) / 2)
            Dim finalImg = New Bitmap(QRImage.Width, QRImage.Height, Imaging.PixelFormat.Format32bppArgb)
            Using graph = Graphics.FromImage(finalImg)
                graph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                graph.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                graph.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                graph.DrawImage(QRImage, 0, 0)
            End Using
            Dim blackboxGraph = Graphics.FromImage(finalImg)
            blackboxGraph.FillRectangle(Brushes.White, logoX, logoY, logoWidthConstrain, logoHeightConstrain)
            blackboxGraph.DrawImage(img, logoX, logoY, logoWidthConstrain, logoHeightConstrain)
            blackboxGraph.Dispose()
            img.Dispose()
            QRImage.Dispose()
            Dim oldImage As Image = PictureBox9.Image
            PictureBox9.Image = finalImg
            If oldImage IsNot Nothing Then oldImage.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5351")
        End Try

    End Sub

    ''' <summary>
    ''' Escape clears and refocuses TextBox6, any other key but Enter is ignored, and Enter looks up
    ''' the card number in libraa08.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Escape) Then
                TextBox6.Text = ""
                TextBox6.Select()
                TextBox6.Focus()
                Exit Sub
            End If
            If e.KeyChar <> ChrW(Keys.Enter) Then Return
            strSQL43 = "Select * from libraa08 where taa05 = @taa05 "
            data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)
            ' Val keeps only the leading number, so "007" is sent as "7", "12abc" as "12" and
            ' non-numeric text as "0".
            data_adapter43.SelectCommand.Parameters.AddWithValue("@taa05", CStr(Val(TextBox6.Text.Trim)))
            data_set43 = New DataSet
            data_adapter43.Fill(data_set43)
            ' When several rows match, the last one fills the fields.
            kk43 = data_set43.Tables(0).Rows.Count - 1
            If kk43 >= 0 Then
                data_row43 = data_set43.Tables(0).Rows(kk43)
                TextBox6.Text = data_row43("taa05")
                TextBox7.Text = data_row43("taa04")
                TextBox8.Text = data_row43("taa15")
                Label45.Text = data_row43("taa02")
            Else
                ' close_lan 1 or 3 asks in Arabic and 2 asks in English; with any other value an
                ' unmatched number leaves the fields as they are.
                If close_lan = 1 Or close_lan = 3 Then
                    If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        ' Cancel clears the number, TextBox7 and Label45, while TextBox8 keeps its
                        ' value.
                        TextBox6.Text = ""
                        TextBox7.Text = ""
                        Label45.Text = ""
                        Exit Sub
                    Else
                        ' moubb198 passes the typed number to the new Form198 before it is shown.
                        moubb198 = TextBox6.Text.Trim
                        Dim Form198_1 = New Form198
                        Form198_1.Show()
                        Exit Sub
                    End If
                ElseIf close_lan = 2 Then
                    If MessageBox.Show("There is no membership card for this portal number Do you want to create a new membership card for this customer?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                        TextBox6.Text = ""
                        TextBox7.Text = ""
                        Label45.Text = ""
                        Exit Sub
                    Else
                        moubb198 = TextBox6.Text.Trim
                        Dim form198any = New Form198
                        form198any.Show()
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4648")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the branches from drarador026 into the two toolstrip pickers, one per name column, and
    ''' into ComboBox1, then selects a branch and stores its names in branch_ar and branch_en.
    ''' </summary>
    Public Sub ToolStripCombo2()
        Dim bb1, bb0 As String
        Try
            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox2.Items.Clear()
            ComboBox1.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ' The "all branches" entry is added once, before the first branch, so it is always
                ' item 0 of ComboBox1 when rows exist.
                If i = 0 Then ComboBox1.Items.Add("كل الفروع")
                ToolStripComboBox1.Items.Add(data_row13("taa01"))
                ComboBox1.Items.Add(data_row13("taa01"))
                ToolStripComboBox2.Items.Add(data_row13("taa02"))
                ' reselbox is a branch name in either language (Form72 offers the names of its
                ' interface's language); bb0 and bb1 stay unset when no row matches, leaving the boxes empty.
                If data_row13("taa01") = reselbox Or data_row13("taa02") = reselbox Then
                    bb0 = data_row13("taa01")
                    bb1 = data_row13("taa02")
                End If
            Next
            ' A non-empty reselbox selects the last matching row's names; otherwise reselw and
            ' rsbar are shown as the defaults.
            If reselbox <> "" Then
                ToolStripComboBox1.Text = bb0
                branch_ar = ToolStripComboBox1.Text
                ToolStripComboBox2.Text = bb1
                branch_en = ToolStripComboBox2.Text
            Else
                ToolStripComboBox1.Text = reselw
                branch_ar = ToolStripComboBox1.Text
                ToolStripComboBox2.Text = rsbar
                branch_en = ToolStripComboBox2.Text
            End If
            ' With no branch rows ComboBox1 has no items, Items(0) throws, and the error message
            ' is shown.
            ComboBox1.Text = ComboBox1.Items(0)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4160")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the two warehouse pickers from stores1, ordered by sdef, and selects the warehouse
    ''' held in stor1 and stor2.
    ''' </summary>
    Public Sub ToolStripCombo4()
        Try
            ToolStripComboBox4.Items.Clear()
            ToolStripComboBox5.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no warehouses the user is told to define some, this form closes, stor is set to
            ' "1" and Form62 is opened.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", vbInformation + vbMsgBoxRight, "تنبيه")
                Dim Form62_1 = New Form62
                Me.Close()
                stor = "1"
                Form62_1.Show()
                Exit Sub
            End If
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ToolStripComboBox4.Items.Add(data_row2("sname"))
                ToolStripComboBox5.Items.Add(data_row2("sname1"))
                ' With bas187 blank the first row becomes the selection; otherwise the row whose
                ' sname equals bas187 does, and with no match stor1 and stor2 keep their earlier
                ' values.
                If i = 0 And bas187 = "" Then
                    stor1 = data_row2("sname")
                    stor2 = data_row2("sname1")
                ElseIf data_row2("sname") = bas187 Then
                    stor1 = bas187
                    stor2 = data_row2("sname1")
                End If
            Next
            ToolStripComboBox4.Text = stor1
            ToolStripComboBox5.Text = stor2
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4877")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ToolStripComboBox6 and ComboBox18 with the acom value of accounts whose trea21 is '1',
    ''' ordered by fraction, and selects bas162 in both.
    ''' </summary>
    Public Sub ToolStripCombo6()
        Try
            ToolStripComboBox6.Items.Clear()
            ComboBox18.Items.Clear()
            strSQL4 = "select * from treetable where trea21 = '1' order by fraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' With no such accounts the form closes after a message in the chosen language; for
            ' any other close_lan the empty loop runs and bas162 is still set.
            If kk4 < 0 Then
                If close_lan = 1 Or close_lan = 3 Then
                    MsgBox("الرجاء التأكد من وجود حسابات نقدية في دليل الحسابات", vbInformation + vbMsgBoxRight, "تنبيه")
                    Me.Close()
                    Exit Sub
                ElseIf close_lan = 2 Then
                    MsgBox("Please make sure you have cash accounts in the accounts tree", vbInformation + vbMsgBoxRight, "Warning")
                    Me.Close()
                    Exit Sub
                End If
            End If
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                ToolStripComboBox6.Items.Add(data_row4("acom"))
                ComboBox18.Items.Add(data_row4("acom"))
            Next
            ' bas162 is set as the text of both boxes even when it matches none of the loaded
            ' items.
            ToolStripComboBox6.Text = bas162
            ComboBox18.Text = bas162
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4881")
        End Try
    End Sub
End Class
