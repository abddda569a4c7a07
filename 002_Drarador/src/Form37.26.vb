' Prints one bill as a single receipt page in millimetre units. The PrintPage handler loads the
' bill's item rows from bill2 with a parameterised query. It then draws the logo, header lines,
' order number, order-type icon, customer details, item table, totals, an optional square image
' and footer lines. One Ypos cursor carries each block's bottom edge to the next, so a block's
' height moves everything below it. Bill-level values come from the last loaded row. The table
' header sets Xpos1, the width each totals row splits into a value cell and a label cell, while
' fonts, widths, flags and texts come from the form's bas settings.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one receipt page top to bottom, moving Ypos down in millimetres after each block.
    ''' HasMorePages is never set, so everything goes on a single page.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' Everything runs inside one Try. A failure anywhere stops drawing at that point and goes
        ' to the Catch instead of leaving the handler, for example a missing column, a PictureBox
        ' with no image (DrawImage throws on Nothing) or a value that cannot convert. The handler
        ' then returns normally, so the page is output with only what was drawn before the
        ' failure.
        Try
            ' xxx_end is the extra height in millimetres that the current item row takes beyond
            ' lap, for a wrapped name and for note lines. It is inferred as Integer from the
            ' literal 0, so any fractional result assigned to it is rounded to whole millimetres.
            Dim xxx_end = 0
            ' x_av is the estimated number of printed lines for an item name. As a Decimal it
            ' keeps the fraction of Lnsp / bas206 until Math.Ceiling rounds it up to whole lines.
            Dim x_av As Decimal
            Dim Drawstring As String
            Dim Drawstring2 As String
            Dim Xpos As Integer
            ' ki holds the item name length scaled by a factor that depends on the table font
            ' size. The code then compares that result against the name column width bas206.
            Dim ki As Integer
            Dim Lnsp As Integer
            Dim Recc As Integer
            ' Ypos is the vertical cursor in millimetres and always marks the top of the next
            ' block. As an Integer it holds only whole millimetres, so any fractional amount added
            ' to it is rounded.
            Dim Ypos As Integer
            ' fmt0 centres the value cell of every totals row. The labels beside them use
            ' format23, which is near-aligned.
            Dim fmt0 As New StringFormat
            fmt0.Alignment = StringAlignment.Center
            Dim g As Graphics = e.Graphics
            Dim h As Integer
            Dim Xpos1 As Integer
            Dim lap As Integer
            ' All coordinates and widths below are in millimetres. Fonts are given in points, so
            ' text size does not depend on this unit.
            g.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            ' bas764 "0" calls qr02 and any other value calls qr01. Either call completes before
            ' the query and the drawing start. bas764 is tested again near the end, where it
            ' decides whether PictureBox1's image is printed.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
            ' Xpos starts at 1 so that Ypos can copy it as the top margin. The table and the
            ' totals reset Xpos to Recc before they draw, so this value never reaches them.
            Xpos = 1
            ' Recc is the left edge of the table. Every row and totals line returns Xpos to it.
            Recc = 0
            ' lap is the row height of the item table and of every totals row, in millimetres.
            lap = bas217
            ' When Stattt is "N", only lines saved under the current user_name are loaded. The
            ' @bname parameter is added only in that case, matching the query text.
            If Stattt = "N" Then
                ' Both query texts keep only rows with bill31 = 2. That literal is part of the SQL
                ' text, not a parameter, so it cannot be changed from the form.
                strSQL21 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bname = @bname and bill31 = 2 "
            Else
                strSQL21 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bill31 = 2 "
            End If
            ' The adapter runs on the connection CSUD. Fill opens it if it is closed and returns
            ' it to its earlier state afterwards, so no explicit Open or Close is needed here.
            data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
            ' If turns a Nothing bill number or user name into an empty string, so the parameter
            ' always carries a value.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
            ' The selection in ToolStripComboBox1 scopes the bill through bill40. The same bill
            ' number under a different bill40 is a different bill.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            ' The same Stattt test that chose the query text decides here whether @bname is added.
            ' The parameters therefore always match the placeholders in strSQL21.
            If Stattt = "N" Then
                data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
            End If
            ' A new DataSet for each print keeps rows from an earlier bill from mixing with this
            ' one's. Fill puts the result in Tables(0), which everything below reads.
            data_set21 = New DataSet
            ' Fill runs the query synchronously inside the print handler. A slow database delays
            ' the page, and a query error lands in the Catch.
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last row. An empty result ends the page before anything is
            ' drawn.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If kk21 < 0 Then
                Exit Sub
            End If
            ' The top margin reuses Xpos = 1, so printing starts 1 mm from the top.
            Ypos = Xpos
            ' The logo is 35 x 25 mm at x = 15. The 26 mm step leaves a 1 mm gap below it.
            If logooo = 1 Then
                ' PictureBox8 supplies the logo. Its image is stretched to exactly 35 x 25 mm
                ' whatever its own proportions.
                g.DrawImage(PictureBox8.Image, 15, Ypos, 35, 25)
                Ypos = Ypos + 26
            End If
            ' The first header line has its own font settings (bas226, bas227, bas228). The next
            ' three share bas229, bas230 and bas231. Each line is centred in a 70 mm band starting
            ' 2.5 mm from the left.
            If bas218 <> "" Then
                ' bas227 is the size in points. Both weights are built with the same face and
                ' size, and bas228 only chooses which one is drawn.
                Dim font_name As New System.Drawing.Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim format12 As New StringFormat
                format12.Alignment = StringAlignment.Center
                If bas228 = "1" Then
                    ' The layout box is 70 x 10 mm. With the default StringFormat, text that wraps
                    ' past 10 mm in height is clipped to the box.
                    g.DrawString(bas218, font_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 10), format12)
                Else
                    g.DrawString(bas218, font2_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 10), format12)
                End If
                ' The step is 11 mm, 1 mm more than the box, which leaves a small gap under the
                ' first header line.
                Ypos = Ypos + 11
            End If
            ' Each optional header line takes space only when its text is non-empty. A blank
            ' setting removes the line and its step together.
            If bas219 <> "" Then
                ' Header lines two to four all use bas229 at bas230 points, and bas231 sets their
                ' weight together, so they cannot be styled one by one.
                Dim font_name As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim format12 As New StringFormat
                format12.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas219, font_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 7), format12)
                Else
                    g.DrawString(bas219, font2_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 7), format12)
                End If
                ' Each of these lines steps exactly its 7 mm box height, so consecutive lines
                ' follow each other without a gap.
                Ypos = Ypos + 7
            End If
            If bas220 <> "" Then
                Dim font_name As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim format12 As New StringFormat
                format12.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas220, font_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 7), format12)
                Else
                    g.DrawString(bas220, font2_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 7), format12)
                End If
                Ypos = Ypos + 7
            End If
            If bas221 <> "" Then
                Dim font_name As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim format12 As New StringFormat
                format12.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas221, font_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 7), format12)
                Else
                    g.DrawString(bas221, font2_name, Brushes.Black, New RectangleF(2.5, Ypos, 70, 7), format12)
                End If
                ' The last header line leaves 10 mm instead of 7 before the order number box.
                Ypos = Ypos + 10
            End If
            ' Header fields are read from the last item row. The table loop at 285 ends on the
            ' same last row, so the totals after it read that row too. Bill-level columns must
            ' therefore hold the same value on every item row.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            ' Val prints the order number without leading zeros or trailing text.
            Drawstring = Val(data_row21.Item("bill83"))
            ' Val has already turned bill83 into a number. Assigning it to Drawstring and
            ' concatenating with & turns it back into text between the English and Arabic labels.
            ' For example, "007" becomes "Order  7   طلب".
            Dim textt As String = "Order  " & Drawstring & "   طلب"
            ' The order number uses a fixed Arial 18 pt bold, independent of every bas font
            ' setting.
            Dim font_order As New System.Drawing.Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim format_order As New StringFormat
            format_order.Alignment = StringAlignment.Center
            ' The frame is 8 mm high while the text box is 10 mm, so the 18 pt text can extend
            ' slightly below the frame. The next block starts 10 mm lower.
            g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, Ypos, 65, 8))
            ' The pen width 0.25 is in page units, so the frame line is a quarter millimetre wide.
            ' 18 points is about 6.35 mm, so one line of order text fits the 10 mm text box.
            g.DrawString(textt, font_order, Brushes.Black, New RectangleF(2, Ypos, 65, 10), format_order)
            Ypos = Ypos + 10
            ' When opeen_table is "close", the PictureBox3 icon is always drawn. Otherwise an icon
            ' is drawn only when bas583 is empty or "1". In that case 17 mm is reserved even if
            ' bill84 matches none of the listed types.
            If opeen_table = "close" Then
                ' opeen_table must equal the exact text "close" for this branch. Any other value,
                ' including an empty one, falls to the bas583 test.
                g.DrawImage(PictureBox3.Image, 25, Ypos, 21, 17)
                ' The step equals the icon height, so the next block starts directly under the
                ' icon.
                Ypos = Ypos + 17
            Else
                ' With bas583 set to anything other than empty or "1", no icon is drawn and the 17
                ' mm is not reserved either.
                If bas583 = "" Or bas583 = "1" Then
                    ' Order types are matched in both Arabic and English spellings, so a bill
                    ' saved in either language picks the same icon.
                    If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                        ' All icons share the same 21 x 17 mm box at x = 25 mm, so each image is
                        ' scaled to that size whatever its own proportions.
                        g.DrawImage(PictureBox5.Image, 25, Ypos, 21, 17)
                    ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                        g.DrawImage(PictureBox6.Image, 25, Ypos, 21, 17)
                    ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                        g.DrawImage(PictureBox7.Image, 25, Ypos, 21, 17)
                    ElseIf data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section" Then
                        ' In the singles section the icon follows bill95. An unknown or empty
                        ' section falls back to the PictureBox3 icon.
                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                            g.DrawImage(PictureBox4.Image, 25, Ypos, 21, 17)
                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            g.DrawImage(PictureBox3.Image, 25, Ypos, 21, 17)
                        Else
                            g.DrawImage(PictureBox3.Image, 25, Ypos, 21, 17)
                        End If
                    ElseIf data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section" Then
                        ' A family section order uses PictureBox4 directly, the same icon the
                        ' singles branch picks when bill95 names the families section.
                        g.DrawImage(PictureBox4.Image, 25, Ypos, 21, 17)
                    End If
                    Ypos = Ypos + 17
                End If
            End If
            ' Phone, customer and address lines print only for delivery, phone and table orders.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "طاولة" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Or data_row21.Item("bill84") = "Table" Then
                ' The test above lists six literal spellings, three Arabic and three English. An
                ' order type stored in any other spelling, or with extra spaces, skips this whole
                ' block, and Ypos does not move.
                Drawstring = data_row21.Item("bill58")
                If Drawstring <> "" Then
                    ' Val drops the leading zeros of the stored number and one zero is put back.
                    ' "00123" prints as "0123", and "123" prints as "0123". An empty value stays
                    ' empty.
                    Drawstring = "0" & Val(Drawstring)
                End If
                Dim font_qr6 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format6 As New StringFormat
                format6.Alignment = StringAlignment.Center
                ' The phone number is centred in the leftmost 27 mm, to the left of its label, so
                ' the row reads right to left. The boxes of neighbouring fields overlap by a few
                ' millimetres, which shows only when the text fills them.
                g.DrawString(Drawstring, font_qr6, Brushes.Black, New RectangleF(0, Ypos, 27, 8), format6)
                Drawstring = " : الجوال"
                Dim font_qr7 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format7 As New StringFormat
                format7.Alignment = StringAlignment.Far
                g.DrawString(Drawstring, font_qr7, Brushes.Black, New RectangleF(20, Ypos, 15, 8), format7)
                ' bill59 is right-aligned in the band from 30 to 60 mm, so a short customer name
                ' sits against the customer label on its right.
                Drawstring = data_row21.Item("bill59")
                Dim font_qr1 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format1 As New StringFormat
                format1.Alignment = StringAlignment.Far
                g.DrawString(Drawstring, font_qr1, Brushes.Black, New RectangleF(30, Ypos, 30, 8), format1)
                Drawstring = ":العميل"
                Dim font_qr As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format2 As New StringFormat
                format2.Alignment = StringAlignment.Far
                ' The customer label is right-aligned in the rightmost 15 mm, in line with the
                ' right-to-left order of the other Arabic labels.
                g.DrawString(Drawstring, font_qr, Brushes.Black, New RectangleF(55, Ypos, 15, 8), format2)

                ' This row advances 6 mm, although its text boxes are 8 mm tall.
                Ypos = Ypos + 6
                Drawstring = data_row21.Item("bill92")
                Dim crm As Integer
                ' An address over 70 characters gets an 18 mm box instead of 12. Ypos advances by
                ' the same crm, so the next line never overlaps the wrapped address.
                If Drawstring.Length > 70 Then
                    ' For example, a 90-character address gets the 18 mm box. Any address of 70
                    ' characters or fewer gets 12 mm, even if it is only a few characters long.
                    crm = 18
                Else
                    crm = 12
                End If
                Dim font_qr2 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format3 As New StringFormat
                format3.Alignment = StringAlignment.Far
                ' The address is right-aligned in the band from 2 to 58 mm and wraps within crm
                ' millimetres of height. Text beyond that height is clipped to the box.
                g.DrawString(Drawstring, font_qr2, Brushes.Black, New RectangleF(2, Ypos, 56, crm), format3)
                Drawstring = ":العنوان"
                Dim font_qr3 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format4 As New StringFormat
                format4.Alignment = StringAlignment.Center
                ' The label box reuses crm as its height. It is centred only horizontally, since
                ' LineAlignment stays at its default, so the label sits at the top of the address
                ' area.
                g.DrawString(Drawstring, font_qr3, Brushes.Black, New RectangleF(57, Ypos, 15, crm), format4)
                Ypos = Ypos + crm
            End If
            ' bname is the user name saved on the row. When Stattt is "N" it always equals
            ' user_name, because the query filters on it.
            Drawstring = data_row21.Item("bname")
            Dim font_qr16 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format16 As New StringFormat
            format16.Alignment = StringAlignment.Center
            ' Cashier and order type share one 6 mm row: the cashier value sits at 0 to 30 mm, its
            ' label at 22 to 37, the order type right-aligned at 35 to 53 and its label at 51 to
            ' 71.
            g.DrawString(Drawstring, font_qr16, Brushes.Black, New RectangleF(0, Ypos, 30, 6), format16)
            Drawstring = ":كاشير"
            Dim font_qr17 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format17 As New StringFormat
            format17.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr17, Brushes.Black, New RectangleF(22, Ypos, 15, 6), format17)
            ' bill84 is printed as stored, so the order type appears in whichever language the
            ' bill was saved in.
            Drawstring = data_row21.Item("bill84")
            Dim font_qr18 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format18 As New StringFormat
            format18.Alignment = StringAlignment.Far
            g.DrawString(Drawstring, font_qr18, Brushes.Black, New RectangleF(35, Ypos, 18, 6), format18)
            Drawstring = ":نوع الطلب"
            Dim font_qr19 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format19 As New StringFormat
            format19.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr19, Brushes.Black, New RectangleF(51, Ypos, 20, 6), format19)
            ' This row advances exactly its 6 mm box height. Long values that wrap are clipped,
            ' not given more space.
            Ypos = Ypos + 6
            ' The section line appears only for dine-in orders. It adds 2 mm of extra space below
            ' itself.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                ' Val reads the leading digits of bill94. A value such as "7A" prints as 7, and a
                ' value with no leading digits prints as 0.
                Drawstring = Val(data_row21.Item("bill94"))
                Dim font_qr20 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format20 As New StringFormat
                format20.Alignment = StringAlignment.Center
                g.DrawString(Drawstring, font_qr20, Brushes.Black, New RectangleF(0, Ypos, 30, 6), format20)
                Drawstring = ":الطاولة"
                Drawstring = ":الجلسة"
                Dim font_qr21 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format21 As New StringFormat
                format21.Alignment = StringAlignment.Center
                g.DrawString(Drawstring, font_qr21, Brushes.Black, New RectangleF(24, Ypos, 15, 6), format21)
                ' bill95 is the same field that chose the families or singles icon above, here
                ' printed as the section name.
                Drawstring = data_row21.Item("bill95")
                Dim font_qr22 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format22 As New StringFormat
                format22.Alignment = StringAlignment.Far
                g.DrawString(Drawstring, font_qr22, Brushes.Black, New RectangleF(35, Ypos, 16, 6), format22)
                Drawstring = ":اسم القسم"
                Dim font_qr23 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format28 As New StringFormat
                format28.Alignment = StringAlignment.Center
                g.DrawString(Drawstring, font_qr23, Brushes.Black, New RectangleF(50, Ypos, 20, 6), format28)
                Ypos = Ypos + 6 + 2
            End If
            ' Payment method and bill number share one 6 mm row, and Ypos advances only after both
            ' are drawn.
            Drawstring = data_row21.Item("payway")
            Dim font_qr11 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format26 As New StringFormat
            format26.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr11, Brushes.Black, New RectangleF(5, Ypos, 15, 6), format26)
            Drawstring = ":الدفع"
            Dim font_qr12 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format25 As New StringFormat
            format25.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr12, Brushes.Black, New RectangleF(20, Ypos, 10, 6), format25)
            ' Val prints the bill number without leading zeros.
            Drawstring = Val(data_row21.Item("bnumber"))
            Dim font_qr13 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format13 As New StringFormat
            format13.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr13, Brushes.Black, New RectangleF(30, Ypos, 20, 6), format13)
            Drawstring = ":رقم الفاتورة"
            Dim font_qr14 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format14 As New StringFormat
            format14.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr14, Brushes.Black, New RectangleF(51, Ypos, 21, 6), format14)
            Ypos = Ypos + 6
            ' bill4 and bdate start a row that the item count finishes. Ypos advances only once
            ' for the whole row, after the count.
            Drawstring = data_row21.Item("bill4")
            Dim font_qr8 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format8 As New StringFormat
            format8.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr8, Brushes.Black, New RectangleF(0.5, Ypos, 12, 6), format8)
            Drawstring = data_row21.Item("bdate")
            Dim font_qr9 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format9 As New StringFormat
            format9.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr9, Brushes.Black, New RectangleF(12.5, Ypos, 23, 6), format9)
            Drawstring = ":التاريخ"
            Dim font_qr10 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format10 As New StringFormat
            format10.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr10, Brushes.Black, New RectangleF(33.5, Ypos, 11, 6), format10)

            ' The count is the number of item rows, not the sum of quantities.
            Drawstring = kk21 + 1
            Dim font_qr4 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format5 As New StringFormat
            format5.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr4, Brushes.Black, New RectangleF(45, Ypos, 10, 6), format5)
            Drawstring = ":عدد المواد"
            Dim font_qr5 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format24 As New StringFormat
            format24.Alignment = StringAlignment.Center
            g.DrawString(Drawstring, font_qr5, Brushes.Black, New RectangleF(54, Ypos, 17, 6), format24)
            ' After this row Ypos is the top of the item table header.
            Ypos = Ypos + 6
            ' Table text uses bas232 at bas233 points. Headers are bold inside borders and bold
            ' underlined without them.
            Dim font As New System.Drawing.Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            ' These fonts are built once before the loop and reused for every row. bas233 also
            ' drives the wrap estimate below, so changing the table font size changes both the
            ' glyphs and the reserved row heights.
            Dim font_normal As New System.Drawing.Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim font_bold As New System.Drawing.Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim fmt As New StringFormat
            fmt.Alignment = StringAlignment.Center
            ' Each row starts lap millimetres below the previous one, plus the extra height the
            ' previous row reserved in xxx_end. That extra is consumed here and then reset, so the
            ' last row's extra is added after the loop at 646.
            For i = 0 To kk21
                ' Each pass positions the row, draws the header on the first pass only, estimates
                ' the wrap height, and then draws every enabled cell with that height.
                data_row21 = data_set21.Tables(0).Rows(i)
                ' The first pass leaves Ypos where the details block ended. The header is drawn
                ' there, and the header block itself adds lap before the first data row.
                If i = 0 Then
                    Ypos = Ypos
                    Xpos = Recc
                Else
                    Xpos = Recc
                    ' For example, with lap = 5 and a previous row that wrapped to two lines
                    ' (xxx_end = 5), this row starts 10 mm below the previous row's top.
                    Ypos = Ypos + lap + xxx_end
                    xxx_end = 0
                End If
                If i = 0 Then
                    ' Header columns are drawn left to right in a fixed order. Each enabled column
                    ' takes its width h and moves Xpos on. A disabled column takes no space, so
                    ' the columns after it shift left.
                    If bas203 = "1" Then
                        Drawstring = "صلاحية"
                        h = bas216
                        ' bas204 "1" draws a frame around each header cell and uses the plain bold
                        ' font. Otherwise the header has no frame and uses the bold underlined
                        ' font.
                        If bas204 = "1" Then
                            ' Borders and bold headers depend on bas204. Rectangle takes whole
                            ' millimetres, while the text rectangle sits 1 mm lower than the
                            ' frame.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas202 = "1" Then
                        Drawstring = "اجمالي"
                        h = bas215
                        If bas204 = "1" Then
                            ' The border pen width bas239 is in millimetres because of the page
                            ' unit. Every frame in the table and the totals uses the same width.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas201 = "1" Then
                        Drawstring = "افرادي"
                        h = bas214
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas200 = "1" Then
                        Drawstring = "خصم"
                        h = bas213
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas199 = "1" Then
                        Drawstring = "سعر"
                        h = bas212
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas198 = "1" Then
                        Drawstring = "وحدة"
                        h = bas211
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas197 = "1" Then
                        Drawstring = "كمية"
                        h = bas210
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            Drawstring = "كمية"
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas196 = "1" Then
                        ' This column's header text comes from bas182 instead of a fixed label.
                        ' The bas194 column below takes its header from bas180 the same way.
                        Drawstring = bas182
                        h = bas209
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas194 = "1" Then
                        Drawstring = bas180
                        h = bas207
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas193 = "1" Then
                        Drawstring = "اسم المادة"
                        h = bas206
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    If bas192 = "1" Then
                        Drawstring = "الرمز"
                        h = bas205
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        Else
                            g.DrawString(Drawstring, font, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                    ' Xpos1 is the total width of the enabled header columns. Every totals row
                    ' below splits it into a value cell and a label cell that fills the rest. kk21
                    ' is at least 0 here, so the first pass always sets it.
                    Ypos = Ypos + lap
                    Xpos1 = Xpos - Recc
                    ' Xpos returns to the table's left edge so the first data row starts under the
                    ' first header cell.
                    Xpos = Recc
                End If
                ' This estimates how many lines the item name wraps to from its character count,
                ' not from measured text. With bas233 = 9, a 30-character name gives ki = 39.
                ' Against bas206 = 25 that is 1.56, which rounds up to 2 lines, so xxx_end = lap.
                ' ki is an Integer, so each product is rounded. For bas233 of 12 or more, the raw
                ' character count is used. The name measured is the one printed: bill12 for
                ' close_lan "2", otherwise ppu1.
                ki = CStr(If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))).Length
                If bas233 <= 9 Then
                    ki = ki * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    ' Only a fractional size strictly between 9 and 10, such as 9.5, reaches this
                    ' factor. Whole-number sizes go from 9 straight to the next band.
                    ki = ki * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    ' Sizes from 10 up to but not including 12 scale by 1.83. For example, 20
                    ' characters at size 11 give 36.6, which the Integer ki stores as 37.
                    ki = ki * 1.83
                End If
                ' Lnsp is the estimated name width that is compared against the name column width
                ' bas206.
                Lnsp = ki
                ' For example, Lnsp = 60 and bas206 = 25 give 2.4, which rounds up to 3 lines, so
                ' xxx_end = 3 * lap - lap, which is 10 mm when lap is 5. Lnsp equal to bas206
                ' still counts as one line.
                If Lnsp > bas206 Then
                    x_av = (Lnsp / bas206)
                    x_av = Math.Ceiling(x_av)
                    If x_av > 1 Then
                        xxx_end = (lap * x_av) - lap
                    Else
                        xxx_end = 0
                    End If
                Else
                    x_av = 1
                    xxx_end = 0
                End If
                Dim ii As Integer
                ' ii counts the note's lines. It starts at 1 because a note with no line break
                ' still takes one line.
                ii = 1
                ' Each carriage return in the bill149 note adds a line. The note reserves (lap -
                ' 1) mm per line on top of the name wrap. One vbCr gives ii = 2, so with lap = 5
                ' the row grows by 8 mm. Line feeds alone are not counted.
                If data_row21.Item("bill149") <> "" Then
                    Drawstring2 = data_row21.Item("bill149")
                    ' The scan checks one character at a time against vbCr. A note with vbCrLf
                    ' line ends counts each break once, because only the CR half matches.
                    For qq = 0 To Drawstring2.Length - 1
                        If Drawstring2.Substring(qq, 1) = vbCr Then
                            ii = ii + 1
                        End If
                    Next
                    xxx_end = xxx_end + (lap - 1) * ii
                End If
                ' Data cells must follow the same columns, order, flags and width settings as the
                ' header block for i = 0, or cells drift out from under their headings. The order
                ' is v_end, total, unit price, discount, price, unit, quantity, bill2, sum2, name,
                ' code.
                If bas203 = "1" Then
                    Drawstring = (data_row21.Item("v_end"))
                    h = bas216
                    If bas204 = "1" Then
                        ' Every cell of a row uses the height lap + xxx_end. All borders of the
                        ' row therefore end at the same bottom edge, and the next row starts below
                        ' the tallest estimate.
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    ' bas234 "1" prints every data value bold. It is separate from bas204, which
                    ' controls the borders and the header style.
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If

                If bas202 = "1" Then
                    ' bas191 "1" switches the total and price cells to bill99 and bill98. The same
                    ' flag picks the totals layout at 652.
                    If bas191 = "1" Then
                        Drawstring = data_row21.Item("bill99")
                    Else
                        Drawstring = data_row21.Item("msum")
                    End If
                    h = bas215
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If
                If bas201 = "1" Then
                    Drawstring = data_row21.Item("sum3")
                    h = bas214
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If
                If bas200 = "1" Then
                    Drawstring = data_row21.Item("discount")
                    h = bas213
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If

                If bas199 = "1" Then
                    If bas191 = "1" Then
                        Drawstring = data_row21.Item("bill98")
                    Else
                        Drawstring = data_row21.Item("ppu")
                    End If
                    h = bas212
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If
                If bas198 = "1" Then
                    ' Only close_lan 1, 2 and 3 set the unit text. Any other value leaves
                    ' Drawstring holding the previous cell's text. The same holds for the name
                    ' cell at 592 and 610.
                    If close_lan = "1" Then
                        ' close_lan "1" and "3" both print the unite field, while "2" prints
                        ' bill27. The name column follows the same split, with ppu1 and bill12.
                        Drawstring = data_row21.Item("unite")
                    ElseIf close_lan = "2" Then
                        Drawstring = data_row21.Item("bill27")
                    ElseIf close_lan = "3" Then
                        Drawstring = data_row21.Item("unite")
                    End If
                    h = bas211
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If
                If bas197 = "1" Then
                    Drawstring = data_row21.Item("amo")
                    h = bas210
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If

                If bas196 = "1" Then
                    Drawstring = data_row21.Item("bill2")
                    h = bas209
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If

                    Xpos = Xpos + h
                End If
                If bas194 = "1" Then
                    Drawstring = data_row21.Item("sum2")
                    h = bas207
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If

                If bas193 = "1" Then
                    ' A row without a note prints only the name. A row with a note prints the name
                    ' and then the note, both in the same cell.
                    If data_row21.Item("bill149") = "" Then
                        If close_lan = "1" Then
                            Drawstring = data_row21.Item("ppu1")
                        ElseIf close_lan = "2" Then
                            Drawstring = data_row21.Item("bill12")
                        ElseIf close_lan = "3" Then
                            Drawstring = data_row21.Item("ppu1")
                        End If
                        h = bas206
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                        End If
                        If bas234 = "1" Then
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                        Else
                            g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                        End If
                        Xpos = Xpos + h
                    Else
                        If close_lan = "1" Then
                            Drawstring = data_row21.Item("ppu1")
                        ElseIf close_lan = "2" Then
                            Drawstring = data_row21.Item("bill12")
                        ElseIf close_lan = "3" Then
                            Drawstring = data_row21.Item("ppu1")
                        End If
                        ' Drawstring2 is read again from bill149. It is the same text whose
                        ' carriage returns sized the row.
                        Drawstring2 = data_row21.Item("bill149")
                        h = bas206
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                        End If
                        If bas234 = "1" Then
                            g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                            ' The note starts one row height below the name, inside the same cell,
                            ' whose height lap + xxx_end already includes the note lines. It is
                            ' bold in both branches, whatever bas234 says.
                            g.DrawString(Drawstring2, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1 + lap, h, lap + xxx_end), fmt)
                        Else
                            g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                            g.DrawString(Drawstring2, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1 + lap, h, lap + xxx_end), fmt)
                        End If
                        Xpos = Xpos + h
                    End If
                End If
                If bas192 = "1" Then
                    ' amo1 fills the code column, the last one on the right. Because the cells use
                    ' the same flags and widths as the header, Xpos ends each row at Recc + Xpos1.
                    Drawstring = data_row21.Item("amo1")
                    h = bas205
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap + xxx_end))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(Drawstring, font_bold, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    Else
                        g.DrawString(Drawstring, font_normal, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap + xxx_end), fmt)
                    End If
                    Xpos = Xpos + h
                End If
            Next
            ' This adds the last row's reserved extra height, which the loop never consumed.
            Ypos = Ypos + lap + xxx_end
            Xpos = Recc
            ' The totals rows use a fixed Arial 11 whatever the table font is. Most values are
            ' regular, while the total, the balance and the change are bold.
            Dim font_bold15_n As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim font_bold15 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format23 As New StringFormat()
            ' Labels are near-aligned inside their cell, while values are centred with fmt0.
            format23.Alignment = StringAlignment.Near
            ' bas191 "1" chooses the layout that prints bill105 as the total, then an optional
            ' service row, VAT, and an optional flat discount with the final sum. Any other value
            ' uses the ppu5 and bas653 layouts, which end with a balance line. The paid and change
            ' rows follow in both cases.
            If bas191 = "1" Then
                ' Format with countn followed by CDbl drops trailing zeros. For example "12.50"
                ' prints as 12.5.
                Drawstring = CDbl(Format((Val(data_row21.Item("bill105"))), countn))
                ' The value cell is as wide as the total and price columns together, even when
                ' those columns are switched off. The label gets Xpos1 minus that width. For
                ' example, Xpos1 = 52 and 12 + 10 = 22 leave 30 mm for the label.
                h = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    ' With bas204 off no frames are drawn, but the cells keep their widths, so
                    ' values and labels still line up under the table.
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                End If
                ' In this layout the total is the only bold value above the change row.
                g.DrawString(Drawstring, font_bold15, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                Xpos = Xpos + h
                Drawstring = "المجمــــوع"
                h = Xpos1 - h
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                End If
                g.DrawString(Drawstring, font_bold15, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                ' Every totals row ends by returning Xpos to Recc and moving Ypos down one lap, so
                ' each row is exactly lap tall regardless of its text.
                Xpos = Recc
                Ypos = Ypos + lap

                ' The service charge line needs both bas653 = "1" and bas618 = 1. Its label joins
                ' bas749 and bas619.
                If bas653 = "1" AndAlso bas618 = 1 Then
                    ' bill112 is printed through Val, so it shows as a plain number without
                    ' leading zeros.
                    Drawstring = Val(data_row21.Item("bill112"))

                    h = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                    Xpos = Xpos + h
                    ' close_lan "1", "3" and "2" all build the same label text, so the service
                    ' label does not change with the language setting.
                    If close_lan = "1" Or close_lan = "3" Then
                        Drawstring = "% " & bas749 & "  " & bas619
                    ElseIf close_lan = "2" Then
                        Drawstring = "% " & bas749 & "  " & bas619
                    End If
                    h = Xpos1 - h
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                    Xpos = Recc
                    Ypos = Ypos + lap
                End If
                ' amo5 is the value printed beside the VAT label in every layout that has a VAT
                ' row.
                Drawstring = Val(data_row21.Item("amo5"))
                h = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                End If
                g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                Xpos = Xpos + h
                If close_lan = "1" Or close_lan = "3" Then
                    ' The VAT rate label depends on the date in DateTimePicker1, not on the bill's
                    ' bdate. The bounds bas719, bas722 and bas725 are tried in that order. They
                    ' must use the same year-first, zero-padded yyyy/MM/dd form and be ascending
                    ' for the steps to apply as intended.
                    datese_vat = Format((DateTimePicker1.Value), "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        Drawstring = "%ضريبة القيمة المضافة " & bas654
                    ElseIf datese_vat <= bas722 Then
                        ' Each bound is tested only when the earlier ones failed. bas720 therefore
                        ' applies to dates after bas719 up to and including bas722.
                        Drawstring = "%ضريبة القيمة المضافة " & bas720
                    ElseIf datese_vat <= bas725 Then
                        Drawstring = "%ضريبة القيمة المضافة " & bas723
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        ' The test before this line holds for any value of datese_vat, so every
                        ' date after bas725 gets the bas726 rate.
                        Drawstring = "%ضريبة القيمة المضافة " & bas726
                    End If
                ElseIf close_lan = "2" Then
                    ' The English layout prints only "VAT", without a rate.
                    Drawstring = "VAT"
                End If
                h = Xpos1 - h
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                End If
                g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                Xpos = Recc
                Ypos = Ypos + lap
                ' The flat discount line and the final sum after it appear only when fdiscount is
                ' positive.
                If data_row21.Item("fdiscount") > 0 Then
                    ' fdiscount is printed as stored, without Val, so its text keeps whatever
                    ' format the column returns.
                    Drawstring = data_row21.Item("fdiscount")
                    h = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                    Xpos = Xpos + h
                    Drawstring = "خصم مقطوع"
                    h = Xpos1 - h
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                    Xpos = Recc
                    Ypos = Ypos + lap

                    ' After a flat discount the final sum is price, printed under the same label
                    ' as the total above.
                    Drawstring = Val(data_row21.Item("price"))
                    h = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                    Xpos = Xpos + h
                    Drawstring = "المجمــــوع"
                    h = Xpos1 - h
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                    Xpos = Recc
                    Ypos = Ypos + lap
                End If
            Else
                ' Without bas191, a nonzero ppu5 prints subtotal, optional VAT, then the flat
                ' discount. Otherwise bas653 = "1" prints subtotal, optional service, then VAT.
                ' The balance line at 885 always follows.
                If data_row21.Item("ppu5") <> 0 Then
                    ' The subtotal is bill1 minus bill3. For example, 100 and 15 print 85.
                    Drawstring = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                    h = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                    Xpos = Xpos + h
                    Drawstring = "المجمــــوع"
                    h = Xpos1 - h
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                    Xpos = Recc
                    Ypos = Ypos + lap
                    ' In the ppu5 layout the VAT row needs bas653 "1", and no service row is
                    ' printed on this path.
                    If bas653 = "1" Then
                        Drawstring = Val(data_row21.Item("amo5"))
                        h = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                        End If
                        g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                        Xpos = Xpos + h
                        If close_lan = "1" Or close_lan = "3" Then
                            datese_vat = Format((DateTimePicker1.Value), "yyyy/MM/dd")
                            If datese_vat <= bas719 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas654
                            ElseIf datese_vat <= bas722 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas720
                            ElseIf datese_vat <= bas725 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas723
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas726
                            End If
                        ElseIf close_lan = "2" Then
                            Drawstring = "VAT"
                        End If
                        h = Xpos1 - h
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                        End If
                        g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                        Xpos = Recc
                        Ypos = Ypos + lap
                    End If
                    ' ppu5 is the flat discount itself, printed as stored beside the flat discount
                    ' label.
                    Drawstring = data_row21.Item("ppu5")
                    h = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                    Xpos = Xpos + h
                    Drawstring = "خصم مقطوع"
                    h = Xpos1 - h
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                    Xpos = Recc
                    Ypos = Ypos + lap
                ElseIf bas653 = "1" Then
                    ' This path runs only when ppu5 is zero and bas653 is "1". With ppu5 zero and
                    ' any other bas653, only the balance, paid and change rows follow the table.
                    Drawstring = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                    h = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                    Xpos = Xpos + h
                    Drawstring = "المجمــــوع"
                    h = Xpos1 - h
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                    End If
                    g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                    Xpos = Recc
                    Ypos = Ypos + lap

                    ' bas653 is "1" on this path, so bas618 = 1 alone decides whether the service
                    ' row appears before VAT.
                    If bas653 = "1" Then
                        If bas618 = 1 Then
                            Drawstring = Val(data_row21.Item("bill112"))

                            h = Val(bas215) + Val(bas212)
                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            End If
                            g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                            Xpos = Xpos + h
                            If close_lan = "1" Or close_lan = "3" Then
                                Drawstring = "% " & bas749 & "  " & bas619
                            ElseIf close_lan = "2" Then
                                Drawstring = "% " & bas749 & "  " & bas619
                            End If
                            h = Xpos1 - h
                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                            End If
                            g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                            Xpos = Recc
                            Ypos = Ypos + lap
                        End If
                        Drawstring = Val(data_row21.Item("amo5"))
                        h = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                        End If
                        g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                        Xpos = Xpos + h
                        If close_lan = "1" Or close_lan = "3" Then
                            datese_vat = Format((DateTimePicker1.Value), "yyyy/MM/dd")
                            If datese_vat <= bas719 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas654
                            ElseIf datese_vat <= bas722 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas720
                            ElseIf datese_vat <= bas725 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas723
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                Drawstring = "%ضريبة القيمة المضافة " & bas726
                            End If
                        ElseIf close_lan = "2" Then
                            Drawstring = "VAT"
                        End If
                        h = Xpos1 - h
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                        End If
                        g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                        Xpos = Recc
                        Ypos = Ypos + lap
                    End If
                End If

                ' The balance is printed bold, as the total is at 658, whichever branch ran above.
                Drawstring = data_row21.Item("price")
                h = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                End If
                ' price is printed as stored for the balance, while the total in the bas191 layout
                ' goes through Format and CDbl.
                g.DrawString(Drawstring, font_bold15, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
                Xpos = Xpos + h
                Drawstring = "رصيد الفاتورة"
                h = Xpos1 - h
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
                End If
                g.DrawString(Drawstring, font_bold15, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
                Xpos = Recc
                Ypos = Ypos + lap
            End If
            ' Paid (bill32) and change (bill33) close the totals in both layouts, and both are
            ' printed as stored.
            Drawstring = data_row21.Item("bill32")
            h = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
            End If
            g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
            Xpos = Xpos + h
            Drawstring = "المــدفــوع"
            h = Xpos1 - h
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
            End If
            g.DrawString(Drawstring, font_bold15_n, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
            Xpos = Recc
            Ypos = Ypos + lap

            ' Change is bold so it stands out from the paid amount above it.
            Drawstring = data_row21.Item("bill33")
            h = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
            End If
            g.DrawString(Drawstring, font_bold15, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), fmt0)
            Xpos = Xpos + h
            Drawstring = "البــــاقـي"
            h = Xpos1 - h
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Xpos, Ypos, h, lap))
            End If
            g.DrawString(Drawstring, font_bold15, Brushes.Black, New RectangleF(Xpos, Ypos + 1, h, lap), format23)
            Xpos = Recc
            Ypos = Ypos + lap

            ' A zero or empty bas774 is written back as 50, so later prints use 50 mm directly.
            If bas764 <> 2 Then
                Dim zhr_size As Integer
                ' Val returns 0 for an empty or non-numeric bas774, so either one takes the 50 mm
                ' default.
                If Val(bas774) = 0 Then
                    bas774 = 50
                    zhr_size = 50
                Else
                    ' Val reads the leading number of bas774. A fractional size is rounded to a
                    ' whole number when stored in the Integer zhr_size.
                    zhr_size = Val(bas774)
                End If
                ' This centres the image on x = 36 mm. A size of 50 gives 11. An odd size is
                ' rounded to whole millimetres.
                Dim zzxx_b As Integer = 36 - (zhr_size / 2)
                g.DrawImage(PictureBox1.Image, zzxx_b, Ypos + 1, zhr_size, zhr_size)
                ' Ypos moves past the image and the 1 mm gap above it, so the footer lines start
                ' directly under the image.
                Ypos = Ypos + zhr_size + 1
            End If

            ' Footer lines share bas235, bas236 and the bold flag bas237. Each takes a 7 mm box
            ' and a 10 mm step.
            If bas222 <> "" Then
                ' Footer lines are drawn in the order bas222 to bas225. An empty one is skipped
                ' without leaving space.
                Dim font_name As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format11 As New StringFormat
                format11.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    ' Footer lines start at 0.5 mm, while header lines start at 2.5 mm. Both use a
                    ' 70 mm wide centring band.
                    g.DrawString(bas222, font_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                Else
                    g.DrawString(bas222, font2_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                End If
                ' A 10 mm step after a 7 mm box leaves 3 mm between footer lines.
                Ypos = Ypos + 10
            End If
            If bas223 <> "" Then
                Dim font_name As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format11 As New StringFormat
                format11.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas223, font_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                Else
                    g.DrawString(bas223, font2_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                End If
                Ypos = Ypos + 10
            End If
            If bas224 <> "" Then
                Dim font_name As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format11 As New StringFormat
                format11.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas224, font_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                Else
                    g.DrawString(bas224, font2_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                End If
                Ypos = Ypos + 10
            End If
            If bas225 <> "" Then
                Dim font_name As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font2_name As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format11 As New StringFormat
                format11.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas225, font_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                Else
                    g.DrawString(bas225, font2_name, Brushes.Black, New RectangleF(0.5, Ypos, 70, 7), format11)
                End If
                Ypos = Ypos + 10
            End If
        Catch ex As Exception
            ' Only ex.Message is shown, with an exclamation icon and a fixed title. The exception
            ' is not rethrown, so printing goes on to the next step of the print job.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4638")
        End Try
    End Sub
End Class
