' Prints one bill as a narrow receipt by handling the PrintPage event of PrintDocument6. It first
' loads the bill's rows from bill2 for the current bill number, toolbar selection and user. It
' then draws each section from top to bottom with GDI+ on a millimetre page. Bill-level details
' such as order number, order type, customer, table, payment, date and totals come from the last
' returned row, and each returned row becomes one line of the item table. Layout, fonts, visible
' columns, header and footer texts and the label language come from the bas-numbered settings and
' close_lan, which are held outside this method. A single running vertical position, row1, is
' advanced after each block, and the table headers must set end_size before the totals rows can
' split that width.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Management
Imports System.IO.Ports

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole slip on a single page, since HasMorePages is never set. Every position is
    ''' tracked by hand in row1 (vertical) and x_loc (horizontal).
    ''' </summary>
    Private Sub PrintDocument6_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument6.PrintPage

        ' Drawing happens inside one Try, so an exception at any step stops drawing at that point
        ' and skips the rest of the slip. This covers the query, a column read and a conversion
        ' alike.
        Try

            ' yy1 centres text horizontally. Below, it is used only for the value boxes of the
            ' totals rows, while the other blocks build their own StringFormat.
            Dim yy1 As System.Drawing.StringFormat
            yy1 = New System.Drawing.StringFormat
            yy1.Alignment = StringAlignment.Center

            ' g and e.Graphics name the same Graphics object, so a setting made through either one
            ' applies to all the drawing below.
            Dim g As Graphics = e.Graphics

            ' All rectangles and positions below are in millimetres. Font sizes still use points
            ' because each Font is built with GraphicsUnit.Point.
            g.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            ' row_hight holds the extra millimetres an item row needs beyond arr_hight when its
            ' name is expected to wrap. It is 0 for a one-line row, and it carries into the next
            ' iteration so row1 can move past the current row.
            Dim row_hight As Integer
            ' x_loc is the left edge, in millimetres, of the next table or totals cell. It goes
            ' back to StartX at the start of each row and grows by each drawn column's width.
            Dim x_loc As Integer
            Dim welcome_size As Integer
            ' Because arr_hight is an Integer, a fractional setting is rounded when it is
            ' assigned. Example: a bas217 of 5.5 gives rows 6 mm tall.
            Dim arr_hight As Integer
            ' x_size is the width of the cell being drawn. In the table it is the column's width
            ' setting, and in the totals rows it is first the value width and then the label
            ' width.
            Dim x_size As Integer
            Dim StartX As Integer
            ' end_size is set only while the headers are drawn on the first pass of the loop, and
            ' it is read by the totals rows after the loop.
            Dim end_size As Integer
            ' hg_x, hg_len and hg_dec carry the wrap estimate for the current item name: the
            ' scaled character count, the copy compared with the column width, and the resulting
            ' number of lines.
            Dim hg_x As Integer
            Dim hg_len As Integer
            Dim hg_dec As Decimal
            ' welcome_size is the top margin in millimetres where drawing starts.
            welcome_size = 1
            ' StartX is the left edge of the item table and of the totals rows. With 0, both start
            ' at x = 0 in page coordinates.
            StartX = 0
            ' arr_hight is the base row height in millimetres for the item table and totals. It is
            ' held as an Integer.
            arr_hight = bas217
            ' Only rows for this bill number, with bill31 = 1, the toolbar selection and the
            ' current user are used. All three values go in as parameters.
            strSQL21 = "select * from bill2 where bnumber = @bnumber " & _
                        "and bill31 = 1 and bill40 = @bill40 and bname = @bname "
            ' Fill opens the connection itself when it is not already open, so no explicit Open
            ' call is needed before it.
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            ' Nothing is replaced by an empty string, so each parameter carries a value. ADO.NET
            ' treats a parameter whose value is Nothing as not supplied.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
            ' The current text of the toolbar combo box is sent as shown at print time, so it
            ' filters the rows whether it was picked from the list or typed in.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(Module1.user_name, ""))
            ' A fresh DataSet is made on each print, because filling an existing one could add
            ' these rows to rows left from an earlier page.
            data_set21 = New DataSet
            ' Fill creates Tables(0) from the query's columns even when no row matches, so the
            ' table exists for the row count below.
            data_adapter21.Fill(data_set21)
            ' kk21 is the last row index, or -1 when nothing matched. It also serves as the loop
            ' bound and as the item count minus one.
            kk21 = data_set21.Tables(0).Rows.Count - 1

            ' With no matching rows nothing is drawn and the page comes out blank.
            If kk21 < 0 Then
                Exit Sub
            End If
            ' z9 fixes the loop bound once, taken from the same row count that selects the
            ' bill-level row.
            Dim z9 As Integer = kk21
            ' row1 is the running top edge in millimetres. Each block draws at row1 and then adds
            ' its own height, so adding or removing a block shifts everything below it.
            Dim row1 As Integer = welcome_size
            ' The logo is drawn 35 x 25 mm. Advancing 26 leaves a 1 mm gap before the next line.
            If logooo = 1 Then
                ' DrawImage with a width and height scales the picture to 35 x 25 mm, 15 mm from
                ' the left, whatever its pixel size. The picture box must hold an image, because a
                ' missing image throws and ends drawing through the handler.
                g.DrawImage(PictureBox8.Image, 15, row1, 35, 25)
                row1 = row1 + 26
            End If


            ' text_bill holds each value and label in turn. Numbers assigned to it are turned into
            ' their string form, so Val results print without leading zeros or fixed decimals.
            Dim text_bill As String


            ' An empty header line is skipped and takes no vertical space. The first line has its
            ' own font settings (bas226, bas227, bold flag bas228). The next three share bas229,
            ' bas230 and bas231.
            If bas218 <> "" Then
                Dim font_head_bold As System.Drawing.Font
                font_head_bold = New System.Drawing.Font(bas226, bas227, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font_head_nor As System.Drawing.Font
                font_head_nor = New System.Drawing.Font(bas226, bas227, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy_head As System.Drawing.StringFormat
                yy_head = New System.Drawing.StringFormat
                yy_head.Alignment = StringAlignment.Center
                If bas228 = "1" Then
                    ' The first header line is centred in a box 70 mm wide that starts 2.5 mm from
                    ' the left. Longer text wraps inside the box, and anything below its 10 mm
                    ' height is clipped.
                    g.DrawString(bas218, font_head_bold, Brushes.Black, New RectangleF(2.5, row1, 70, 10), yy_head)
                Else
                    g.DrawString(bas218, font_head_nor, Brushes.Black, New RectangleF(2.5, row1, 70, 10), yy_head)
                End If
                ' The first header line gets a 10 mm box and an 11 mm advance, taller than the 7
                ' mm lines that follow.
                row1 = row1 + 11
            End If

            ' Header lines two to four repeat one block with the shared settings. They differ only
            ' in the text drawn and, for the fourth line, in how far the row advances.
            If bas219 <> "" Then
                Dim font_head_bold As System.Drawing.Font
                font_head_bold = New System.Drawing.Font(bas229, bas230, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font_head_nor As System.Drawing.Font
                font_head_nor = New System.Drawing.Font(bas229, bas230, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy_head As System.Drawing.StringFormat
                yy_head = New System.Drawing.StringFormat
                yy_head.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    ' Wrapped text that runs past the 7 mm box height is clipped, so a long header
                    ' line loses its lower part instead of pushing the next line down.
                    g.DrawString(bas219, font_head_bold, Brushes.Black, New RectangleF(2.5, row1, 70, 7), yy_head)
                Else
                    g.DrawString(bas219, font_head_nor, Brushes.Black, New RectangleF(2.5, row1, 70, 7), yy_head)
                End If
                ' The row advances exactly by the box height, so consecutive header lines touch
                ' with no gap between them.
                row1 = row1 + 7
            End If

            If bas220 <> "" Then
                Dim font_head_bold As System.Drawing.Font
                font_head_bold = New System.Drawing.Font(bas229, bas230, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font_head_nor As System.Drawing.Font
                font_head_nor = New System.Drawing.Font(bas229, bas230, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy_head As System.Drawing.StringFormat
                yy_head = New System.Drawing.StringFormat
                yy_head.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas220, font_head_bold, Brushes.Black, New RectangleF(2.5, row1, 70, 7), yy_head)
                Else
                    g.DrawString(bas220, font_head_nor, Brushes.Black, New RectangleF(2.5, row1, 70, 7), yy_head)
                End If
                row1 = row1 + 7
            End If

            If bas221 <> "" Then
                Dim font_head_bold As System.Drawing.Font
                font_head_bold = New System.Drawing.Font(bas229, bas230, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font_head_nor As System.Drawing.Font
                font_head_nor = New System.Drawing.Font(bas229, bas230, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy_head As System.Drawing.StringFormat
                yy_head = New System.Drawing.StringFormat
                yy_head.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas221, font_head_bold, Brushes.Black, New RectangleF(2.5, row1, 70, 7), yy_head)
                Else
                    g.DrawString(bas221, font_head_nor, Brushes.Black, New RectangleF(2.5, row1, 70, 7), yy_head)
                End If
                ' The last header line advances 10 rather than 7, leaving a 3 mm gap above the
                ' order-number box.
                row1 = row1 + 10
            End If


            ' The bill-level fields drawn from here down are read from the last returned row. The
            ' item loop ends on that same row (z9 equals kk21), so the totals after the loop also
            ' come from it.
            data_row21 = data_set21.Tables(0).Rows(kk21)


            ' Val keeps only the leading number. Example: "0012" prints as 12.
            text_bill = Val(data_row21.Item("bill83"))

            ' The order text joins an English word, the number and an Arabic word into one string.
            ' It is centred as a whole in the 65 mm box.
            Dim text_order As String = "Order  " & text_bill & "   طلب"

            Dim font3_bold As System.Drawing.Font
            ' At 18 pt the em height is 18 / 72 x 25.4, about 6.35 mm, which fits within the 10 mm
            ' text area.
            font3_bold = New System.Drawing.Font("Arial", 18, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

            Dim yy3 As System.Drawing.StringFormat
            yy3 = New System.Drawing.StringFormat
            yy3.Alignment = StringAlignment.Center

            ' The 8 mm frame is shorter than the 10 mm text area, so the 18 pt text can extend
            ' below the frame line.
            g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, row1, 65, 8))
            ' The frame takes an Integer Rectangle and the text a RectangleF. Both start at 2 mm
            ' across and at row1, so they share the same left and top edges.
            g.DrawString(text_order, font3_bold, Brushes.Black, New RectangleF(2, row1, 65, 10), yy3)
            ' The order block advances 10 mm, the height of its text area rather than its 8 mm
            ' frame.
            row1 = row1 + 10


            ' Order-type icons print only when bas583 is empty or "1".
            If bas583 = "" Or bas583 = "1" Then
                ' Icons sit 25 mm from the left and are 21 x 17 mm. Each label is matched in
                ' Arabic or English exactly as written, so a stored value with extra spaces draws
                ' no icon. The first match wins, and an order type that matches none of the labels
                ' draws nothing.
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                    g.DrawImage(PictureBox5.Image, 25, row1, 21, 17)
                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                    g.DrawImage(PictureBox6.Image, 25, row1, 21, 17)
                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                    g.DrawImage(PictureBox7.Image, 25, row1, 21, 17)
                ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                    ' For dine-in orders the seating value picks the icon. One label pair gets
                    ' PictureBox4, while the other pair and any other value get PictureBox3, so a
                    ' dine-in row draws an icon here whenever icons are enabled.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                        g.DrawImage(PictureBox4.Image, 25, row1, 21, 17)
                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                        g.DrawImage(PictureBox3.Image, 25, row1, 21, 17)
                    Else
                        g.DrawImage(PictureBox3.Image, 25, row1, 21, 17)
                    End If
                End If
            End If

            ' The icon height is reserved even when no icon was drawn, because bas583 is another
            ' value or the order type matched none of the labels.
            row1 = row1 + 17
            ' The phone and address lines print only for delivery and phone orders, matched by
            ' either the Arabic or the English label.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" _
                Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then

                ' The bill58 value is drawn at the far left, followed by its label, then bill59
                ' and its label further right, all on one line.
                text_bill = data_row21.Item("bill58")

                Dim font_phone As System.Drawing.Font
                font_phone = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy_phone As System.Drawing.StringFormat
                yy_phone = New System.Drawing.StringFormat
                yy_phone.Alignment = StringAlignment.Center

                ' Val drops leading zeros, skips spaces and stops at the first other non-digit, so
                ' one "0" is put back in front. Example: "0551234567" becomes 551234567 and prints
                ' as "0551234567".
                g.DrawString("0" & Val(text_bill), font_phone, Brushes.Black, _
                             New RectangleF(0, row1, 24, 8), yy_phone)

                text_bill = " : الجوال"


                Dim font4_bold As System.Drawing.Font
                font4_bold = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy4 As System.Drawing.StringFormat
                yy4 = New System.Drawing.StringFormat
                yy4.Alignment = StringAlignment.Far
                ' Labels sit to the right of their values, so each line reads right to left. The
                ' rectangles overlap slightly, and right alignment keeps the texts from colliding.
                g.DrawString(text_bill, font4_bold, Brushes.Black, New RectangleF(19, row1, 15, 8), yy4)


                ' bill59 is right-aligned in a box from 30 to 60 mm, so its text ends where its
                ' label box, starting at 55 mm, begins.
                text_bill = data_row21.Item("bill59")

                Dim font5_bold As System.Drawing.Font
                font5_bold = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy5 As System.Drawing.StringFormat
                yy5 = New System.Drawing.StringFormat
                yy5.Alignment = StringAlignment.Far

                g.DrawString(text_bill, font5_bold, Brushes.Black, New RectangleF(30, row1, 30, 8), yy5)

                text_bill = ":العميل"

                Dim font6_bold As System.Drawing.Font
                font6_bold = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy6 As System.Drawing.StringFormat
                yy6 = New System.Drawing.StringFormat
                yy6.Alignment = StringAlignment.Far

                g.DrawString(text_bill, font6_bold, Brushes.Black, New RectangleF(55, row1, 15, 8), yy6)

                ' This line advances only 6 mm although its boxes are 8 mm tall, so the address
                ' line starts 2 mm above their lower edge.
                row1 = row1 + 6


                text_bill = data_row21.Item("bill92")

                Dim jjj_size As Integer
                ' Addresses longer than 70 characters get an 18 mm box instead of 12 mm. The row
                ' then advances by the chosen height so the next line clears the address.
                If text_bill.Length > 70 Then
                    ' Example: a 71-character address takes 18 mm, while one of exactly 70
                    ' characters stays at 12 mm, because the test is strictly greater than 70.
                    jjj_size = 18
                Else
                    jjj_size = 12
                End If

                Dim font7_bold As System.Drawing.Font
                font7_bold = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy7 As System.Drawing.StringFormat
                yy7 = New System.Drawing.StringFormat
                yy7.Alignment = StringAlignment.Far
                ' The value box runs from 2 to 58 mm and is right-aligned. A short value ends next
                ' to its label at 57 mm, and a long one wraps onto more lines within the 56 mm
                ' width.
                g.DrawString(text_bill, font7_bold, Brushes.Black, New RectangleF(2, row1, 56, jjj_size), yy7)


                text_bill = ":العنوان"

                Dim font8_bold As System.Drawing.Font
                font8_bold = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy8 As System.Drawing.StringFormat
                yy8 = New System.Drawing.StringFormat
                yy8.Alignment = StringAlignment.Center
                ' The label uses the same height as the value box and is centred between 57 and 72
                ' mm.
                g.DrawString(text_bill, font8_bold, Brushes.Black, New RectangleF(57, row1, 15, jjj_size), yy8)

                ' When this whole block is skipped for other order types, both of its advances are
                ' skipped too. Later lines then move up by 6 mm plus 12 or 18 mm.
                row1 = row1 + jjj_size

            End If


            ' This name matched Module1.user_name in the query, so it is the signed-in user's name
            ' as stored on the bill.
            text_bill = data_row21.Item("bname")

            Dim font_ca As System.Drawing.Font
            font_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim yy_ca As System.Drawing.StringFormat
            yy_ca = New System.Drawing.StringFormat
            yy_ca.Alignment = StringAlignment.Center

            ' The cashier name is centred in the leftmost 30 mm. Its label sits from 23 to 38 mm,
            ' the order type from 35 to 51 mm and that label from 51 to 71 mm, all on one 6 mm
            ' line.
            g.DrawString(text_bill, font_ca, Brushes.Black, New RectangleF(0, row1, 30, 6), yy_ca)

            text_bill = ":كاشير"

            Dim font2_ca As System.Drawing.Font
            font2_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim yy2_ca As System.Drawing.StringFormat
            yy2_ca = New System.Drawing.StringFormat
            yy2_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font2_ca, Brushes.Black, New RectangleF(23, row1, 15, 6), yy2_ca)


            ' bill84 prints as stored, so the order type appears in whichever language it was
            ' saved in, whatever close_lan is.
            text_bill = data_row21.Item("bill84")

            Dim font3_ca As System.Drawing.Font
            ' This pair uses 12 pt, one point larger than the cashier pair on the same line.
            font3_ca = New System.Drawing.Font("Arial", 12, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim yy3_ca As System.Drawing.StringFormat
            yy3_ca = New System.Drawing.StringFormat
            yy3_ca.Alignment = StringAlignment.Far
            g.DrawString(text_bill, font3_ca, Brushes.Black, New RectangleF(35, row1, 16, 6), yy3_ca)


            text_bill = ":نوع الطلب"

            Dim font4_ca As System.Drawing.Font
            font4_ca = New System.Drawing.Font("Arial", 12, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim yy4_ca As System.Drawing.StringFormat
            yy4_ca = New System.Drawing.StringFormat
            yy4_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font4_ca, Brushes.Black, New RectangleF(51, row1, 20, 6), yy4_ca)

            ' One 6 mm advance covers the whole cashier and order-type line.
            row1 = row1 + 6

            ' The table and seating line appears only for dine-in orders, matched by either label,
            ' and it adds 8 mm when it does.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                ' Val keeps the leading number of bill94. Example: "12A" prints as 12, and a value
                ' that starts with a letter prints as 0.
                text_bill = Val(data_row21.Item("bill94"))

                Dim font11_ca As System.Drawing.Font
                font11_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy5_ca As System.Drawing.StringFormat
                yy5_ca = New System.Drawing.StringFormat
                yy5_ca.Alignment = StringAlignment.Center
                ' The table number sits in the leftmost 30 mm, in the same place as the cashier
                ' name on the line above.
                g.DrawString(text_bill, font11_ca, Brushes.Black, New RectangleF(0, row1, 30, 6), yy5_ca)
                text_bill = ":الطاولة"

                text_bill = ":الجلسة"

                Dim font5_ca As System.Drawing.Font
                font5_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy6_ca As System.Drawing.StringFormat
                yy6_ca = New System.Drawing.StringFormat
                yy6_ca.Alignment = StringAlignment.Center
                g.DrawString(text_bill, font5_ca, Brushes.Black, New RectangleF(24, row1, 15, 6), yy6_ca)

                ' bill95 is the same seating value that chose the dine-in icon. It prints as
                ' stored, right-aligned between 35 and 51 mm.
                text_bill = data_row21.Item("bill95")

                Dim font12_ca As System.Drawing.Font
                font12_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy13_ca As System.Drawing.StringFormat
                yy13_ca = New System.Drawing.StringFormat
                yy13_ca.Alignment = StringAlignment.Far
                g.DrawString(text_bill, font12_ca, Brushes.Black, New RectangleF(35, row1, 16, 6), yy13_ca)


                text_bill = ":اسم القسم"

                Dim font6_ca As System.Drawing.Font
                font6_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim yy7_ca As System.Drawing.StringFormat
                yy7_ca = New System.Drawing.StringFormat
                yy7_ca.Alignment = StringAlignment.Center
                g.DrawString(text_bill, font6_ca, Brushes.Black, New RectangleF(50, row1, 20, 6), yy7_ca)


                ' Table and seating take one 6 mm line plus a 2 mm gap.
                row1 = row1 + 6 + 2

            End If


            ' payway prints as stored in the box from 5 to 20 mm, with its label from 20 to 30 mm,
            ' on the same line as the bill number.
            text_bill = data_row21.Item("payway")

            Dim font14_ca As System.Drawing.Font
            font14_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy14_ca As System.Drawing.StringFormat
            yy14_ca = New System.Drawing.StringFormat
            yy14_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font14_ca, Brushes.Black, New RectangleF(5, row1, 15, 6), yy14_ca)
            text_bill = ":الدفع"

            Dim font15_ca As System.Drawing.Font
            font15_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy15_ca As System.Drawing.StringFormat
            yy15_ca = New System.Drawing.StringFormat
            yy15_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font15_ca, Brushes.Black, New RectangleF(20, row1, 10, 6), yy15_ca)


            ' Val strips leading zeros from the bill number before it prints.
            text_bill = Val(data_row21.Item("bnumber"))

            Dim font8_ca As System.Drawing.Font
            font8_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy8_ca As System.Drawing.StringFormat
            yy8_ca = New System.Drawing.StringFormat
            yy8_ca.Alignment = StringAlignment.Center
            ' The bill number is centred between 35 and 55 mm, and its label between 51 and 72 mm.
            g.DrawString(text_bill, font8_ca, Brushes.Black, New RectangleF(35, row1, 20, 6), yy8_ca)

            text_bill = ":رقم الفاتورة"

            Dim font9_ca As System.Drawing.Font
            font9_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy9_ca As System.Drawing.StringFormat
            yy9_ca = New System.Drawing.StringFormat
            yy9_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font9_ca, Brushes.Black, New RectangleF(51, row1, 21, 6), yy9_ca)
            ' The payment and bill-number line advances 6 mm.
            row1 = row1 + 6

            ' bill4 and bdate share the next line with the date label and the item count, in boxes
            ' that run from 0.5 to 71 mm.
            text_bill = data_row21.Item("bill4")

            Dim font10_ca As System.Drawing.Font
            font10_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy10_ca As System.Drawing.StringFormat
            yy10_ca = New System.Drawing.StringFormat
            yy10_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font10_ca, Brushes.Black, New RectangleF(0.5, row1, 12, 6), yy10_ca)
            text_bill = data_row21.Item("bdate")

            Dim font17_ca As System.Drawing.Font
            font17_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy17_ca As System.Drawing.StringFormat
            yy17_ca = New System.Drawing.StringFormat
            yy17_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font17_ca, Brushes.Black, New RectangleF(12.5, row1, 23, 6), yy17_ca)

            text_bill = ":التاريخ"

            Dim font20_ca As System.Drawing.Font
            font20_ca = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim yy20_ca As System.Drawing.StringFormat
            yy20_ca = New System.Drawing.StringFormat
            yy20_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font20_ca, Brushes.Black, New RectangleF(33.5, row1, 11, 6), yy20_ca)

            ' The count printed is the number of returned rows. Example: kk21 = 2 prints 3.
            text_bill = kk21 + 1

            Dim font18_ca As System.Drawing.Font
            font18_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim yy18_ca As System.Drawing.StringFormat
            yy18_ca = New System.Drawing.StringFormat
            yy18_ca.Alignment = StringAlignment.Center
            ' The count is bold and centred in a 10 mm box from 45 to 55 mm.
            g.DrawString(text_bill, font18_ca, Brushes.Black, New RectangleF(45, row1, 10, 6), yy18_ca)
            text_bill = ":عدد المواد"

            Dim font19_ca As System.Drawing.Font
            font19_ca = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim yy19_ca As System.Drawing.StringFormat
            yy19_ca = New System.Drawing.StringFormat
            yy19_ca.Alignment = StringAlignment.Center
            g.DrawString(text_bill, font19_ca, Brushes.Black, New RectangleF(54, row1, 17, 6), yy19_ca)




            ' This advance ends the bill-details area, and the item table starts at the new row1.
            row1 = row1 + 6


            ' All three table fonts share the family bas232 and size bas233. bas233 also drives
            ' the wrap estimate below, so changing the size changes how rows grow.
            Dim font1_bold_bu As System.Drawing.Font
            ' The bold underlined font is used for headers when the grid style is off.
            font1_bold_bu = New System.Drawing.Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, System.Drawing.GraphicsUnit.Point)

            Dim font1_nor As System.Drawing.Font
            ' Regular weight is used for item cells when bas234 is not "1".
            font1_nor = New System.Drawing.Font(bas232, bas233, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)

            Dim font1_boldin As System.Drawing.Font
            ' Plain bold is used for grid headers and, when bas234 = "1", for item cells.
            font1_boldin = New System.Drawing.Font(bas232, bas233, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)


            Dim yy_row As System.Drawing.StringFormat
            yy_row = New System.Drawing.StringFormat
            ' One centred format is shared by headers and cells, so both are centred in their
            ' column and wrap within its width.
            yy_row.Alignment = StringAlignment.Center

            ' Data columns must be drawn in the same left-to-right order as the header columns
            ' above, using the same width settings, or values land under the wrong heading.
            For z = 0 To z9
                ' Each pass points data_row21 at row z, so any bill-level column read inside the
                ' loop would come from the current item row.
                data_row21 = data_set21.Tables(0).Rows(z)
                ' Only the first pass draws the header band, which sits above the first item row.
                If z = 0 Then
                    row1 = row1
                    x_loc = StartX
                Else
                    x_loc = StartX
                    ' Moves down by the previous row's base height plus its extra wrap height.
                    ' This must run before row_hight is recomputed for the current row, or the
                    ' previous row's growth is lost and rows overlap.
                    row1 = row1 + arr_hight + row_hight
                    row_hight = 0
                End If


                ' Header columns are drawn left to right in this fixed order, each only when its
                ' flag is "1". A disabled column takes no width.
                If z = 0 Then

                    ' With the grid style (bas204 = "1") headers are boxed in bold. Otherwise they
                    ' are bold and underlined with no box.
                    If bas203 = "1" Then
                        ' close_lan "1" and "3" give the Arabic heading, and "2" gives the English
                        ' one.
                        If close_lan = "1" Then
                            text_bill = "صلاحية"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            text_bill = "صلاحية"
                        End If


                        ' Each column reads its width from its own setting. x_loc grows by that
                        ' width, so the enabled widths add up from StartX without any check
                        ' against the paper width.
                        x_size = bas216

                        If bas204 = "1" Then
                            ' Pen widths are in page units, so bas239 is a line thickness in
                            ' millimetres. Example: 0.25 draws a quarter-millimetre line.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            ' Text starts 1 mm below the box top as padding. The same offset is
                            ' used for every cell and totals row.
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If
                        x_loc = x_loc + x_size
                    End If

                    If bas202 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "اجمالي"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍTotal"
                        ElseIf close_lan = "3" Then
                            text_bill = "اجمالي"
                        End If
                        x_size = bas215
                        If bas204 = "1" Then
                            ' This box spans both header rows, so the two lines of this heading
                            ' share one frame.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight * 2))
                            ' In grid mode these headers print two fixed lines, Arabic then
                            ' English, whatever close_lan is. Their box is two rows tall.
                            text_bill = "اجمالي"
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                            text_bill = "ٍTotal"
                            ' The English line sits one arr_hight below the Arabic one and keeps
                            ' the same 1 mm padding.
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1 + arr_hight, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If

                        x_loc = x_loc + x_size
                    End If

                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "افرادي"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            text_bill = "افرادي"
                        End If

                        x_size = bas214
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight * 2))
                            text_bill = "افرادي"
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                            text_bill = "ٍPrice"
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1 + arr_hight, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If
                        x_loc = x_loc + x_size
                    End If

                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "خصم"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            text_bill = "خصم"
                        End If

                        x_size = bas213

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If
                        x_loc = x_loc + x_size
                    End If

                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "سعر"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            text_bill = "سعر"
                        End If

                        x_size = bas212
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If

                        x_loc = x_loc + x_size
                    End If

                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "وحدة"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            text_bill = "وحدة"
                        End If


                        x_size = bas211

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If
                        x_loc = x_loc + x_size
                    End If

                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "كمية"
                        ElseIf close_lan = "2" Then
                            text_bill = "ٍQu."
                        ElseIf close_lan = "3" Then
                            text_bill = "كمية"
                        End If


                        x_size = bas210
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + arr_hight))

                            text_bill = "كمية"
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                            text_bill = "ٍQu."
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1 + arr_hight, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If

                        x_loc = x_loc + x_size
                    End If

                    If bas196 = "1" Then
                        ' This heading prints the bas182 text as set, with no choice of language.
                        text_bill = bas182


                        x_size = bas209
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If

                        x_loc = x_loc + x_size
                    End If

                    If bas194 = "1" Then
                        ' This heading likewise prints the bas180 text as set.
                        text_bill = bas180

                        x_size = bas207
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If

                        x_loc = x_loc + x_size
                    End If

                    If bas193 = "1" Then
                        If close_lan = "1" Then
                            ' The width of this item-name column, bas206, is also the width the
                            ' wrap estimate compares against.
                            text_bill = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            text_bill = "Item Name"
                        ElseIf close_lan = "3" Then
                            text_bill = "اسم المادة"
                        End If


                        x_size = bas206
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight * 2))
                            text_bill = "اسم المادة"
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                            text_bill = "Item Name"
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1 + arr_hight, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If

                        x_loc = x_loc + x_size
                    End If


                    If bas192 = "1" Then
                        If close_lan = "1" Then
                            text_bill = "الرمز"
                        ElseIf close_lan = "2" Then
                            text_bill = "Code"
                        ElseIf close_lan = "3" Then
                            text_bill = "الرمز"
                        End If

                        x_size = bas205

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                            g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        Else
                            g.DrawString(text_bill, font1_bold_bu, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy_row)
                        End If
                        x_loc = x_loc + x_size
                    End If

                    ' The header always takes two row heights, even when only one-line headers are
                    ' enabled. This keeps room for the two-line bilingual headers (Arabic above
                    ' English) that the grid style draws.
                    row1 = row1 + arr_hight + arr_hight
                    ' end_size is the summed width of every enabled header column. Example:
                    ' columns of 12, 10 and 40 give 62. The totals rows below split this width, so
                    ' it must be set here before the loop ends.
                    end_size = x_loc - StartX
                    ' x_loc goes back to StartX so that the first item row, drawn below in the
                    ' same pass, starts at the left edge.
                    x_loc = StartX


                End If


                ' The wrap estimate is a scaled character count of the printed name (bill12 for
                ' close_lan "2", otherwise ppu1), rounded to a whole number
                ' when stored in the Integer hg_x. Sizes up to 9 scale by 1.3, above 9 and below 10
                ' by 1.6, from 10 to below 12 by 1.83, and 12 or more use the raw length. Example: a
                ' 20-character name at size 9 gives 26.
                hg_x = CStr(If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))).Length

                ' bas233 can hold a fractional size, so the second branch covers sizes strictly
                ' between 9 and 10. Example: size 11 with a 20-character name gives 20 x 1.83 =
                ' 36.6, which is stored as 37.
                If bas233 <= 9 Then
                    ' The product is a Double that is rounded back into the Integer. Example: 15
                    ' characters at size 8 give 19.5, which rounds to 20.
                    hg_x = hg_x * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    hg_x = hg_x * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    hg_x = hg_x * 1.83
                End If

                hg_len = hg_x

                ' The scaled count is compared directly with the item-name column width in
                ' millimetres. Example: 26 against a width of 20 gives 26 / 20 = 1.3, which rounds
                ' up to 2 lines. row_hight is then one extra arr_hight, so every cell in this row
                ' is drawn arr_hight * 2 tall.
                If hg_len <= bas206 Then
                    hg_dec = 1
                    row_hight = 0
                Else
                    ' The "/" operator gives a fraction here, not a truncated result. Example: 45
                    ' against a width of 20 gives 2.25.
                    hg_dec = hg_len / bas206

                    ' Rounding up makes any part of an extra line count as a whole line. Example:
                    ' 2.25 becomes 3.
                    hg_dec = Math.Ceiling(hg_dec)

                    ' With a positive width this test is true whenever the Else branch runs,
                    ' because the ratio there is above 1 and rounds up to at least 2.
                    If hg_dec > 1 Then
                        ' Example: 3 lines with an arr_hight of 5 give 5 x 3 - 5 = 10 mm of extra
                        ' height for the row.
                        row_hight = arr_hight * hg_dec - arr_hight
                    Else
                        row_hight = 0
                    End If

                End If


                If bas203 = "1" Then
                    ' v_end fills the first column, whose heading is enabled by bas203.
                    text_bill = data_row21.Item("v_end")
                    x_size = bas216
                    If bas204 = "1" Then
                        ' The cell box grows by row_hight, so every column in the row matches the
                        ' wrapped name's height.
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    ' bas234 = "1" prints item cells in bold; any other value prints them in
                    ' regular weight.
                    If bas234 = "1" Then
                        ' Cell text is drawn from row1 + 1 over the full row height, so its layout
                        ' box reaches 1 mm below the cell frame. Only the item name sets
                        ' row_hight, so a long value in another column wraps and is clipped at
                        ' this height.
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                If bas202 = "1" Then
                    ' bill103 fills the column whose heading is enabled by bas202.
                    text_bill = data_row21.Item("bill103")
                    x_size = bas215
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If

                    x_loc = x_loc + x_size
                End If

                If bas201 = "1" Then
                    ' sum3 fills the column whose heading is enabled by bas201.
                    text_bill = data_row21.Item("sum3")
                    x_size = bas214
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + (row_hight)), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If

                    x_loc = x_loc + x_size
                End If

                If bas200 = "1" Then

                    ' The discount value prints as stored.
                    text_bill = data_row21.Item("discount")
                    x_size = bas213
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                If bas199 = "1" Then
                    ' ppu fills the column whose heading is enabled by bas199.
                    text_bill = data_row21.Item("ppu")

                    x_size = bas212

                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                ' close_lan "2" uses the English fields (bill27 for unit, bill12 for name). "1"
                ' and "3" use unite and ppu1.
                If bas198 = "1" Then
                    If close_lan = "1" Then
                        text_bill = data_row21.Item("unite")

                    ElseIf close_lan = "2" Then
                        text_bill = data_row21.Item("bill27")

                    ElseIf close_lan = "3" Then
                        text_bill = data_row21.Item("unite")
                    End If

                    x_size = bas211
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                If bas197 = "1" Then

                    ' amo fills the quantity column.
                    text_bill = data_row21.Item("amo")
                    x_size = bas210
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                If bas196 = "1" Then

                    ' bill2 fills the column whose heading is the bas182 text.
                    text_bill = data_row21.Item("bill2")
                    x_size = bas209
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                If bas193 = "1" Then

                    If close_lan = "1" Then
                        ' The name drawn here must be the same field the wrap estimate measured,
                        ' ppu1 or bill12. Otherwise the row height will not match the printed
                        ' text.
                        text_bill = data_row21.Item("ppu1")

                    ElseIf close_lan = "2" Then
                        text_bill = data_row21.Item("bill12")

                    ElseIf close_lan = "3" Then
                        text_bill = data_row21.Item("ppu1")
                    End If

                    x_size = bas206
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

                If bas192 = "1" Then

                    ' amo1 fills the code column, which is the rightmost of the columns drawn for
                    ' an item row.
                    text_bill = data_row21.Item("amo1")
                    x_size = bas205
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight + row_hight))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(text_bill, font1_boldin, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    Else
                        g.DrawString(text_bill, font1_nor, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight + row_hight), yy_row)
                    End If
                    x_loc = x_loc + x_size
                End If

            Next

            ' Moves past the last item row, including its extra wrap height, before the totals
            ' start.
            row1 = row1 + arr_hight + row_hight
            ' The totals start again at the table's left edge.
            x_loc = StartX
            ' font_payy_bold is regular weight and font_payy is bold, despite their names.
            Dim font_payy_bold As System.Drawing.Font
            font_payy_bold = New System.Drawing.Font("Arial", 11, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)

            Dim font_payy As System.Drawing.Font
            font_payy = New System.Drawing.Font("Arial", 11, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

            Dim yy2 As System.Drawing.StringFormat
            yy2 = New System.Drawing.StringFormat
            ' Near alignment places each totals label at the left of its box, next to the value
            ' box.
            yy2.Alignment = StringAlignment.Near


            ' The subtotal and discount rows appear only when ppu5 is nonzero. The subtotal is
            ' bill1 minus bill3. Example: 100 and 15 give 85.
            If data_row21.Item("ppu5") <> 0 Then

                ' Val reads the leading number of each field, and the difference is stored as text
                ' with no fixed decimals. Example: "100.50" and "15" give "85.5".
                text_bill = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                ' Each totals row has a centred value box as wide as the bas215 and bas212 columns
                ' together, whether or not those columns are enabled. The label box fills the rest
                ' of end_size. Example: end_size 72 with widths 12 and 10 gives a 22 mm value and
                ' a 50 mm label.
                x_size = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                End If


                ' The value box comes first at StartX, and the label box takes the rest of the
                ' table width to its right.
                g.DrawString(text_bill, font_payy_bold, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy1)

                x_loc = x_loc + x_size
                If close_lan = "1" Or close_lan = "3" Then
                    text_bill = "المجمــــوع"

                ElseIf close_lan = "2" Then
                    text_bill = "Total"

                End If

                ' This uses the value-box width still held in x_size, so it must come after the
                ' value box is drawn and before x_size changes again.
                x_size = end_size - x_size
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                End If

                g.DrawString(text_bill, font_payy_bold, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy2)
                x_loc = StartX
                ' Each totals row advances by one arr_hight, with no allowance for wrapping.
                row1 = row1 + arr_hight

                ' ppu5, the same field that enabled these two rows, prints as stored.
                text_bill = data_row21.Item("ppu5")

                ' The value-box width is computed again for each row, because the row before left
                ' the label width in x_size.
                x_size = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                End If


                g.DrawString(text_bill, font_payy_bold, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy1)

                x_loc = x_loc + x_size
                If close_lan = "1" Or close_lan = "3" Then
                    text_bill = "خصم مقطوع"

                ElseIf close_lan = "2" Then
                    text_bill = "Discount"

                End If

                x_size = end_size - x_size
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
                End If

                g.DrawString(text_bill, font_payy_bold, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy2)
                x_loc = StartX
                row1 = row1 + arr_hight
            End If


            ' The price row always prints, in bold, whether or not the subtotal and discount rows
            ' were drawn.
            text_bill = data_row21.Item("price")

            x_size = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
            End If


            g.DrawString(text_bill, font_payy, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy1)

            x_loc = x_loc + x_size
            If close_lan = "1" Or close_lan = "3" Then
                text_bill = "رصيد الفاتورة"

            ElseIf close_lan = "2" Then
                text_bill = "Total"

            End If

            x_size = end_size - x_size
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
            End If

            g.DrawString(text_bill, font_payy, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy2)
            x_loc = StartX
            row1 = row1 + arr_hight

            ' bill32 prints as stored, in regular weight.
            text_bill = data_row21.Item("bill32")

            x_size = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
            End If


            g.DrawString(text_bill, font_payy_bold, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy1)

            x_loc = x_loc + x_size
            If close_lan = "1" Or close_lan = "3" Then
                text_bill = "المــدفــوع"

            ElseIf close_lan = "2" Then
                text_bill = "Paid"

            End If

            x_size = end_size - x_size
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
            End If

            g.DrawString(text_bill, font_payy_bold, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy2)
            x_loc = StartX
            row1 = row1 + arr_hight

            ' bill33 prints in bold, like the price row.
            text_bill = data_row21.Item("bill33")

            x_size = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
            End If


            g.DrawString(text_bill, font_payy, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy1)

            x_loc = x_loc + x_size
            If close_lan = "1" Or close_lan = "3" Then
                text_bill = "البــــاقـي"

            ElseIf close_lan = "2" Then
                text_bill = "ُExchange"

            End If

            x_size = end_size - x_size
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x_loc, row1, x_size, arr_hight))
            End If

            g.DrawString(text_bill, font_payy, Brushes.Black, New RectangleF(x_loc, row1 + 1, x_size, arr_hight), yy2)
            x_loc = StartX
            row1 = row1 + arr_hight

            ' Footer lines use font bas235 at size bas236, bold when bas237 = "1". Each non-empty
            ' line advances 10 mm, and empty lines take no space.
            If bas222 <> "" Then
                Dim font15_fo_bold As System.Drawing.Font
                font15_fo_bold = New System.Drawing.Font(bas235, bas236, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font15_fo As System.Drawing.Font
                font15_fo = New System.Drawing.Font(bas235, bas236, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy15_fo As System.Drawing.StringFormat
                yy15_fo = New System.Drawing.StringFormat
                yy15_fo.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    ' Each footer line is centred in a box 70 mm wide and 7 mm tall that starts at
                    ' 0.5 mm. The 10 mm advance leaves 3 mm between lines, and wrapped text below
                    ' 7 mm is clipped.
                    g.DrawString(bas222, font15_fo_bold, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                Else
                    g.DrawString(bas222, font15_fo, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                End If
                row1 = row1 + 10
            End If

            ' Footer lines two to four repeat the first block with their own text.
            If bas223 <> "" Then
                Dim font15_fo_bold As System.Drawing.Font
                font15_fo_bold = New System.Drawing.Font(bas235, bas236, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font15_fo As System.Drawing.Font
                font15_fo = New System.Drawing.Font(bas235, bas236, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy15_fo As System.Drawing.StringFormat
                yy15_fo = New System.Drawing.StringFormat
                yy15_fo.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas223, font15_fo_bold, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                Else
                    g.DrawString(bas223, font15_fo, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                End If
                row1 = row1 + 10
            End If

            If bas224 <> "" Then
                Dim font15_fo_bold As System.Drawing.Font
                font15_fo_bold = New System.Drawing.Font(bas235, bas236, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font15_fo As System.Drawing.Font
                font15_fo = New System.Drawing.Font(bas235, bas236, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy15_fo As System.Drawing.StringFormat
                yy15_fo = New System.Drawing.StringFormat
                yy15_fo.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas224, font15_fo_bold, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                Else
                    g.DrawString(bas224, font15_fo, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                End If
                row1 = row1 + 10
            End If

            If bas225 <> "" Then
                Dim font15_fo_bold As System.Drawing.Font
                font15_fo_bold = New System.Drawing.Font(bas235, bas236, FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim font15_fo As System.Drawing.Font
                font15_fo = New System.Drawing.Font(bas235, bas236, FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim yy15_fo As System.Drawing.StringFormat
                yy15_fo = New System.Drawing.StringFormat
                yy15_fo.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas225, font15_fo_bold, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                Else
                    g.DrawString(bas225, font15_fo, Brushes.Black, New RectangleF(0.5, row1, 70, 7), yy15_fo)
                End If
                row1 = row1 + 10
            End If


        Catch ex As Exception
            ' Any failure shows a message and ends drawing. The handler still returns normally, so
            ' whatever was drawn before the failure is printed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4719")

        End Try


    End Sub

End Class
