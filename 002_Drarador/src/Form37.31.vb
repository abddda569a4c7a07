' Prints one page of a delivery receipt for the current bill: it loads that bill's item rows from
' the database, then draws the page from top to bottom in millimetres on the page's Graphics. The
' page is built in order: optional header lines, a title, the order number, an order-type icon,
' customer and order details, an item table, a block of totals, a driver-name line and optional
' footer lines. A single vertical cursor k carries each section's height into the next, so
' changing any section's height moves everything below it. Layout and content depend on many
' shared settings (the bas fields, close_lan, bill_num1, user_name) that this handler only reads.
' The data set and current row are written to the shared fields data_set21, data_row21 and kk21.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports AForge.Video
Imports System.Management
Imports System.Drawing.Printing
Partial Public Class Form37
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once for each page that PrintDocument5 prints. HasMorePages is never set, so the
    ''' receipt is always a single page, and anything drawn below the paper edge is lost. Any
    ''' exception ends the drawing at that point. Whatever was already drawn stays on the page, and
    ''' the error text appears in a message box.
    ''' </summary>
    Private Sub PrintDocument5_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument5.PrintPage
        Try


            ' This centred format is only used for the value cells of the totals block. The label
            ' cells next to them use a separate near-aligned format.
            Dim TextAllign As New System.Drawing.StringFormat
            TextAllign.Alignment = StringAlignment.Center

            ' This is the full width of the item table, taken from the column widths added up
            ' while the header row is drawn. Each totals row gives its label cell the width left
            ' over after the value cell, so that row spans exactly this width.
            Dim h As Integer
            ' This holds how many text lines the item name needs in the current row. It is worked
            ' out inside the loop, and only its ceiling is used.
            Dim m2 As Decimal

            Dim g As Graphics = e.Graphics
            ' g refers to the same object as e.Graphics, so both lines set one page unit. From
            ' here on every coordinate and rectangle is in millimetres. The fonts below are still
            ' sized in points, so text size does not depend on the page unit.
            g.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            ' k starts from y, so the first header line sits 1 mm below the top of the printable
            ' area.
            Dim y As Integer = 1
            Dim start_x As Integer = 0
            ' bas217 is the base row height in millimetres for the item table and the totals rows.
            ' Each wrapped item row adds multiples of it.
            Dim start_y As Integer = bas217

            ' k is the vertical cursor in millimetres. Each section draws at k and then adds its
            ' own height. hh2 is the extra height of the current item row and stays 0 until a
            ' row's name needs wrapping.
            Dim k As Integer
            Dim hh2 As Integer

            ' x2 is the horizontal cursor inside a table row, and x1 is the width of the cell
            ' being drawn. Each cell starts where the previous one ended.
            Dim x1, x2 As Integer
            ' Only rows of this bill are loaded: the bill number, the value chosen in
            ' ToolStripComboBox1, the user who entered the bill, and bill31 equal to 2. Each
            ' returned row is one item line of the receipt, and every row carries the same
            ' bill-level fields used for the header and totals.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 2 and bill40 = @bill40 and bname = @bname "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            ' Appending an empty string turns a Nothing value into an empty string, so each
            ' parameter always receives a string value instead of Nothing.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last row, one less than the row count. With no matching
            ' rows it is -1.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            ' With no item rows nothing is drawn and the page comes out blank. This check also
            ' protects the Rows(0) read below, which would fail on an empty table.
            If kk21 < 0 Then
                Exit Sub
            End If

            k = y

            ' Up to four optional header lines follow, and each is skipped when its text is empty.
            ' Only the first uses the bas226/bas227 font and a 10 mm box. The others share the
            ' bas229/bas230 font and 7 mm boxes.
            If bas218 <> "" Then
                Dim bigfont As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                ' A setting of "1" prints the first header line in bold. Any other value prints it
                ' in the regular style of the same face and size.
                If bas228 = "1" Then
                    g.DrawString(bas218, bigfont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 10), Format)
                Else
                    g.DrawString(bas218, miniFont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 10), Format)
                End If
                ' The cursor moves 11 mm, 1 mm more than the box height, which leaves a small gap
                ' before the next line.
                k += 11

            End If

            ' The second, third and fourth header lines all use the bold switch bas231. A single
            ' setting therefore controls all three together.
            If bas219 <> "" Then
                Dim bigfont As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas219, bigfont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas219, miniFont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 7), Format)
                End If
                k += 7

            End If

            If bas220 <> "" Then
                Dim bigfont As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas220, bigfont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas220, miniFont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 7), Format)
                End If
                k += 7

            End If
            If bas221 <> "" Then
                Dim bigfont As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    g.DrawString(bas221, bigfont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas221, miniFont, System.Drawing.Brushes.Black, New RectangleF(2.5, k, 70, 7), Format)
                End If
                ' The last header line moves the cursor 10 mm instead of 7, which leaves 3 mm of
                ' space above the title.
                k += 10

            End If


            ' The fixed title line reuses the font of the second to fourth header lines, so
            ' changing bas229 or bas230 also changes the title.
            Dim font0 As Font = New Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)

            Dim Format11 As New StringFormat
            Format11.Alignment = StringAlignment.Center
            g.DrawString("فاتورة استلام مبلغ التوصيل", font0, Brushes.Black, New RectangleF(2.5, k, 70, 7), Format11)
            k = k + 7
            ' The header fields read the bill's first row. Val keeps only the leading number:
            ' "0012" prints as 12.
            data_row21 = data_set21.Tables(0).Rows(0)
            Dim ord As String = Val(data_row21.Item("bill83"))
            Dim st10 As String

            st10 = "Order  " & ord & "   " & "طلب"

            Dim font6 As Font = New Drawing.Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format5 As New StringFormat
            Format5.Alignment = StringAlignment.Center
            ' The border is 8 mm tall, but the text box is 10 mm so the 18 pt digits are not
            ' clipped. The cursor then moves 12 mm, which clears both and leaves a gap.
            g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, k, 65, 8))
            g.DrawString(st10, font6, System.Drawing.Brushes.Black, New RectangleF(2, k, 65, 10), Format5)
            k = k + 12

            ' An empty setting counts the same as "1", so the order-type icon is shown by default
            ' and only another value turns it off.
            If bas583 = "" Or bas583 = "1" Then

                ' bill84 is matched against both its Arabic and its English spelling, so bills
                ' saved under either language pick the same picture. A value that matches neither
                ' gets no picture.
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then

                    g.DrawImage(PictureBox5.Image, 25, k, 21, 17)
                Else
                    If data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                        g.DrawImage(PictureBox6.Image, 25, k, 21, 17)
                    Else
                        If data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                            g.DrawImage(PictureBox7.Image, 25, k, 21, 17)
                        Else
                            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then


                                ' Dine-in orders choose their picture from the section stored in
                                ' bill95. The families value shows PictureBox4, and every other
                                ' value, known or not, shows PictureBox3.
                                If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                                    g.DrawImage(PictureBox4.Image, 25, k, 21, 17)
                                Else
                                    If data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                                        g.DrawImage(PictureBox3.Image, 25, k, 21, 17)
                                    Else
                                        g.DrawImage(PictureBox3.Image, 25, k, 21, 17)
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
                ' The cursor moves the full 17 mm icon height even when bill84 matched no picture
                ' and nothing was drawn.
                k = k + 17
            End If

            ' The customer block is drawn only for delivery and phone orders. Its labels are
            ' right-aligned so each value sits to the left of its Arabic label on the same line.
            If (data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone") Then

                st10 = data_row21.Item("bill58")

                Dim font8 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format6 As New StringFormat
                Format6.Alignment = StringAlignment.Center
                ' Val reads the stored phone number as a number, which drops any leading zeros.
                ' One "0" is then put back in front, so "0501234567" becomes 501234567 and prints
                ' as "0501234567" again.
                g.DrawString("0" & Val(st10), font8, System.Drawing.Brushes.Black, New RectangleF(0, k, 25, 8), Format6)


                st10 = ":الجوال"
                Dim font9 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format7 As New StringFormat
                Format7.Alignment = StringAlignment.Far
                g.DrawString(st10, font9, System.Drawing.Brushes.Black, New RectangleF(18, k, 15, 8), Format7)

                ' The customer name goes in a 30 mm box that starts at 30 mm, and its label is
                ' placed at 55 mm. A long name can run under the label because the two boxes
                ' overlap.
                st10 = data_row21.Item("bill59")

                Dim font41 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format41 As New StringFormat
                Format41.Alignment = StringAlignment.Far
                g.DrawString(st10, font41, System.Drawing.Brushes.Black, New RectangleF(30, k, 30, 8), Format41)


                st10 = ":العميل"
                Dim font4 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format44 As New StringFormat
                Format44.Alignment = StringAlignment.Far
                g.DrawString(st10, font4, System.Drawing.Brushes.Black, New RectangleF(55, k, 15, 8), Format44)
                ' Phone and name share one 6 mm line. The address starts on the next line.
                k = k + 6

                st10 = data_row21.Item("bill92")
                Dim m32 As Integer

                ' Addresses longer than 70 characters get an 18 mm box instead of 12 mm, so longer
                ' text can wrap onto more lines before it is clipped. The label box and the cursor
                ' step both use the same height.
                If st10.Length > 70 Then
                    m32 = 18
                Else
                    m32 = 12
                End If
                Dim font10 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format10 As New StringFormat

                Format10.Alignment = StringAlignment.Far
                g.DrawString(st10, font10, System.Drawing.Brushes.Black, New RectangleF(2, k, 56, m32), Format10)

                st10 = ":العنوان"
                Dim font11 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format11a As New StringFormat

                Format11a.Alignment = StringAlignment.Center
                g.DrawString(st10, font11, System.Drawing.Brushes.Black, New RectangleF(57, k, 15, m32), Format11a)

                k = k + m32
            End If

            ' The cashier shown is the bill's bname from the first row, which the query already
            ' limited to user_name.
            st10 = data_row21.Item("bname")
            Dim font3 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format1 As New StringFormat

            Format1.Alignment = StringAlignment.Center
            g.DrawString(st10, font3, System.Drawing.Brushes.Black, New RectangleF(0, k, 30, 6), Format1)


            st10 = ":كاشير"

            Dim font1 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format2 As New StringFormat

            Format2.Alignment = StringAlignment.Center
            g.DrawString(st10, font1, System.Drawing.Brushes.Black, New RectangleF(23, k, 15, 6), Format2)


            ' The order type prints bill84 exactly as stored, in whichever language it was saved.
            st10 = data_row21.Item("bill84")

            Dim font7 As Font = New Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format6a As New StringFormat
            Format6a.Alignment = StringAlignment.Far
            g.DrawString(st10, font7, System.Drawing.Brushes.Black, New RectangleF(35, k, 16, 6), Format6a)

            st10 = ":نوع الطلب"

            Dim font5 As Font = New Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format7a As New StringFormat
            Format7a.Alignment = StringAlignment.Center
            g.DrawString(st10, font5, System.Drawing.Brushes.Black, New RectangleF(51, k, 20, 6), Format7a)
            k = k + 6

            ' Dine-in bills get one more line with the number read from bill94 and the section
            ' from bill95. The cursor moves 2 mm more than the line height.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                st10 = Val(data_row21.Item("bill94"))
                Dim font110 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format110 As New StringFormat
                Format110.Alignment = StringAlignment.Center
                g.DrawString(st10, font110, System.Drawing.Brushes.Black, New RectangleF(0, k, 30, 6), Format110)
                st10 = ":الطاولة"
                st10 = ":الجلسة"
                Dim font111 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format111 As New StringFormat
                Format111.Alignment = StringAlignment.Center
                g.DrawString(st10, font111, System.Drawing.Brushes.Black, New RectangleF(24, k, 15, 6), Format111)

                st10 = data_row21.Item("bill95")
                Dim font115 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format115 As New StringFormat
                Format115.Alignment = StringAlignment.Far
                g.DrawString(st10, font115, System.Drawing.Brushes.Black, New RectangleF(35, k, 16, 6), Format115)
                st10 = ":اسم القسم"
                Dim font116 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Format116 As New StringFormat
                Format116.Alignment = StringAlignment.Center
                g.DrawString(st10, font116, System.Drawing.Brushes.Black, New RectangleF(50, k, 20, 6), Format116)
                k = k + 6 + 2
            End If

            ' The payment method and the bill number share a line. The bill number goes through
            ' Val, so leading zeros are dropped.
            st10 = data_row21.Item("payway")
            Dim font14 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format14 As New StringFormat
            Format14.Alignment = StringAlignment.Center
            g.DrawString(st10, font14, System.Drawing.Brushes.Black, New RectangleF(5, k, 15, 6), Format14)
            st10 = ":الدفع"
            Dim font12 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format12 As New StringFormat
            Format12.Alignment = StringAlignment.Center
            g.DrawString(st10, font12, System.Drawing.Brushes.Black, New RectangleF(20, k, 10, 6), Format12)

            st10 = Val(data_row21.Item("bnumber"))
            Dim font17 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format17 As New StringFormat
            Format17.Alignment = StringAlignment.Center
            g.DrawString(st10, font17, System.Drawing.Brushes.Black, New RectangleF(30, k, 20, 6), Format17)
            st10 = ":رقم الفاتورة"
            Dim font18 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format18 As New StringFormat
            Format18.Alignment = StringAlignment.Center
            g.DrawString(st10, font18, System.Drawing.Brushes.Black, New RectangleF(51, k, 21, 6), Format18)


            k = k + 6

            ' bill4 is printed in a 12 mm box to the left of the date. The date prints exactly as
            ' stored in bdate.
            st10 = data_row21.Item("bill4")

            Dim font22 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format22 As New StringFormat
            Format22.Alignment = StringAlignment.Center
            g.DrawString(st10, font22, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 12, 6), Format22)

            st10 = data_row21.Item("bdate")
            Dim font20 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format20 As New StringFormat
            Format20.Alignment = StringAlignment.Center
            g.DrawString(st10, font20, System.Drawing.Brushes.Black, New RectangleF(12.5, k, 23, 6), Format20)
            st10 = ":التاريخ"
            Dim font21 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Format21 As New StringFormat
            Format21.Alignment = StringAlignment.Center
            g.DrawString(st10, font21, System.Drawing.Brushes.Black, New RectangleF(33.5, k, 11, 6), Format21)


            ' The item count is kk21 + 1, the number of rows the query returned, not the sum of
            ' quantities.
            st10 = kk21 + 1
            Dim font33 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format33 As New StringFormat
            Format33.Alignment = StringAlignment.Center
            g.DrawString(st10, font33, System.Drawing.Brushes.Black, New RectangleF(45, k, 10, 6), Format33)
            st10 = ":عدد المواد"
            Dim font34 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim Format34 As New StringFormat
            Format34.Alignment = StringAlignment.Center
            g.DrawString(st10, font34, System.Drawing.Brushes.Black, New RectangleF(54, k, 17, 6), Format34)


            k = k + 6

            ' When borders are off, the header row uses the bold underlined font. The other two
            ' fonts are for item cells, and bas234 picks between them. When borders are on
            ' (bas204), the header uses the plain bold font.
            Dim Font As Font = New Drawing.Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim font7c As Font = New Drawing.Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim font7cb As Font = New Drawing.Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)

            Dim formatc As New StringFormat
            formatc.Alignment = StringAlignment.Center
            Dim descr As String

            ' Each query row becomes one table row. The loop reassigns data_row21, so after the
            ' loop it holds the last row, and the totals block reads its values from there.
            For row_num As Integer = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(row_num)

                Dim qur120 As String


                ' Rows after the first start below the previous row. That row's height is start_y
                ' plus the hh2 worked out for it in the previous pass, and hh2 is then cleared for
                ' the current row.
                If row_num = 0 Then
                    k = k
                    x2 = start_x
                Else
                    x2 = start_x
                    k = k + start_y + hh2


                    hh2 = 0

                End If


                ' The column titles are drawn only once, on the first pass, just before the first
                ' item row. The order of the blocks below sets the columns from left to right:
                ' expiry, total, unit amount, discount, price, unit, quantity, two columns titled
                ' by bas182 and bas180, name and code.
                If row_num = 0 Then

                    ' Each column has an on/off setting and its own width in millimetres. For
                    ' example, expiry uses bas203 and bas216. The same pairs are checked again for
                    ' every item row, so header and cells line up.
                    If bas203 = "1" Then
                        descr = "صلاحية"
                        x1 = bas216
                        ' With bas204 set to "1" each title gets a cell border drawn with a pen
                        ' bas239 millimetres wide. Without it the title is drawn without a border,
                        ' using the underlined font.
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        ' Moving x2 by the column width puts the next column's left edge right
                        ' after this one. A column that is switched off takes no space.
                        x2 = x2 + x1

                    End If

                    If bas202 = "1" Then

                        descr = "اجمالي"
                        x1 = bas215

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    If bas201 = "1" Then

                        descr = "افرادي"

                        x1 = bas214
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1

                    End If

                    If bas200 = "1" Then

                        descr = "خصم"
                        x1 = bas213
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If


                    If bas199 = "1" Then

                        descr = "سعر"
                        x1 = bas212
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    If bas198 = "1" Then

                        descr = "وحدة"
                        x1 = bas211
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    If bas197 = "1" Then

                        descr = "كمية"
                        x1 = bas210
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            descr = "كمية"
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    If bas196 = "1" Then

                        ' These two columns take their titles from the bas182 and bas180 settings
                        ' instead of fixed text.
                        descr = bas182
                        x1 = bas209
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    If bas194 = "1" Then

                        descr = bas180
                        x1 = bas207
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    If bas193 = "1" Then

                        descr = "اسم المادة"
                        x1 = bas206
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If


                    If bas192 = "1" Then

                        descr = "الرمز"
                        x1 = bas205
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        Else
                            g.DrawString(descr, Font, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc)
                        End If
                        x2 = x2 + x1


                    End If

                    ' Once every title is drawn, the cursor moves one row height so the first item
                    ' row starts below the header.
                    k = k + start_y

                    ' Here x2 has passed every column that is switched on, so this difference is
                    ' the total table width. For example, columns of 12, 10 and 30 mm give h = 52.
                    ' x2 then goes back to the left edge for the first item cell.
                    h = x2 - start_x
                    x2 = start_x

                End If
                Dim count As Integer

                ' The name field that is printed (bill12 for close_lan "2", otherwise ppu1) is
                ' taken as text; its length drives the row-height estimate below.
                qur120 = If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))
                ' The length is taken from the string form of the name, so a number stored in that
                ' field is counted by its digits.
                count = qur120.ToString.Length



                ' The name's character count is scaled into an approximate width so it can be
                ' compared with the name column width bas206. Sizes up to 9 use 1.3, above 9 and
                ' below 10 use 1.6, from 10 to below 12 use 1.83, and sizes of 12 or more use the
                ' raw count. count is an Integer, so each product is rounded: 30 characters at
                ' size 9 give 39.
                If bas233 <= 9 Then
                    count = count * 1.3
                Else
                    If bas233 > 9 And bas233 < 10 Then
                        count = count * 1.6

                    Else
                        If bas233 >= 10 And bas233 < 12 Then
                            count = count * 1.83
                        End If

                    End If
                End If

                ' m1 holds the estimated name width, already scaled. The comparison below works
                ' out how many lines of width bas206 the name would fill.
                Dim m1 As Integer = count

                ' The name needs wrapping only when its estimate is wider than the name column.
                ' For example, an estimate of 39 with a 20 mm column gives 1.95, the ceiling gives
                ' 2 lines, and with start_y 5 the row grows by 5 mm to 10 mm.
                If m1 > bas206 Then
                    m2 = m1 / bas206

                    m2 = Math.Ceiling(m2)

                    If m2 > 1 Then
                        ' The extra height is one row height for each line after the first, so a
                        ' name of three lines adds two times start_y.
                        hh2 = (start_y * m2) - start_y
                    Else
                        hh2 = 0
                    End If


                Else


                    ' A name that fits keeps the row at the base height of start_y.
                    m2 = 1

                    hh2 = 0

                End If

                ' Every cell in the row is start_y + hh2 tall, so borders line up even if only the
                ' name wraps. The text starts 1 mm below the row top, like the header.
                If bas203 = "1" Then
                    descr = data_row21.Item("v_end")


                    x1 = bas216
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If

                    ' bas234 set to "1" prints item values in bold. Any other value uses the
                    ' regular style of the same table font.
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If
                    x2 = x2 + x1


                End If

                ' bas191 switches the total and price columns to bill99 and bill98. Otherwise they
                ' show msum and ppu. The same switch also decides which totals block is printed
                ' after the table.
                If bas202 = "1" Then

                    If bas191 = "1" Then
                        descr = data_row21.Item("bill99")

                    Else
                        descr = data_row21.Item("msum")
                    End If


                    x1 = bas215
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If


                If bas201 = "1" Then

                    ' The unit-amount column prints sum3 as stored, and the discount column prints
                    ' the row's discount field.
                    descr = data_row21.Item("sum3")


                    x1 = bas214
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If

                If bas200 = "1" Then

                    descr = data_row21.Item("discount")


                    x1 = bas213
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If
                If bas199 = "1" Then

                    ' Price follows the same bas191 switch as the total column, so both columns
                    ' always come from the same pair of fields.
                    If bas191 = "1" Then
                        descr = data_row21.Item("bill98")
                    Else

                        descr = data_row21.Item("ppu")
                    End If

                    x1 = bas212
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If

                If bas198 = "1" Then

                    ' The unit text follows the language setting: bill27 for language "2", and the
                    ' unite field for "1" and "3".
                    If close_lan = "1" Then
                        descr = data_row21.Item("unite")

                    ElseIf close_lan = "2" Then
                        descr = data_row21.Item("bill27")
                    ElseIf close_lan = "3" Then
                        descr = data_row21.Item("unite")
                    End If

                    x1 = bas211
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If

                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If

                If bas197 = "1" Then

                    ' Quantity prints amo as stored, and the code column at the far right prints
                    ' amo1.
                    descr = data_row21.Item("amo")
                    x1 = bas210
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If

                If bas196 = "1" Then

                    ' The two columns titled by bas182 and bas180 print bill2 and sum2.
                    descr = data_row21.Item("bill2")
                    x1 = bas209
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If

                If bas194 = "1" Then

                    descr = data_row21.Item("sum2")
                    x1 = bas207
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If


                If bas193 = "1" Then

                    ' The name printed here follows the same language rule as the field measured
                    ' for the row height, so the wrap estimate is made on the text that is
                    ' actually drawn.
                    If close_lan = "1" Then
                        descr = data_row21.Item("ppu1")
                    ElseIf close_lan = "2" Then
                        descr = data_row21.Item("bill12")
                    ElseIf close_lan = "3" Then
                        descr = data_row21.Item("ppu1")
                    End If

                    x1 = bas206
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If


                If bas192 = "1" Then

                    descr = data_row21.Item("amo1")
                    x1 = bas205
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y + hh2))
                    End If
                    If bas234 = "1" Then
                        g.DrawString(descr, font7cb, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    Else
                        g.DrawString(descr, font7c, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y + hh2), formatc)
                    End If

                    x2 = x2 + x1

                End If


            Next
            ' After the last row the cursor moves past it, using that row's own extra height, so
            ' the totals start right below the table.
            k = k + start_y + hh2
            x2 = start_x

            ' The totals block uses fixed 11 pt Arial instead of the table font, so it looks the
            ' same whatever table font is set.
            Dim font7c3 As Font = New Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim font7cb2 As Font = New Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim formatc3 As New StringFormat
            ' Labels in the totals block are near-aligned inside their cells, while values are
            ' centred with the format made at the top.
            formatc3.Alignment = StringAlignment.Near
            ' Each totals row has two cells. The value cell on the left is as wide as the total
            ' and price columns together. The label cell on the right takes the rest of the table
            ' width h. This first block is used when bas191 is "1", and the other block when it is
            ' not.
            If bas191 = "1" Then
                ' Format rounds the value to two decimals, and CDbl turns the text back into a
                ' number, so trailing zeros are dropped when printed. For example, 7.456 becomes
                ' "7.46" and prints 7.46, and 12.5 becomes "12.50" and prints 12.5.
                descr = CDbl(Format(Val(data_row21.Item("bill105")), "N2"))
                x1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                End If
                g.DrawString(descr, font7cb2, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                x2 = x2 + x1

                descr = "المجمــــوع"
                ' x1 still holds the value-cell width at this point, so h minus x1 fills the rest
                ' of the row. x1 must not be changed between the value cell and this line.
                x1 = h - x1
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                End If
                g.DrawString(descr, font7cb2, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                x2 = start_x

                k = k + start_y
                ' The tax row prints amo5 from the last item row. Its label holds the tax rate
                ' that applies on the date picked in DateTimePicker1, not the stored bill date.
                descr = Val(data_row21.Item("amo5"))
                x1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                End If
                g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                x2 = x2 + x1


                If close_lan = "1" Or close_lan = "3" Then

                    ' The date is turned into "yyyy/MM/dd" text, and the checks below compare it
                    ' as a string. Because the year comes first and every part has a fixed width,
                    ' string order is the same as date order, as long as the bas limits use the
                    ' same format.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    ' The rate is chosen by the first limit the date does not pass: up to bas719
                    ' uses bas654, up to bas722 uses bas720, and up to bas725 uses bas723.
                    If datese_vat <= bas719 Then
                        descr = "%" + "ضريبة القيمة المضافة " & bas654
                    Else
                        If datese_vat <= bas722 Then
                            descr = "%" + "ضريبة القيمة المضافة " & bas720
                        Else
                            If datese_vat <= bas725 Then
                                descr = "%" + "ضريبة القيمة المضافة " & bas723
                            Else
                                ' This condition is true for any date, so every date after bas725
                                ' gets rate bas726.
                                If (datese_vat <> bas728 Or datese_vat = bas728) Then
                                    descr = "%" + "ضريبة القيمة المضافة " & bas726
                                End If
                            End If
                        End If
                    End If


                ElseIf close_lan = "2" Then
                    ' Language "2" prints only the word VAT, with no rate. For any other language
                    ' setting, descr keeps the previous "Total" text.
                    descr = "VAT"
                End If

                x1 = h - x1
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                End If
                g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)


                x2 = start_x

                k = k + start_y

                ' A flat discount adds two rows: the fdiscount amount, then the price after
                ' discount under a second total label. Bills with no flat discount skip both rows.
                If data_row21.Item("fdiscount") > 0 Then

                    descr = data_row21.Item("fdiscount")
                    x1 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                    x2 = x2 + x1


                    descr = "خصم مقطوع"

                    x1 = h - x1
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                    x2 = start_x

                    k = k + start_y

                    descr = Val(data_row21.Item("price"))
                    x1 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                    x2 = x2 + x1


                    descr = "المجمــــوع"

                    x1 = h - x1
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                    x2 = start_x

                    k = k + start_y
                End If


            Else
                ' When bas191 is not "1", the totals depend on ppu5 and bas653. When ppu5 is
                ' non-zero, the block prints the subtotal, an optional tax row, and then the ppu5
                ' row.
                If data_row21.Item("ppu5") <> 0 Then


                    ' The subtotal is bill1 minus bill3, each read with Val. For example, 100 and
                    ' 15 print 85.
                    descr = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))

                    x1 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)

                    x2 = x2 + x1

                    descr = "المجمــــوع"
                    x1 = h - x1
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                    x2 = start_x

                    k = k + start_y

                    ' bas653 set to "1" adds the tax row, with the same date-based label as the
                    ' other block.
                    If bas653 = "1" Then
                        descr = Val(data_row21.Item("amo5"))
                        x1 = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                        End If
                        g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                        x2 = x2 + x1

                        If close_lan = "1" Or close_lan = "3" Then
                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                            If datese_vat <= bas719 Then
                                descr = "%" + "ضريبة القيمة المضافة " & bas654
                            Else
                                If datese_vat <= bas722 Then
                                    descr = "%" + "ضريبة القيمة المضافة " & bas720
                                Else
                                    If datese_vat <= bas725 Then
                                        descr = "%" + "ضريبة القيمة المضافة " & bas723
                                    Else
                                        If (datese_vat <> bas728 Or datese_vat = bas728) Then
                                            descr = "%" + "ضريبة القيمة المضافة " & bas726
                                        End If
                                    End If
                                End If
                            End If

                        ElseIf close_lan = "2" Then
                            descr = "VAT"
                        End If
                        x1 = h - x1
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                        End If
                        g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)


                        x2 = start_x

                        k = k + start_y
                    End If

                    ' The ppu5 amount is printed as stored, under the flat discount label.
                    descr = data_row21.Item("ppu5")
                    x1 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                    x2 = x2 + x1


                    descr = "خصم مقطوع"
                    x1 = h - x1
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)
                    x2 = start_x

                    k = k + start_y

                ElseIf bas653 = "1" Then

                    ' With no ppu5 amount but bas653 set to "1", the subtotal and tax rows still
                    ' print. If bas618 is also 1, an extra row before the tax row shows bill112.
                    ' When ppu5 is 0 and bas653 is anything else, only the balance row follows.
                    descr = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                    x1 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)

                    x2 = x2 + x1


                    descr = "المجمــــوع"
                    x1 = h - x1
                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                    End If
                    g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                    x2 = start_x

                    k = k + start_y

                    If bas653 = "1" Then


                        ' bas618 is compared with the number 1 here, not the string "1", so VB
                        ' converts the values before comparing them.
                        If bas618 = 1 Then
                            descr = Val(data_row21.Item("bill112"))
                            x1 = Val(bas215) + Val(bas212)
                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            End If
                            g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                            x2 = x2 + x1

                            If close_lan = "1" Or close_lan = "3" Then

                                ' The label of the extra row is built from bas749 and bas619. Both
                                ' language branches produce the same text.
                                descr = "%" & " " & bas749 & "  " & bas619

                            ElseIf close_lan = "2" Then
                                descr = "%" & " " & bas749 & "  " & bas619
                            End If
                            x1 = h - x1
                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                            End If
                            g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                            x2 = start_x

                            k = k + start_y

                        End If


                        ' The tax amount is again amo5 from the last item row, and its label again
                        ' depends on the date.
                        descr = Val(data_row21.Item("amo5"))
                        x1 = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                        End If
                        g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                        x2 = x2 + x1


                        If close_lan = "1" Or close_lan = "3" Then

                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                            If datese_vat <= bas719 Then
                                descr = "%" + "ضريبة القيمة المضافة " & bas654
                            Else
                                If datese_vat <= bas722 Then
                                    descr = "%" + "ضريبة القيمة المضافة " & bas720
                                Else
                                    If datese_vat <= bas725 Then
                                        descr = "%" + "ضريبة القيمة المضافة " & bas723
                                    Else
                                        If (datese_vat <> bas728 Or datese_vat = bas728) Then
                                            descr = "%" + "ضريبة القيمة المضافة " & bas726
                                        End If
                                    End If
                                End If
                            End If


                        ElseIf close_lan = "2" Then
                            descr = "VAT"
                        End If
                        x1 = h - x1
                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                        End If
                        g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)


                        x2 = start_x

                        k = k + start_y
                    End If


                End If

                ' The bill balance row prints the bill's price in bold. It appears only in this
                ' block, and the bas191 block shows its own discounted price row instead.
                descr = data_row21.Item("price")
                x1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                End If
                g.DrawString(descr, font7cb2, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
                x2 = x2 + x1


                descr = "رصيد الفاتورة"
                x1 = h - x1
                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
                End If
                g.DrawString(descr, font7cb2, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

                x2 = start_x

                k = k + start_y

            End If


            ' The paid amount (bill32) and the remaining amount (bill33) come after the totals
            ' block whichever block was used. Only the remaining amount is printed in bold.
            descr = data_row21.Item("bill32")
            x1 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
            End If
            g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
            x2 = x2 + x1

            descr = "المــدفــوع"
            x1 = h - x1
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
            End If
            g.DrawString(descr, font7c3, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

            x2 = start_x

            k = k + start_y

            descr = data_row21.Item("bill33")
            x1 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
            End If
            g.DrawString(descr, font7cb2, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), TextAllign)
            x2 = x2 + x1

            descr = "البــــاقـي"
            x1 = h - x1
            If bas204 = "1" Then
                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(x2, k, x1, start_y))
            End If
            g.DrawString(descr, font7cb2, System.Drawing.Brushes.Black, New RectangleF(x2, k + 1, x1, start_y), formatc3)

            x2 = start_x

            k = k + start_y
            ' The 20 mm gap leaves blank space for writing before the dotted driver-name line.
            k = k + 20
            g.DrawString("..........................................:اسم السائق", font7cb2, System.Drawing.Brushes.Black, New RectangleF(2, k, 70, 7), TextAllign)

            k = k + 10

            ' Up to four optional footer lines follow, and each is skipped when empty. They share
            ' the bas235/bas236 font, and bas237 set to "1" makes them bold. Each moves the cursor
            ' 7 mm.
            If bas222 <> "" Then
                Dim bigfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas222, bigfont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas222, miniFont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                End If
                k = k + 7

            End If

            If bas223 <> "" Then
                Dim bigfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas223, bigfont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas223, miniFont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                End If
                k = k + 7

            End If


            If bas224 <> "" Then
                Dim bigfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas224, bigfont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas224, miniFont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                End If
                k = k + 7

            End If

            If bas225 <> "" Then
                Dim bigfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim miniFont As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim Format As New StringFormat

                Format.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    g.DrawString(bas225, bigfont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                Else
                    g.DrawString(bas225, miniFont, System.Drawing.Brushes.Black, New RectangleF(0.5, k, 70, 7), Format)
                End If
                k = k + 7

            End If

        Catch ex As Exception
            ' Errors such as a null database field read into a string stop the drawing here. The
            ' page prints whatever was drawn before the error, and the user sees the exception's
            ' message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4708")
        End Try
    End Sub
End Class
