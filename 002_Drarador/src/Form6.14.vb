' Prints one page by drawing values from the form onto a layout that is stored as a single
' database row of drarador014. The method first picks the layout row, keyed either by taa164 or by
' taa04 depending on temp1. It then walks a fixed run of sections. Each section holds an on/off
' flag, a rectangle in millimetres, a font name and point size, and an alignment code. Each
' enabled section draws one value, taken from a text box, label, grid cell or the date picker, or
' text stored in the row itself. Every Font and StringFormat goes into a list that Finally
' disposes, so a failure partway through still releases what was built.
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per printed page, and HasMorePages is never set, so the job ends after this page.
    ''' Rectangles are measured in millimetres because of the PageUnit set below, while font sizes
    ''' stay in points.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Collects each Font and StringFormat as soon as it exists, so Finally can dispose them
        ' even when a later column read or conversion throws.
        Dim gdiItems As New System.Collections.Generic.List(Of IDisposable)
        Try
            ' Fixed value matched against taa02, so only layout rows carrying this value are
            ' considered.
            Dim tit As String = "سند"
            ' Sent as the text "1" for the taa164 match when temp1 is "d".
            Dim nn As Integer = 1
            Dim dat1 As String
            ' Decimals for the two summed figures drawn near the end; each is rounded through
            ' countn before drawing.
            Dim bas1, bas2 As Decimal
            ' Owned by the print system for this page, so it is drawn on but not disposed here.
            Dim draw As System.Drawing.Graphics = e.Graphics
            ' From here on every RectangleF value is in millimetres, so a stored x of 20 starts
            ' text 20 mm from the graphics origin.
            draw.PageUnit = System.Drawing.GraphicsUnit.Millimeter
            ' Formatted once before the query so the date section can draw it; the slash in the
            ' pattern is the current culture's date separator.
            dat1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' temp1 decides which key picks the layout: "d" looks up the row whose taa164 is "1",
            ' and any other value is itself matched against taa04.
            If temp1 = "d" Then
                ' Values travel as parameters, so temp1 and snnb3 are never spliced into the SQL
                ' text.
                strSQL12 = "select * from drarador014 " & "where taa164 = @taa164" & " and taa02= @taa02" & " and taa05= @taa05"
                data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", CStr(nn))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", tit)
                ' A Nothing snnb3 is sent as an empty string, which matches only rows whose taa05
                ' is empty.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' Index of the last matching row, or -1 when nothing matched; when several rows
                ' match, the last one returned is the layout used.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                strSQL12 = "select * from drarador014 " & "where taa04 = @taa04" & " and taa02= @taa02" & " and taa05= @taa05"
                data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                ' A Nothing temp1 is likewise matched as an empty string against taa04.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", If(temp1, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", tit)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If
            ' With no matching layout row nothing is drawn and no message appears, so the page
            ' prints empty.
            If kk12 >= 0 Then
                ' Stored in a field rather than a local, so after printing it still refers to the
                ' row used for this page.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                'الحقل الاول
                Dim taa06, taa07, taa08, taa09, taa10, taa11, taa12, taa13, taa14, taa15, taa16, taa17 As String
                ' Columns are read into Strings and later compared with numbers or passed where
                ' numbers are expected, so implicit conversion applies; a non-numeric value throws
                ' and lands in the Catch.
                taa06 = data_row12("taa06")
                taa07 = data_row12("taa07")
                taa08 = data_row12("taa08")
                taa09 = data_row12("taa09")
                taa10 = data_row12("taa10")
                taa11 = data_row12("taa11")
                taa12 = data_row12("taa12")
                taa13 = data_row12("taa13")
                taa14 = data_row12("taa14")
                taa15 = data_row12("taa15")
                taa16 = data_row12("taa16")
                taa17 = data_row12("taa17")
                ' Declares the fonts for the first six sections; later sections declare their own
                ' next to their use.
                Dim fontt1, fontt2, fontt3, fontt4, fontt5, fontt6 As Font
                ' Family comes from taa12 and size from taa13 converted from text; "12" gives a
                ' bold 12-point font whatever the printer resolution.
                fontt1 = New Font(taa12, taa13, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta1 As StringFormat = New StringFormat()
                ' Added right after creation, so a throw on any following line still disposes it
                ' in Finally.
                gdiItems.Add(fontt1)
                gdiItems.Add(fonta1)
                ' Alignment codes: 1 is Far, 2 is Center, 3 is Near; any other value leaves the
                ' StringFormat at its default of Near. With left-to-right text, Far means the
                ' right edge of the rectangle.
                If taa17 = 1 Then
                    fonta1.Alignment = StringAlignment.Far
                ElseIf taa17 = 2 Then
                    fonta1.Alignment = StringAlignment.Center
                ElseIf taa17 = 3 Then
                    fonta1.Alignment = StringAlignment.Near
                End If
                ' Only a flag of 1 draws. The rectangle takes x from taa11, y from taa10, width
                ' from taa08 and height from taa09. Stored values 20, 15, 80 and 10 give a box 20
                ' mm across, 15 mm down, 80 mm wide and 10 mm tall, and the text wraps inside it.
                If taa06 = 1 Then
                    ' The text is taa07 itself, so this section prints a caption kept in the
                    ' layout rather than a value from the form.
                    draw.DrawString(taa07, fontt1, System.Drawing.Brushes.Black, New RectangleF(taa11, taa10, taa08, taa09), fonta1)
                End If
                ' Later sections repeat the pattern without a text column: flag, width, height, y,
                ' x, font name, point size, and alignment last. Here taa18 is the flag, taa22 the
                ' x and taa28 the alignment.
                Dim taa18, taa19, taa20, taa21, taa22, taa23, taa24, taa25, taa26, taa27, taa28 As String
                taa18 = data_row12("taa18")
                taa19 = data_row12("taa19")
                taa20 = data_row12("taa20")
                taa21 = data_row12("taa21")
                taa22 = data_row12("taa22")
                taa23 = data_row12("taa23")
                taa24 = data_row12("taa24")
                taa25 = data_row12("taa25")
                taa26 = data_row12("taa26")
                taa27 = data_row12("taa27")
                taa28 = data_row12("taa28")
                ' Font name from taa23 and size from taa24, the same offsets as taa12 and taa13 in
                ' the first section.
                fontt2 = New Font(taa23, taa24, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta2 As StringFormat = New StringFormat()
                gdiItems.Add(fontt2)
                gdiItems.Add(fonta2)
                If taa28 = 1 Then
                    fonta2.Alignment = StringAlignment.Far
                ElseIf taa28 = 2 Then
                    fonta2.Alignment = StringAlignment.Center
                ElseIf taa28 = 3 Then
                    fonta2.Alignment = StringAlignment.Near
                End If
                If taa18 = 1 Then
                    ' Val keeps only the leading number in the text box, so "125abc" prints as 125
                    ' and an empty box prints 0. The Double is converted back to text for drawing.
                    draw.DrawString(Val(TextBox1.Text.Trim), fontt2, System.Drawing.Brushes.Black, New RectangleF(taa22, taa21, taa19, taa20), fonta2)
                End If
                Dim taa29, taa30, taa31, taa32, taa33, taa34, taa35, taa36, taa37, taa38, taa39 As String
                ' Each section from here starts eleven columns after the previous one: taa29 is
                ' the flag and taa39 the alignment, following taa18 and taa28.
                taa29 = data_row12("taa29")
                taa30 = data_row12("taa30")
                taa31 = data_row12("taa31")
                taa32 = data_row12("taa32")
                taa33 = data_row12("taa33")
                taa34 = data_row12("taa34")
                taa35 = data_row12("taa35")
                taa36 = data_row12("taa36")
                taa37 = data_row12("taa37")
                taa38 = data_row12("taa38")
                taa39 = data_row12("taa39")
                fontt3 = New Font(taa34, taa35, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta3 As StringFormat = New StringFormat()
                gdiItems.Add(fontt3)
                gdiItems.Add(fonta3)
                If taa39 = 1 Then
                    fonta3.Alignment = StringAlignment.Far
                ElseIf taa39 = 2 Then
                    fonta3.Alignment = StringAlignment.Center
                ElseIf taa39 = 3 Then
                    fonta3.Alignment = StringAlignment.Near
                End If
                If taa29 = 1 Then
                    ' Trimmed, so stray spaces in the box do not shift the aligned text within its
                    ' rectangle.
                    draw.DrawString(TextBox3.Text.Trim, fontt3, System.Drawing.Brushes.Black, New RectangleF(taa33, taa32, taa30, taa31), fonta3)
                End If
                Dim taa40, taa41, taa42, taa43, taa44, taa45, taa46, taa47, taa48, taa49, taa50 As String
                taa40 = data_row12("taa40")
                taa41 = data_row12("taa41")
                taa42 = data_row12("taa42")
                taa43 = data_row12("taa43")
                taa44 = data_row12("taa44")
                taa45 = data_row12("taa45")
                taa46 = data_row12("taa46")
                taa47 = data_row12("taa47")
                taa48 = data_row12("taa48")
                taa49 = data_row12("taa49")
                taa50 = data_row12("taa50")
                fontt4 = New Font(taa45, taa46, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta4 As StringFormat = New StringFormat()
                gdiItems.Add(fontt4)
                gdiItems.Add(fonta4)
                If taa50 = 1 Then
                    fonta4.Alignment = StringAlignment.Far
                ElseIf taa50 = 2 Then
                    fonta4.Alignment = StringAlignment.Center
                ElseIf taa50 = 3 Then
                    fonta4.Alignment = StringAlignment.Near
                End If
                If taa40 = 1 Then
                    ' Draws the trimmed second text box in the rectangle built from taa44, taa43,
                    ' taa41 and taa42.
                    draw.DrawString(TextBox2.Text.Trim, fontt4, System.Drawing.Brushes.Black, New RectangleF(taa44, taa43, taa41, taa42), fonta4)
                End If
                'تاريخ
                Dim taa51, taa52, taa53, taa54, taa55, taa56, taa57, taa58, taa59, taa60, taa61 As String
                ' Columns taa51 to taa61 keep the same eleven-column layout; the drawn value is
                ' dat1 rather than a stored text.
                taa51 = data_row12("taa51")
                taa52 = data_row12("taa52")
                taa53 = data_row12("taa53")
                taa54 = data_row12("taa54")
                taa55 = data_row12("taa55")
                taa56 = data_row12("taa56")
                taa57 = data_row12("taa57")
                taa58 = data_row12("taa58")
                taa59 = data_row12("taa59")
                taa60 = data_row12("taa60")
                taa61 = data_row12("taa61")
                fontt5 = New Font(taa56, taa57, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta5 As StringFormat = New StringFormat()
                gdiItems.Add(fontt5)
                gdiItems.Add(fonta5)
                If taa61 = 1 Then
                    fonta5.Alignment = StringAlignment.Far
                ElseIf taa61 = 2 Then
                    fonta5.Alignment = StringAlignment.Center
                ElseIf taa61 = 3 Then
                    fonta5.Alignment = StringAlignment.Near
                End If
                If taa51 = 1 Then
                    ' Uses dat1 from the top of the method, so the printed date follows the picker
                    ' and not the current date.
                    draw.DrawString(dat1, fontt5, System.Drawing.Brushes.Black, New RectangleF(taa55, taa54, taa52, taa53), fonta5)
                End If
                'عميل
                Dim taa62, taa63, taa64, taa65, taa66, taa67, taa68, taa69, taa70, taa71, taa72 As String
                ' Columns taa62 to taa72 lay out the grid's first cell.
                taa62 = data_row12("taa62")
                taa63 = data_row12("taa63")
                taa64 = data_row12("taa64")
                taa65 = data_row12("taa65")
                taa66 = data_row12("taa66")
                taa67 = data_row12("taa67")
                taa68 = data_row12("taa68")
                taa69 = data_row12("taa69")
                taa70 = data_row12("taa70")
                taa71 = data_row12("taa71")
                taa72 = data_row12("taa72")
                fontt6 = New Font(taa67, taa68, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta6 As StringFormat = New StringFormat()
                gdiItems.Add(fontt6)
                gdiItems.Add(fonta6)
                If taa72 = 1 Then
                    fonta6.Alignment = StringAlignment.Far
                ElseIf taa72 = 2 Then
                    fonta6.Alignment = StringAlignment.Center
                ElseIf taa72 = 3 Then
                    fonta6.Alignment = StringAlignment.Near
                End If
                If taa62 = 1 Then
                    ' The grid cell at (0, 0) is converted to text. An empty grid makes this read
                    ' throw, which ends the page through the Catch and leaves the later sections
                    ' undrawn.
                    draw.DrawString(DataGrid1.Item(0, 0), fontt6, System.Drawing.Brushes.Black, New RectangleF(taa66, taa65, taa63, taa64), fonta6)
                End If
                'الدفع
                Dim taa165, taa166, taa167, taa168, taa169, taa170, taa171, taa172, taa173, taa174, taa175, A_str1, A_str2 As String
                ' This section uses columns taa165 to taa175, placed after taa164 rather than in
                ' sequence with the sections around it.
                taa165 = data_row12("taa165")
                taa166 = data_row12("taa166")
                taa167 = data_row12("taa167")
                taa168 = data_row12("taa168")
                taa169 = data_row12("taa169")
                taa170 = data_row12("taa170")
                taa171 = data_row12("taa171")
                taa172 = data_row12("taa172")
                taa173 = data_row12("taa173")
                taa174 = data_row12("taa174")
                taa175 = data_row12("taa175")
                ' Reads the same grid cell as the previous section. It is then passed through
                ' Get_String_A, and the result is joined to bas42 with one space, so a result "X"
                ' and a bas42 of "Y" print as "X Y".
                A_str1 = DataGrid1.Item(0, 0)
                A_str2 = Get_String_A(A_str1)
                A_str1 = A_str2 & " " & bas42
                Dim fontt7 As Font
                ' Font name from taa170 and size from taa171, the same offsets as in the other
                ' eleven-column sections.
                fontt7 = New Font(taa170, taa171, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta7 As StringFormat = New StringFormat()
                gdiItems.Add(fontt7)
                gdiItems.Add(fonta7)
                If taa175 = 1 Then
                    fonta7.Alignment = StringAlignment.Far
                ElseIf taa175 = 2 Then
                    fonta7.Alignment = StringAlignment.Center
                ElseIf taa175 = 3 Then
                    fonta7.Alignment = StringAlignment.Near
                End If
                If taa165 = 1 Then
                    draw.DrawString(A_str1, fontt7, System.Drawing.Brushes.Black, New RectangleF(taa169, taa168, taa166, taa167), fonta7)
                End If
                'الرقم
                Dim taa73, taa74, taa75, taa76, taa77, taa78, taa79, taa80, taa81, taa82, taa83 As String
                ' Columns taa73 to taa83 continue the eleven-column sequence after taa62.
                taa73 = data_row12("taa73")
                taa74 = data_row12("taa74")
                taa75 = data_row12("taa75")
                taa76 = data_row12("taa76")
                taa77 = data_row12("taa77")
                taa78 = data_row12("taa78")
                taa79 = data_row12("taa79")
                taa80 = data_row12("taa80")
                taa81 = data_row12("taa81")
                taa82 = data_row12("taa82")
                taa83 = data_row12("taa83")
                Dim fontt8 As Font
                fontt8 = New Font(taa78, taa79, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta8 As StringFormat = New StringFormat()
                gdiItems.Add(fontt8)
                gdiItems.Add(fonta8)
                If taa83 = 1 Then
                    fonta8.Alignment = StringAlignment.Far
                ElseIf taa83 = 2 Then
                    fonta8.Alignment = StringAlignment.Center
                ElseIf taa83 = 3 Then
                    fonta8.Alignment = StringAlignment.Near
                End If
                If taa73 = 1 Then
                    ' Draws the grid cell at (0, 1), next to the one used for the previous two
                    ' sections.
                    draw.DrawString(DataGrid1.Item(0, 1), fontt8, System.Drawing.Brushes.Black, New RectangleF(taa77, taa76, taa74, taa75), fonta8)
                End If
                'البنك
                Dim taa84, taa85, taa86, taa87, taa88, taa89, taa90, taa91, taa92, taa93, taa94 As String
                taa84 = data_row12("taa84")
                taa85 = data_row12("taa85")
                taa86 = data_row12("taa86")
                taa87 = data_row12("taa87")
                taa88 = data_row12("taa88")
                taa89 = data_row12("taa89")
                taa90 = data_row12("taa90")
                taa91 = data_row12("taa91")
                taa92 = data_row12("taa92")
                taa93 = data_row12("taa93")
                taa94 = data_row12("taa94")
                Dim fontt9 As Font
                fontt9 = New Font(taa89, taa90, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta9 As StringFormat = New StringFormat()
                gdiItems.Add(fontt9)
                gdiItems.Add(fonta9)
                If taa94 = 1 Then
                    fonta9.Alignment = StringAlignment.Far
                ElseIf taa94 = 2 Then
                    fonta9.Alignment = StringAlignment.Center
                ElseIf taa94 = 3 Then
                    fonta9.Alignment = StringAlignment.Near
                End If
                If taa84 = 1 Then
                    ' Draws the grid cell at (0, 2), continuing across from the one used above.
                    draw.DrawString(DataGrid1.Item(0, 2), fontt9, System.Drawing.Brushes.Black, New RectangleF(taa88, taa87, taa85, taa86), fonta9)
                End If
                'الفعلي
                Dim taa95, taa96, taa97, taa98, taa99, taa100, taa101, taa102, taa103, taa104, taa105 As String
                taa95 = data_row12("taa95")
                taa96 = data_row12("taa96")
                taa97 = data_row12("taa97")
                taa98 = data_row12("taa98")
                taa99 = data_row12("taa99")
                taa100 = data_row12("taa100")
                taa101 = data_row12("taa101")
                taa102 = data_row12("taa102")
                taa103 = data_row12("taa103")
                taa104 = data_row12("taa104")
                taa105 = data_row12("taa105")
                ' Adds the leading numbers of Label17 and Label18; Val gives 0 for a blank label,
                ' so one blank label leaves just the other's value.
                bas1 = CDec(Val(Label17.Text) + Val(Label18.Text))
                ' Goes to text through the countn format string and back, which rounds the sum to
                ' that format's precision. With countn "0.00", 12.3456 becomes "12.35" and then
                ' 12.35.
                bas1 = CDec(CDbl(bas1.ToString(countn)))
                Dim fontt10 As Font
                fontt10 = New Font(taa100, taa101, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta10 As StringFormat = New StringFormat()
                gdiItems.Add(fontt10)
                gdiItems.Add(fonta10)
                If taa105 = 1 Then
                    fonta10.Alignment = StringAlignment.Far
                ElseIf taa105 = 2 Then
                    fonta10.Alignment = StringAlignment.Center
                ElseIf taa105 = 3 Then
                    fonta10.Alignment = StringAlignment.Near
                End If
                If taa95 = 1 Then
                    ' The Decimal is drawn through its default text form, so trailing zeros
                    ' dropped by the round trip do not reappear.
                    draw.DrawString(bas1, fontt10, System.Drawing.Brushes.Black, New RectangleF(taa99, taa98, taa96, taa97), fonta10)
                End If
                'المقيم
                Dim taa106, taa107, taa108, taa109, taa110, taa111, taa112, taa113, taa114, taa115, taa116 As String
                taa106 = data_row12("taa106")
                taa107 = data_row12("taa107")
                taa108 = data_row12("taa108")
                taa109 = data_row12("taa109")
                taa110 = data_row12("taa110")
                taa111 = data_row12("taa111")
                taa112 = data_row12("taa112")
                taa113 = data_row12("taa113")
                taa114 = data_row12("taa114")
                taa115 = data_row12("taa115")
                taa116 = data_row12("taa116")
                ' Same sum and rounding as bas1, here from Label11 and Label12, so both figures
                ' follow the same countn precision.
                bas2 = CDec(Val(Label11.Text) + Val(Label12.Text))
                bas2 = CDec(CDbl(bas2.ToString(countn)))
                Dim fontt11 As Font
                fontt11 = New Font(taa111, taa112, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta11 As StringFormat = New StringFormat()
                gdiItems.Add(fontt11)
                gdiItems.Add(fonta11)
                If taa116 = 1 Then
                    fonta11.Alignment = StringAlignment.Far
                ElseIf taa116 = 2 Then
                    fonta11.Alignment = StringAlignment.Center
                ElseIf taa116 = 3 Then
                    fonta11.Alignment = StringAlignment.Near
                End If
                If taa106 = 1 Then
                    ' Drawn in the rectangle built from taa110, taa109, taa107 and taa108.
                    draw.DrawString(bas2, fontt11, System.Drawing.Brushes.Black, New RectangleF(taa110, taa109, taa107, taa108), fonta11)
                End If
                'من
                Dim taa117, taa118, taa119, taa120, taa121, taa122, taa123, taa124, taa125, taa126, taa127 As String
                taa117 = data_row12("taa117")
                taa118 = data_row12("taa118")
                taa119 = data_row12("taa119")
                taa120 = data_row12("taa120")
                taa121 = data_row12("taa121")
                taa122 = data_row12("taa122")
                taa123 = data_row12("taa123")
                taa124 = data_row12("taa124")
                taa125 = data_row12("taa125")
                taa126 = data_row12("taa126")
                taa127 = data_row12("taa127")
                Dim fontt12 As Font
                fontt12 = New Font(taa122, taa123, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta12 As StringFormat = New StringFormat()
                gdiItems.Add(fontt12)
                gdiItems.Add(fonta12)
                If taa127 = 1 Then
                    fonta12.Alignment = StringAlignment.Far
                ElseIf taa127 = 2 Then
                    fonta12.Alignment = StringAlignment.Center
                ElseIf taa127 = 3 Then
                    fonta12.Alignment = StringAlignment.Near
                End If
                If taa117 = 1 Then
                    ' Label78's text is drawn as shown on the form, without trimming.
                    draw.DrawString(Label78.Text, fontt12, System.Drawing.Brushes.Black, New RectangleF(taa121, taa120, taa118, taa119), fonta12)
                End If
                'الحساب
                Dim taa128, taa129, taa130, taa131, taa132, taa133, taa134, taa135, taa136, taa137, taa138, taa139 As String
                ' From here each section reads twelve columns: the flag, then the stored text,
                ' then the usual geometry, font and alignment columns.
                taa128 = data_row12("taa128")
                taa129 = data_row12("taa129")
                taa130 = data_row12("taa130")
                taa131 = data_row12("taa131")
                taa132 = data_row12("taa132")
                taa133 = data_row12("taa133")
                taa134 = data_row12("taa134")
                taa135 = data_row12("taa135")
                taa136 = data_row12("taa136")
                taa137 = data_row12("taa137")
                taa138 = data_row12("taa138")
                taa139 = data_row12("taa139")
                Dim fontt13 As Font
                fontt13 = New Font(taa134, taa135, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta13 As StringFormat = New StringFormat()
                gdiItems.Add(fontt13)
                gdiItems.Add(fonta13)
                If taa139 = 1 Then
                    fonta13.Alignment = StringAlignment.Far
                ElseIf taa139 = 2 Then
                    fonta13.Alignment = StringAlignment.Center
                ElseIf taa139 = 3 Then
                    fonta13.Alignment = StringAlignment.Near
                End If
                If taa128 = 1 Then
                    ' taa129 is stored text printed as it stands, like taa07 in the first section.
                    draw.DrawString(taa129, fontt13, System.Drawing.Brushes.Black, New RectangleF(taa133, taa132, taa130, taa131), fonta13)
                End If
                'المبلغ
                Dim taa140, taa141, taa142, taa143, taa144, taa145, taa146, taa147, taa148, taa149, taa150, taa151 As String
                taa140 = data_row12("taa140")
                taa141 = data_row12("taa141")
                taa142 = data_row12("taa142")
                taa143 = data_row12("taa143")
                taa144 = data_row12("taa144")
                taa145 = data_row12("taa145")
                taa146 = data_row12("taa146")
                taa147 = data_row12("taa147")
                taa148 = data_row12("taa148")
                taa149 = data_row12("taa149")
                taa150 = data_row12("taa150")
                taa151 = data_row12("taa151")
                Dim fontt14 As Font
                fontt14 = New Font(taa146, taa147, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta14 As StringFormat = New StringFormat()
                gdiItems.Add(fontt14)
                gdiItems.Add(fonta14)
                If taa151 = 1 Then
                    fonta14.Alignment = StringAlignment.Far
                ElseIf taa151 = 2 Then
                    fonta14.Alignment = StringAlignment.Center
                ElseIf taa151 = 3 Then
                    fonta14.Alignment = StringAlignment.Near
                End If
                If taa140 = 1 Then
                    ' taa141 is likewise stored text from the layout row, placed by taa145,
                    ' taa144, taa142 and taa143.
                    draw.DrawString(taa141, fontt14, System.Drawing.Brushes.Black, New RectangleF(taa145, taa144, taa142, taa143), fonta14)
                End If
                'ميزانية
                Dim taa152, taa153, taa154, taa155, taa156, taa157, taa158, taa159, taa160, taa161, taa162, taa163 As String
                taa152 = data_row12("taa152")
                taa153 = data_row12("taa153")
                taa154 = data_row12("taa154")
                taa155 = data_row12("taa155")
                taa156 = data_row12("taa156")
                taa157 = data_row12("taa157")
                taa158 = data_row12("taa158")
                taa159 = data_row12("taa159")
                taa160 = data_row12("taa160")
                taa161 = data_row12("taa161")
                taa162 = data_row12("taa162")
                taa163 = data_row12("taa163")
                Dim fontt15 As Font
                fontt15 = New Font(taa158, taa159, FontStyle.Bold, GraphicsUnit.Point)
                Dim fonta15 As StringFormat = New StringFormat()
                gdiItems.Add(fontt15)
                gdiItems.Add(fonta15)
                If taa163 = 1 Then
                    fonta15.Alignment = StringAlignment.Far
                ElseIf taa163 = 2 Then
                    fonta15.Alignment = StringAlignment.Center
                ElseIf taa163 = 3 Then
                    fonta15.Alignment = StringAlignment.Near
                End If
                If taa152 = 1 Then
                    ' Last section; the sections are independent, so switching any one off through
                    ' its flag leaves the others where they are.
                    draw.DrawString(taa153, fontt15, System.Drawing.Brushes.Black, New RectangleF(taa157, taa156, taa154, taa155), fonta15)
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a non-numeric layout value, a missing column, an empty grid or
            ' a font size that cannot be used, stops drawing at that point and shows this message.
            ' Sections already drawn still appear on the page.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2721")
        Finally
            ' Disposes fonts and string formats in creation order. The stock black brush and
            ' e.Graphics are left alone because this handler did not create them.
            For Each gdiItem As IDisposable In gdiItems
                gdiItem.Dispose()
            Next
        End Try
    End Sub
End Class
