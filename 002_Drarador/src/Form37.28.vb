' Draws one bill as a narrow receipt, measured in millimetres, each time PrintDocument7 asks for a
' page. The handler loads the matching rows of bill2 for the current bill number, combo selection
' and user. It takes the header, customer, payment and total values from the last row it loaded,
' and draws one table line per row. Form-level settings named bas*, plus logooo, bas583 and
' close_lan, choose which lines, columns, fonts, widths and borders appear. A vertical cursor pqr
' moves down after each block, and a horizontal cursor pqr2 moves right across the table cells and
' returns to the left edge for each new line.
Imports System.Data.SqlClient

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler never sets e.HasMorePages, so the whole receipt, header, table and footer, is
    ''' drawn on this one page however many rows the bill has.
    ''' </summary>
    Private Sub PrintDocument7_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument7.PrintPage
        ' The query, every row read and every draw call sit inside this Try, so a failed query, a
        ' missing column or a bad font setting ends drawing and shows a message instead of
        ' escaping the handler.
        Try

            ' This centred format is used later for the value cells of the total, discount,
            ' balance, paid and exchange rows.
            Dim sf As New System.Drawing.StringFormat
            sf.Alignment = StringAlignment.Center
            Dim g As Graphics = e.Graphics

            ' With millimetre page units every X, Y, width and height below is in millimetres,
            ' while text keeps its size because each font is created with GraphicsUnit.Point.
            g.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Dim n As Integer
            ' maxheight is the top start: it flows through n and pqr2 into pqr, so the first block
            ' is drawn 1 mm from the top.
            Dim maxheight As Integer = 1
            ' x1 is the left edge that the total and footer rows return pqr2 to once each row is
            ' finished.
            Dim x1 As Integer
            x1 = 0
            n = maxheight
            ' rowheigth, taken from bas217, is the basic line height in millimetres: the table
            ' header and each table row use two of these, and a row gets more when its item name
            ' is expected to wrap.
            Dim rowheigth As Integer = bas217
            Dim str As String

            ' Only rows with bill31 equal to 2 are printed, limited to one bill number, the text
            ' showing in ToolStripComboBox1 and the current user_Name; each row that comes back
            ' becomes one line of the item table.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 2 and bill40 = @bill40 and bname = @bname "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            ' Appending an empty string turns a Nothing value into an empty string, so each of the
            ' three parameters is always given a string value.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", user_Name & "")

            ' A new DataSet is filled on each page, so table 0 holds only the rows of this query
            ' and nothing left over from an earlier print.
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)

            ' kk21 is the index of the last row: three rows give 2, and no rows give -1, which
            ' leaves the handler before anything is drawn and so prints an empty page.
            kk21 = data_set21.Tables(0).Rows.Count - 1

            If kk21 < 0 Then
                Exit Sub
            End If

            Dim pqr As Integer
            Dim pqr1 As Integer
            Dim pqr2 As Integer
            Dim sum1 As Integer
            ' The kk21 value in pqr1 does not last; once the table header is drawn, pqr1 holds the
            ' total width of the enabled columns, which the total rows below use to size their
            ' label cells.
            pqr1 = kk21
            ' y is the horizontal offset that pqr2 is reset to once the table header is done, so
            ' item rows begin at the left edge.
            Dim y As Integer = 0

            Dim xLoop As Integer
            ' pqr2 carries the starting height of 1 into pqr here; from the table onward it is
            ' used as the horizontal cursor instead.
            pqr2 = n

            pqr = pqr2


            ' When logooo is 1 the image in PictureBox8 is drawn 35 mm wide and 25 mm high at 15
            ' mm from the left, and pqr moves 26 mm so the next line starts 1 mm below it.
            If logooo = 1 Then
                g.DrawImage(PictureBox8.Image, 15, pqr, 35, 25) 'logo

                pqr = pqr + 26


            End If

            ' Each of the four header lines is drawn only when its text is not empty, centred
            ' across a 70 mm box that starts at 2.5 mm. This first line uses its own font, bas226
            ' at size bas227, and is bold when bas228 is "1".
            If bas218 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas228 = "1" Then
                    g.DrawString(bas218, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 10), sf2)
                Else
                    g.DrawString(bas218, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 10), sf2)
                End If

                ' The first header line takes a 10 mm box plus a 1 mm gap, so the cursor moves 11
                ' mm.
                pqr = pqr + 11
            End If

            ' The second, third and fourth header lines share the font bas229 at size bas230, and
            ' are bold when bas231 is "1".
            If bas219 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas219, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas219, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 7), sf2)
                End If

                ' The cursor moves 7 mm, exactly the height of the box, so the next header line
                ' starts right below with no gap.
                pqr = pqr + 7
            End If

            If bas220 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas220, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas220, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 7), sf2)
                End If

                pqr = pqr + 7

            End If

            If bas221 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas221, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas221, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(2.5, pqr, 70, 7), sf2)
                End If

                ' The last header line moves 10 mm instead of 7, which leaves a 3 mm gap above the
                ' order number box.
                pqr = pqr + 10

            End If

            ' The header values read from here on come from the last row the query returned. The
            ' table loop later walks from row 0 back to this same row, so data_row21 points at it
            ' again when the totals are drawn.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            ' Val reads the leading digits and gives a number, which is turned back into text on
            ' assignment: "0015" becomes "15", and a value that does not start with a digit
            ' becomes "0".
            str = Val(data_row21("bill83"))

            Dim cust_order As String
            ' The order number sits between an English label and an Arabic label, all in one line
            ' centred in Arial 18 bold.
            cust_order = "Order  " & str & "   طلب"
            Dim font_item As New System.Drawing.Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf_order As New System.Drawing.StringFormat
            sf_order.Alignment = StringAlignment.Center
            ' The frame is 65 mm by 8 mm, while the text is laid out in a 10 mm tall box at the
            ' same X and top, so the large order number is centred with some room below the frame.
            g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, pqr, 65, 8))

            g.DrawString(cust_order, font_item, Brushes.Black, New RectangleF(2, pqr, 65, 10), sf_order)

            ' Moving 10 mm clears both the 8 mm frame and the 10 mm text box.
            pqr = pqr + 10

            ' logo order type 

            If bas583 = "" Or bas583 = "1" Then
                ' The order type icon is drawn only when bas583 is empty or "1". bill84 is matched
                ' against the Arabic and the English word for each of four order types, and each
                ' type draws its own PictureBox image 21 mm by 17 mm at 25 mm from the left.
                If data_row21("bill84") = "توصيل" Or data_row21("bill84") = "Delivery" Then
                    g.DrawImage(PictureBox5.Image, 25, pqr, 21, 17)

                ElseIf data_row21("bill84") = "سفري" Or data_row21("bill84") = "Take away" Then
                    g.DrawImage(PictureBox6.Image, 25, pqr, 21, 17)

                ElseIf data_row21("bill84") = "هاتف" Or data_row21("bill84") = "Phone" Then
                    g.DrawImage(PictureBox7.Image, 25, pqr, 21, 17)
                ElseIf data_row21("bill84") = "محلي" Or data_row21("bill84") = "Dine in" Then
                    ' For the dine-in type, bill95 chooses between the two seating images; any
                    ' other bill95 value uses the same image as the second case, PictureBox3.
                    If data_row21("bill95") = "العوائل" Or data_row21("bill95") = "Families" Then
                        g.DrawImage(PictureBox4.Image, 25, pqr, 21, 17)
                    ElseIf data_row21("bill95") = "الافراد" Or data_row21("bill95") = "Single" Then
                        g.DrawImage(PictureBox3.Image, 25, pqr, 21, 17)


                    Else
                        g.DrawImage(PictureBox3.Image, 25, pqr, 21, 17)
                    End If


                End If

                ' The cursor moves 17 mm whenever the icon block is enabled, even when bill84
                ' matched none of the four types and no image was drawn.
                pqr = pqr + 17
            End If

            ' customer
            If data_row21("bill84") = "توصيل" Or data_row21("bill84") = "هاتف" Or data_row21("bill84") = "Delivery" Or data_row21("bill84") = "Phone" Then


                ' The customer name, mobile and address block is drawn only for the delivery and
                ' phone types, in Arabic or English. Each line has three parts: an English label
                ' right-aligned between -1 and 19 mm, the value centred between 20 and 60 mm, and
                ' an Arabic label from 60 to 75 mm.
                str = "Customer:"
                Dim font_item_small As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf78 As New System.Drawing.StringFormat
                sf78.Alignment = StringAlignment.Far
                g.DrawString(str, font_item_small, Brushes.Black, New RectangleF(-1, pqr, 20, 8), sf78)

                ' bill59 is printed as it is stored, centred in a 40 mm wide box 8 mm high, so a
                ' long name wraps inside that box.
                str = data_row21("bill59")
                Dim font_item_small1 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf79 As New System.Drawing.StringFormat
                sf79.Alignment = StringAlignment.Center
                g.DrawString(str, font_item_small1, Brushes.Black, New RectangleF(20, pqr, 40, 8), sf79)

                str = ":العميل"
                Dim font_item_small2 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf80 As New System.Drawing.StringFormat
                sf80.Alignment = StringAlignment.Near
                g.DrawString(str, font_item_small2, Brushes.Black, New RectangleF(60, pqr, 15, 8), sf80)

                ' The name and mobile lines move only 6 mm although their boxes are 8 mm high, so
                ' the boxes overlap by 2 mm.
                pqr = pqr + 6
                str = "Mobile:"
                Dim font_item_small3 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf81 As New System.Drawing.StringFormat
                sf81.Alignment = StringAlignment.Far
                g.DrawString(str, font_item_small3, Brushes.Black, New RectangleF(-1, pqr, 20, 8), sf81)

                str = data_row21("bill58")
                Dim font_item_small4 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf82 As New System.Drawing.StringFormat
                sf82.Alignment = StringAlignment.Center
                ' Val drops leading zeros and any text after the number, and a single "0" is put
                ' back in front: "0501234567" prints as "0501234567", "501234567" gains a zero,
                ' and an empty value prints as "00".
                g.DrawString("0" & Val(str), font_item_small4, Brushes.Black, New RectangleF(20, pqr, 40, 8), sf82)

                str = ":الجوال"
                Dim font_item_small5 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf83 As New System.Drawing.StringFormat
                sf83.Alignment = StringAlignment.Near
                g.DrawString(str, font_item_small5, Brushes.Black, New RectangleF(60, pqr, 15, 8), sf83)
                pqr = pqr + 6
                ' The address length only chooses how tall the address boxes are: more than 70
                ' characters gives 18 mm, so it can wrap over more lines within the 40 mm wide
                ' value box, and anything shorter gives 12 mm.
                str = data_row21("bill92")

                Dim h1 As Integer
                If str.Length > 70 Then
                    h1 = 18
                Else
                    h1 = 12
                End If
                str = "Address:"
                Dim font_item_small6 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf84 As New System.Drawing.StringFormat
                sf84.Alignment = StringAlignment.Far
                ' All three address boxes use the same height h1, so the labels and the value
                ' share one top line and the cursor moves by that same h1 below.
                g.DrawString(str, font_item_small6, Brushes.Black, New RectangleF(-1, pqr, 20, h1), sf84)

                str = data_row21("bill92")
                Dim font_item_small7 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf85 As New System.Drawing.StringFormat
                sf85.Alignment = StringAlignment.Center
                g.DrawString(str, font_item_small7, Brushes.Black, New RectangleF(20, pqr, 40, h1), sf85)

                str = ":العنوان"
                Dim font_item_small8 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf86 As New System.Drawing.StringFormat
                sf86.Alignment = StringAlignment.Near
                g.DrawString(str, font_item_small8, Brushes.Black, New RectangleF(60, pqr, 15, h1), sf86)

                pqr = pqr + h1
            End If


            ' This line always prints, for every order type: the user name stored on the row on
            ' the left, then its Arabic label, then the order type from bill84 and its label. The
            ' order type uses a larger 12-point font, right-aligned in a 16 mm box.
            str = data_row21("bname")
            Dim font_item_small30 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf108 As New System.Drawing.StringFormat
            sf108.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small30, Brushes.Black, New RectangleF(0, pqr, 30, 6), sf108)

            str = ":كاشير"
            Dim font_item_small31 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf109 As New System.Drawing.StringFormat
            sf109.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small31, Brushes.Black, New RectangleF(23, pqr, 15, 6), sf109)

            str = data_row21("bill84")
            Dim font_item_small32 As New System.Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf110 As New System.Drawing.StringFormat
            sf110.Alignment = StringAlignment.Far
            g.DrawString(str, font_item_small32, Brushes.Black, New RectangleF(35, pqr, 16, 6), sf110)

            str = ":نوع الطلب"
            Dim font_item_small33 As New System.Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf111 As New System.Drawing.StringFormat
            sf111.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small33, Brushes.Black, New RectangleF(51, pqr, 20, 6), sf111)

            ' The cashier and order type boxes are 6 mm high, and the cursor moves the same 6 mm.
            pqr = pqr + 6

            ' The table and section line is printed only when bill84 equals the Arabic or English
            ' dine-in value. pqr then moves 8 mm, with 2 mm as a gap before the payment line.
            If data_row21("bill84") = "محلي" Or data_row21("bill84") = "Dine in" Then
                ' The table number is run through Val, so leading zeros and any text after the
                ' number are dropped before it is printed.
                str = Val(data_row21("bill94"))
                Dim font_item_small34 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf112 As New System.Drawing.StringFormat
                sf112.Alignment = StringAlignment.Center
                g.DrawString(str, font_item_small34, Brushes.Black, New RectangleF(0, pqr, 30, 6), sf112)

                str = ":الطاولة"
                str = ":الجلسة"
                Dim font_item_small35 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf113 As New System.Drawing.StringFormat
                sf113.Alignment = StringAlignment.Center
                g.DrawString(str, font_item_small35, Brushes.Black, New RectangleF(24, pqr, 15, 6), sf113)


                str = data_row21("bill95")
                Dim font_item_small36 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf114 As New System.Drawing.StringFormat
                sf114.Alignment = StringAlignment.Far
                g.DrawString(str, font_item_small36, Brushes.Black, New RectangleF(35, pqr, 16, 6), sf114)

                str = ":اسم القسم"
                Dim font_item_small37 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf115 As New System.Drawing.StringFormat
                sf115.Alignment = StringAlignment.Center
                g.DrawString(str, font_item_small37, Brushes.Black, New RectangleF(50, pqr, 20, 6), sf115)

                pqr = pqr + 6
                pqr = pqr + 2
            End If

            ' The payment line shows payway and the bill number in regular 11-point Arial, each
            ' value followed by its Arabic label, within boxes that end at 72 mm.
            str = data_row21("payway")
            Dim font_item_small14 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf2_1 As New System.Drawing.StringFormat
            sf2_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small14, Brushes.Black, New RectangleF(5, pqr, 15, 6), sf2_1)

            str = ":الدفع"
            Dim font_item_small15 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf3_1 As New System.Drawing.StringFormat
            sf3_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small15, Brushes.Black, New RectangleF(20, pqr, 10, 6), sf3_1)

            ' The bill number printed here is the number parsed from the row's bnumber by Val, not
            ' the bill_num1 value used in the query.
            str = Val(data_row21("bnumber"))
            Dim font_item_small16 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf4_1 As New System.Drawing.StringFormat
            sf4_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small16, Brushes.Black, New RectangleF(30, pqr, 20, 6), sf4_1)

            str = ":رقم الفاتورة"
            Dim font_item_small17 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf5_1 As New System.Drawing.StringFormat
            sf5_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small17, Brushes.Black, New RectangleF(51, pqr, 21, 6), sf5_1)

            pqr = pqr + 6
            ' bill4 and bdate are printed side by side from 0.5 mm and 12.5 mm, and both come
            ' before the date label at 33.5 mm.
            str = data_row21("bill4")
            Dim font_item_small_1 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf109_1 As New System.Drawing.StringFormat
            sf109_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small_1, Brushes.Black, New RectangleF(0.5, pqr, 12, 6), sf109_1)

            str = data_row21("bdate")
            Dim font_item_small1_1 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf110_1 As New System.Drawing.StringFormat
            sf110_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small1_1, Brushes.Black, New RectangleF(12.5, pqr, 23, 6), sf110_1)

            str = ":التاريخ"
            Dim font_item_small2_1 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf111_1 As New System.Drawing.StringFormat
            sf111_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small2_1, Brushes.Black, New RectangleF(33.5, pqr, 11, 6), sf111_1)

            ' The item count is the number of rows the query returned: kk21 holds the last index,
            ' so 3 rows give kk21 = 2 and print 3.
            str = kk21 + 1
            Dim font_item_small3_1 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf112_1 As New System.Drawing.StringFormat
            sf112_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small3_1, Brushes.Black, New RectangleF(45, pqr, 10, 6), sf112_1)

            str = ":عدد المواد"
            Dim font_item_small4_1 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf113_1 As New System.Drawing.StringFormat
            sf113_1.Alignment = StringAlignment.Center
            g.DrawString(str, font_item_small4_1, Brushes.Black, New RectangleF(54, pqr, 17, 6), sf113_1)
            pqr = pqr + 6

            ' All three table fonts use family bas232 and size bas233: bold underlined for header
            ' labels when no borders are drawn, regular for row text, and plain bold for header
            ' labels in bordered mode and for row text when bas234 is "1".
            Dim font_item_small_3 As New System.Drawing.Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

            Dim font_item_small_4 As New System.Drawing.Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim font_item_small_5 As New System.Drawing.Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf2_2 As New System.Drawing.StringFormat
            sf2_2.Alignment = StringAlignment.Center

            ' Each pass draws one returned row as one table line; the header band is drawn before
            ' the first row inside the same pass.
            For xLoop = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(xLoop)
                ' The first row starts at the current cursor. Each later row first moves down by
                ' the height of the previous row, two rowheigth plus that row's sum1, which must
                ' be read before sum1 is cleared and worked out again for this row. With rowheigth
                ' 4 and a previous sum1 of 4, the cursor moves 12 mm.
                If xLoop = 0 Then
                    pqr = pqr
                    pqr2 = x1
                Else
                    pqr2 = x1
                    pqr = pqr + rowheigth + rowheigth + sum1
                    sum1 = 0
                End If

                ' The header is drawn once, with the columns always in this order from left to
                ' right: validity, total, unit price, discount, price, unit, quantity, the two
                ' columns titled bas182 and bas180, item name and code. Each one appears only when
                ' its flag is "1", takes its width from its own bas setting, and moves pqr2 right
                ' by that width.
                If xLoop = 0 Then

                    If bas203 = "1" Then
                        ' close_lan "1" and "3" both pick the Arabic label and "2" picks the
                        ' English one.
                        If close_lan = "1" Then
                            str = "صلاحية"
                        ElseIf close_lan = "2" Then
                            str = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            str = "صلاحية"
                        End If
                        Dim w As Integer = bas216
                        ' When bas204 is "1", each header cell is framed with a pen of width
                        ' bas239 and labelled in bold; otherwise no frame is drawn and the label
                        ' is bold and underlined.
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas202 = "1" Then
                        Dim w As Integer = bas215
                        If bas204 = "1" Then
                            ' In bordered mode the total, unit price, quantity and item name
                            ' headers are framed two rowheigth high and show an Arabic label above
                            ' an English label, one rowheigth apart, whatever close_lan is.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth * 2))

                            str = "اجمالي"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                            str = "ٍTotal"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth), sf2_2)
                        Else
                            str = "اجمالي"

                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            str = "افرادي"
                        ElseIf close_lan = "2" Then
                            str = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            str = "افرادي"
                        End If
                        Dim w As Integer = bas214
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth * 2))
                            str = "افرادي"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                            str = "ٍPrice"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            str = "خصم"
                        ElseIf close_lan = "2" Then
                            str = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            str = "خصم"
                        End If
                        Dim w As Integer = bas213
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            str = "سعر"
                        ElseIf close_lan = "2" Then
                            str = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            str = "سعر"
                        End If
                        Dim w As Integer = bas212
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If
                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            str = "وحدة"
                        ElseIf close_lan = "2" Then
                            str = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            str = "وحدة"
                        End If
                        Dim w As Integer = bas211
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            str = "كمية"
                        ElseIf close_lan = "2" Then
                            str = "ٍQu"
                        ElseIf close_lan = "3" Then
                            str = "كمية"
                        End If
                        Dim w As Integer = bas210
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth))
                            str = "كمية"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                            str = "ٍQu"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas196 = "1" Then
                        ' The bas196 and bas194 columns take their header text straight from
                        ' bas182 and bas180, with no language choice.
                        str = bas182
                        Dim w As Integer = bas209
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas194 = "1" Then
                        str = bas180
                        Dim w As Integer = bas207
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If
                    ' item
                    If bas193 = "1" Then
                        If close_lan = "1" Then
                            str = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            str = "Item Name"
                        ElseIf close_lan = "3" Then
                            str = "اسم المادة"
                        End If
                        Dim w As Integer = bas206
                        If bas204 = "1" Then
                            ' The item name header is framed two rowheigth high in bordered mode,
                            ' matching the two lines of text each item name cell holds.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth * 2))
                            str = "اسم المادة"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                            str = "Item Name"
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    If bas192 = "1" Then
                        If close_lan = "1" Then
                            str = "الرمز"
                        ElseIf close_lan = "2" Then
                            str = "Code"
                        ElseIf close_lan = "3" Then
                            str = "الرمز"
                        End If
                        Dim w As Integer = bas205
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                            g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        Else
                            g.DrawString(str, font_item_small_3, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf2_2)
                        End If

                        pqr2 = pqr2 + w
                    End If

                    ' After the header, the cursor moves past the two-row band. pqr1 gets the
                    ' total width of the enabled columns, because pqr2 started at 0 and gained
                    ' each width, and pqr2 goes back to y for the first item row. Widths 12, 10,
                    ' 25 and 8 give pqr1 = 55.
                    pqr = pqr + rowheigth + rowheigth
                    pqr1 = pqr2 - y
                    pqr2 = y
                End If

                Dim textwidth As Integer
                ' The wrap estimate counts the characters of ppu1, the first text of the item name
                ' cell, and is worked out for each row whether or not the item name column is
                ' enabled.
                textwidth = CStr(data_row21("ppu1")).ToString.Length

                ' The estimated width of the item name is its character count times a factor
                ' chosen by the table font size bas233. Up to 9 the factor is 1.3, above 9 and
                ' below 10 it is 1.6, from 10 to below 12 it is 1.83, and at 12 or more the raw
                ' count is kept. Assigning back to Integer rounds the product.
                If bas233 <= 9 Then
                    ' Assigning the product back to an Integer rounds it to the nearest whole
                    ' number: 20 characters at size 10 give 36.6, stored as 37.
                    textwidth = textwidth * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    textwidth = textwidth * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    textwidth = textwidth * 1.83
                End If

                Dim tmpwidth As Integer
                tmpwidth = textwidth
                Dim div As Decimal

                ' When the estimated width is wider than the item name column bas206, the number
                ' of lines is the width divided by bas206, rounded up. Each line after the first
                ' adds one rowheigth to sum1. With 37 against a width of 25, div = 1.48 rounds up
                ' to 2, so sum1 = rowheigth; with rowheigth 4 the row is 12 mm tall instead of 8.
                If tmpwidth > bas206 Then
                    div = tmpwidth / bas206
                    div = Math.Ceiling(div)

                    If div > 1 Then

                        sum1 = (rowheigth * div) - rowheigth
                    Else

                        sum1 = 0
                    End If
                Else
                    ' A name that fits keeps div at 1 and sum1 at 0, so the row is exactly two
                    ' rowheigth tall.
                    div = 1
                    sum1 = 0
                End If

                ' Item cells follow the same column order and widths as the header, so each value
                ' lands under its label. In bordered mode each frame is two rowheigth plus sum1
                ' tall. The text box starts 1 mm lower and is rowheigth plus sum1 tall, centred
                ' across the cell width.
                If bas203 = "1" Then

                    str = data_row21("v_end")
                    Dim w As Integer = bas216

                    If bas204 = "1" Then

                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))

                    End If
                    ' bas234 = "1" prints the row values in the bold table font; any other value
                    ' prints them regular.
                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If
                If bas202 = "1" Then


                    ' msum fills the total column, sum3 the unit price column and discount the
                    ' discount column, each printed as stored with no formatting.
                    str = data_row21("msum")
                    Dim w As Integer = bas215

                    If bas204 = "1" Then

                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))

                    End If


                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If
                If bas201 = "1" Then

                    str = data_row21("sum3")
                    Dim w As Integer = bas214

                    If bas204 = "1" Then

                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If

                If bas200 = "1" Then
                    str = data_row21("discount")
                    Dim w As Integer = bas213
                    If bas204 = "1" Then

                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If


                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If

                If bas199 = "1" Then
                    str = data_row21("ppu")
                    Dim w As Integer = bas212
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If


                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If

                ' The unit column shows unite for close_lan "1" and "3" and bill27 for "2".
                If bas198 = "1" Then
                    If close_lan = "1" Then
                        str = data_row21("unite")
                    ElseIf close_lan = "2" Then
                        str = data_row21("bill27")
                    ElseIf close_lan = "3" Then
                        str = data_row21("unite")
                    End If
                    Dim w As Integer = bas211

                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If


                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If
                    pqr2 = pqr2 + w
                End If

                If bas197 = "1" Then
                    ' amo fills the quantity column, bill2 the bas196 column and sum2 the bas194
                    ' column.
                    str = data_row21("amo")

                    Dim w As Integer = bas210

                    If bas204 = "1" Then

                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If
                If bas196 = "1" Then
                    str = data_row21("bill2")
                    Dim w As Integer = bas209
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If


                If bas194 = "1" Then
                    str = data_row21("sum2")
                    Dim w As Integer = bas207
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If
                ' The item name cell holds two texts: ppu1 from the top of the cell and bill12 one
                ' rowheigth lower, both rowheigth plus sum1 high, so a wrapped first line can run
                ' into the space where the second line is drawn.
                If bas193 = "1" Then
                    Dim w As Integer = bas206
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If

                    If bas234 = "1" Then
                        str = data_row21("ppu1")
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)

                        str = data_row21("bill12")
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth + sum1), sf2_2)
                    Else
                        str = data_row21("ppu1")
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)

                        str = data_row21("bill12")
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth + sum1), sf2_2)
                    End If


                    pqr2 = pqr2 + w
                End If

                If bas192 = "1" Then

                    ' The code column shows amo1 and is the right-most column of the row.
                    str = data_row21("amo1")
                    Dim w As Integer = bas205
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth + rowheigth + sum1))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(str, font_item_small_5, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    Else
                        g.DrawString(str, font_item_small_4, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth + sum1), sf2_2)
                    End If

                    pqr2 = pqr2 + w
                End If
            Next

            ' The loop only moves the cursor at the start of the next row, so the height of the
            ' last row, including its sum1, is added here before the totals.
            pqr = pqr + rowheigth + rowheigth + sum1
            pqr2 = x1


            ' The total rows use fixed Arial 11, regular or bold, whatever the table font is.
            ' Values use the centred format sf and labels the near-aligned sf44.
            Dim font_item_small222 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim font_item_small55 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf44 As New System.Drawing.StringFormat
            sf44.Alignment = StringAlignment.Near

            ' The subtotal and discount rows appear only when the last row's ppu5 is not zero.
            If data_row21("ppu5") <> 0 Then

                ' The subtotal is Val of bill1 minus Val of bill3: 100 and 15 print as 85.
                str = Val(data_row21("bill1")) - Val(data_row21("bill3"))
                ' The value cell is as wide as the total and price columns together, read through
                ' Val, and starts at the left edge: bas215 of 12 and bas212 of 10 give 22 mm.
                Dim w As Integer = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth * 2))

                End If
                g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth * 2), sf)

                pqr2 = pqr2 + w

                If close_lan = "1" Or close_lan = "3" Then
                    str = "المجمــــوع"
                ElseIf close_lan = "2" Then
                    str = "Total"
                End If

                ' The label cell takes the rest of the table width, so total rows line up with
                ' both table edges: with a table width of 55 and a value cell of 22, the label is
                ' 33 mm wide.
                w = pqr1 - w

                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth * 2))

                End If

                ' The label cell always gets the Arabic word on its first line and "Total" on the
                ' second, whatever close_lan chose above.
                str = "المجمــــوع"
                g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf44)

                str = "Total"
                g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w, rowheigth), sf44)
                pqr2 = x1
                pqr = pqr + rowheigth * 2

                ' The fixed discount amount in ppu5 takes a single rowheigth row, unlike the
                ' two-line total rows around it.
                str = data_row21("ppu5")
                w = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                End If
                g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf)

                pqr2 = pqr2 + w

                If close_lan = "1" Or close_lan = "3" Then
                    str = "خصم مقطوع"
                ElseIf close_lan = "2" Then
                    str = "Discount"
                End If

                ' pqr1 still holds the table width from the header, so the discount label again
                ' fills the width left by the value cell.
                w = pqr1 - w

                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w, rowheigth))
                End If
                g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1, w, rowheigth), sf44)
                pqr2 = x1

                pqr = pqr + rowheigth

            End If

            ' The balance row always prints, in bold, with the last row's price value on the left
            ' and an Arabic label over "Total" on the right, two rowheigth high.
            str = data_row21("price")
            Dim w1 As Integer = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w1, rowheigth * 2))

            End If
            g.DrawString(str, font_item_small55, Brushes.Black, New RectangleF(pqr2, pqr + 1, w1, rowheigth * 2), sf)

            pqr2 = pqr2 + w1

            ' w1 is reused: it first holds the value cell width and then the label width pqr1
            ' minus that value.
            w1 = pqr1 - w1

            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w1, rowheigth * 2))

            End If

            str = "رصيد الفاتورة"

            g.DrawString(str, font_item_small55, Brushes.Black, New RectangleF(pqr2, pqr + 1, w1, rowheigth), sf44)

            str = "Total"
            g.DrawString(str, font_item_small55, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w1, rowheigth), sf44)
            pqr2 = x1
            pqr = pqr + rowheigth * 2

            ' The paid row shows bill32 in regular type, laid out with the same widths as the
            ' balance row above.
            str = data_row21("bill32")

            w1 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w1, rowheigth * 2))

            End If

            g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1, w1, rowheigth * 2), sf)

            pqr2 = pqr2 + w1

            w1 = pqr1 - w1

            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w1, rowheigth * 2))
            End If
            str = "المــدفــوع"

            g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1, w1, rowheigth), sf44)

            str = "Paid"
            g.DrawString(str, font_item_small222, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w1, rowheigth), sf44)
            pqr2 = x1
            pqr = pqr + rowheigth * 2

            ' The exchange row shows bill33 in bold, with an Arabic label over "Exchange".
            str = data_row21("bill33")

            w1 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w1, rowheigth * 2))

            End If
            g.DrawString(str, font_item_small55, Brushes.Black, New RectangleF(pqr2, pqr + 1, w1, rowheigth * 2), sf)

            pqr2 = pqr2 + w1
            w1 = pqr1 - w1


            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(pqr2, pqr, w1, rowheigth * 2))

            End If
            str = "البــــاقـي"

            g.DrawString(str, font_item_small55, Brushes.Black, New RectangleF(pqr2, pqr + 1, w1, rowheigth), sf44)

            str = "Exchange"
            g.DrawString(str, font_item_small55, Brushes.Black, New RectangleF(pqr2, pqr + 1 + rowheigth, w1, rowheigth), sf44)
            pqr2 = x1


            ' The cursor moves below the last total row before the optional footer lines are
            ' drawn.
            pqr = pqr + rowheigth * 2
            ' Each of the four footer lines bas222 to bas225 is drawn only when not empty, centred
            ' across 70 mm from 0.5 mm in font bas235 at size bas236, bold when bas237 is "1", and
            ' each moves the cursor 10 mm.
            If bas222 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas222, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas222, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                End If

                pqr = pqr + 10
            End If

            If bas223 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas223, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas223, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                End If

                pqr = pqr + 10

            End If

            If bas224 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas224, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas224, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                End If

                pqr = pqr + 10

            End If

            If bas225 <> "" Then

                Dim font_shop_System_bold As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font_shop_System As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf2 As New System.Drawing.StringFormat
                sf2.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas225, font_shop_System_bold, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                Else
                    g.DrawString(bas225, font_shop_System, System.Drawing.Brushes.Black, New RectangleF(0.5, pqr, 70, 7), sf2)
                End If

                pqr = pqr + 10
            End If

        Catch ex As Exception
            ' The exception is only shown with MsgBox and not rethrown, so the page keeps whatever
            ' was drawn before the failure and printing goes on from there.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A4720")
        End Try

    End Sub
End Class
