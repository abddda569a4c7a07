' Draws a hall-captain slip on a single page whenever PrintDocument9 raises PrintPage, placing
' every element with GDI+ at millimetre positions. The value of opeen_table picks one of two
' layouts. Each layout loads its rows into data_set21 and takes the header fields from the last
' row. A vertical cursor, y2, moves down the page, and a horizontal cursor, b2, moves across each
' table row. The bas setting values choose which columns appear, their widths, the row height,
' borders and fonts. The bill layout then adds totals, VAT, paid and change rows, and both layouts
' end with a signature line and up to four optional footer lines.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws everything in one pass and leaves e.HasMorePages at its default, so the whole slip
    ''' must fit on one page. Text that runs past the page's bottom edge is not carried onto another
    ''' page. Both layouts repeat the same header code. A change to the shared parts, such as the
    ''' title, the order box or the footer lines, has to be made in each branch.
    ''' </summary>
    Private Sub PrintDocument9_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument9.PrintPage
        ' Any exception from the query, a missing column or a drawing call stops the drawing at
        ' that point and goes to the Catch block. Whatever was already drawn stays on the page.
        Try
            ' There are two layouts. "open" reads the order lines from drarador47 and prints item
            ' rows with quantity and name only and no totals. Any other value reads the saved bill
            ' from bill2 and prints the full configurable table, totals, paid and change.
            If opeen_table = "open" Then
                ' This centred format is not used for the table. It is used later for the
                ' signature caption beneath the item rows.
                Dim sf As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                Dim g As Graphics = e.Graphics
                ' From here on, every rectangle position, width and pen width is in millimetres.
                ' Font sizes stay in points because each Font is built with GraphicsUnit.Point.
                ' For example, a 70 mm wide box at x 2.5 spans 2.5 to 72.5 mm on the paper.
                g.PageUnit = GraphicsUnit.Millimeter
                e.Graphics.PageUnit = GraphicsUnit.Millimeter


                ' hh2 is the top margin and ll2 the left edge, both in millimetres. They only seed
                ' the cursors y2 and x2 further down.
                Dim hh2 As Integer
                hh2 = 1
                Dim ll2 As Integer
                ll2 = 0
                Dim mm2 As Integer
                ' mm2 is the height of one table row, taken from bas217. As an Integer it holds
                ' whole millimetres, so a setting of 5.5 would be stored as 6 by VB's
                ' round-half-to-even conversion.
                mm2 = bas217

                'طباعه رؤوس الاعمدة
                strSQL21 = "select * from drarador47 where taa33 = @taa33 and taa24 = @taa24 and taa25 = @taa25"
                ' The order lines are selected from drarador47 by three values. The values are
                ' bound as parameters rather than joined into the SQL text.
                data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                ' The taa33 value is trimmed here. order_t1 & "" on the next lines turns a Nothing
                ' value into an empty string before it is bound.
                data_adapter21.SelectCommand.Parameters.AddWithValue("@taa33", ToolStripComboBox1.Text.Trim)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@taa24", Label42.Text)
                data_adapter21.SelectCommand.Parameters.AddWithValue("@taa25", order_t1 & "")
                data_set21 = New DataSet
                ' Fill puts the result into Tables(0) of a fresh DataSet, so rows from an earlier
                ' print never mix in.
                data_adapter21.Fill(data_set21)
                ' kk21 holds the index of the last row, which is -1 when the query returns
                ' nothing. It later serves both as the loop bound and, plus one, as the printed
                ' item count.
                kk21 = data_set21.Tables(0).Rows.Count - 1
                ' On an empty result the handler returns before anything is drawn, so the printed
                ' page is blank.
                If kk21 >= 0 Then


                Else
                    Exit Sub


                End If
                ' The header fields below (order number, cashier, type, table, date) are all read
                ' from this last row. The order-level values are taken as they appear on that row.
                data_row21 = data_set21.Tables(0).Rows.Item(kk21)

                ' t44 keeps the last index for the item loop, because kk21 is printed later as the
                ' item count.
                Dim t44 As Integer = kk21

                Dim x2 As Integer
                Dim y2 As Integer
                Dim b2 As Integer
                Dim last_length1 As Integer
                Dim row_extra As Integer
                Dim o2 As Integer
                x2 = ll2
                y2 = hh2


                ' An optional title line is drawn only when bas218 is not empty. It uses font
                ' bas226 at size bas227, bold when bas228 is "1", inside a 70 × 10 mm box. It then
                ' moves the cursor 11 mm down.
                If bas218 <> "" Then
                    Dim fontt6 As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas228 = "1" Then

                        g.DrawString(bas218, fontt6, Brushes.Black, New RectangleF(2.5, y2, 70, 10), sf6)
                    Else
                        g.DrawString(bas218, fontt7, Brushes.Black, New RectangleF(2.5, y2, 70, 10), sf6)

                    End If
                    ' This adds 10 mm for the box height and 1 mm of spacing. When there is no
                    ' title, the heading below starts at the 1 mm top margin.
                    y2 = y2 + 10 + 1
                End If


                ' The fixed heading uses font bas229 at size bas230, always bold, centred in a 70
                ' × 7 mm box.
                Dim fontt4 As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                'fontname, font size
                'Underline = 4, Strikeout = 8, etc()
                Dim sf4 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString("فاتورة كابتن الصالة", fontt4, Brushes.Black, New RectangleF(2.5, y2, 70, 7), sf4)
                y2 = y2 + 7
                Dim stt78 As String

                ' The order number comes from column taa23 of the last row. It is wrapped between
                ' the English and Arabic words for "order".
                stt78 = data_row21.Item("taa23")

                Dim stt79 As String
                stt79 = "Order  " & stt78 & "   طلب"
                Dim fontt8 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf57 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }


                ' The frame is 8 mm tall while the text box is 10 mm, so an 18-point line centred
                ' in the taller box can reach below the frame. The frame's 0.25 pen width is in
                ' millimetres because of the page unit.
                g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, y2, 65, 8))
                g.DrawString(stt79, fontt8, Brushes.Black, New RectangleF(2, y2, 65, 10), sf57)
                ' The cursor moves 10 mm for the text box plus a 2 mm gap.
                y2 = y2 + 10 + 2


                ' In this branch opeen_table is always "open", so PictureBox3's image is drawn 21
                ' × 17 mm at x 25 and the cursor moves 17 mm down.
                If opeen_table = "open" Then
                    g.DrawImage(PictureBox3.Image, 25, y2, 21, 17)
                    y2 = y2 + 17
                ElseIf bas583 = "" Or bas583 = "1" Then
                    If (data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery") Then
                        g.DrawImage(PictureBox5.Image, 25, y2, 21, 17)
                    ElseIf (data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away") Then
                        g.DrawImage(PictureBox6.Image, 25, y2, 21, 17)
                    ElseIf (data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone") Then
                        g.DrawImage(PictureBox7.Image, 25, y2, 21, 17)
                    ElseIf (data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section") Then
                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                            g.DrawImage(PictureBox4.Image, 25, y2, 21, 17)
                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            g.DrawImage(PictureBox3.Image, 25, y2, 21, 17)
                        Else
                            g.DrawImage(PictureBox3.Image, 25, y2, 21, 17)
                        End If
                    ElseIf (data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section") Then
                        g.DrawImage(PictureBox4.Image, 25, y2, 21, 17)
                    End If
                    y2 = y2 + 17
                End If


                Dim txtp1 As String
                ' The info rows read right to left: each label sits at a larger x than its value.
                ' On this row the cashier value fills 0 to 30 mm, the cashier label 23 to 38 mm,
                ' the order type 35 to 53 mm and its label 51 to 71 mm.
                txtp1 = data_row21.Item("taa32")

                Dim fonttr1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr1 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr1, Brushes.Black, New RectangleF(0, y2, 30, 6), sfr1)


                txtp1 = ":كاشير"

                Dim fonttr9 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr9 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr9, Brushes.Black, New RectangleF(23, y2, 15, 6), sfr9)

                txtp1 = data_row21.Item("taa22")


                Dim fonttr3 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr3 As New StringFormat With {
                    .Alignment = StringAlignment.Far
                }
                ' Far alignment pushes the order type against the right edge of its 18 mm box,
                ' next to its label.
                g.DrawString(txtp1, fonttr3, Brushes.Black, New RectangleF(35, y2, 18, 6), sfr3)


                txtp1 = ":نوع الطلب"
                Dim fonttr31 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr31 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr31, Brushes.Black, New RectangleF(51, y2, 20, 6), sfr31)


                ' The row is 6 mm tall. The following row starts directly under it.
                y2 = y2 + 6

                ' Val keeps only the leading number of the table value. For example, "12A" prints
                ' as 12 and an empty value as 0.
                txtp1 = Val(data_row21.Item("taa24"))

                Dim fonttr11 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr11 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr11, Brushes.Black, New RectangleF(0, y2, 30, 6), sfr11)


                txtp1 = ":الطاولة"
                txtp1 = ":الجلسة"

                Dim fonttr10 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr20 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                ' After this row the cursor moves 6 mm plus a 2 mm gap.
                g.DrawString(txtp1, fonttr10, Brushes.Black, New RectangleF(24, y2, 15, 6), sfr20)
                y2 = y2 + 6 + 2


                ' This layout has no payment method or bill number. Empty strings are drawn in
                ' those value boxes while their labels are still printed, so the row keeps the
                ' same positions as in the bill layout.
                txtp1 = ""
                Dim fonttr111 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr101 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr111, Brushes.Black, New RectangleF(5, y2, 15, 6), sfr101)


                txtp1 = ":الدفع"
                Dim fonttr101 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr101p As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr101, Brushes.Black, New RectangleF(20, y2, 10, 6), sfr101p)

                txtp1 = ""


                Dim fonttr1010 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr1010 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr1010, Brushes.Black, New RectangleF(30, y2, 20, 6), sfr1010)

                txtp1 = ":رقم الفاتورة"


                Dim fonttr1m1 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr1m11 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fonttr1m1, Brushes.Black, New RectangleF(51, y2, 21, 6), sfr1m11)

                ' Next comes the row with taa27 at the far left, the taa26 date, and the item
                ' count.
                y2 = y2 + 6

                txtp1 = data_row21.Item("taa27")

                Dim fontb1 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfb1 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fontb1, Brushes.Black, New RectangleF(0.5, y2, 12, 6), sfb1)

                txtp1 = data_row21.Item("taa26")

                Dim fontb11 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfb11 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fontb11, Brushes.Black, New RectangleF(12.5, y2, 23, 6), sfb11)

                txtp1 = ":التاريخ"

                Dim fontb12 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfb12 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fontb12, Brushes.Black, New RectangleF(33.5, y2, 11, 6), sfb12)

                ' The item count is the number of rows fetched, not the sum of quantities. For
                ' example, three order lines give kk21 = 2 and print 3.
                txtp1 = kk21 + 1

                Dim fontb13 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfb13 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fontb13, Brushes.Black, New RectangleF(45, y2, 10, 6), sfb13)


                txtp1 = ":عدد المواد"

                Dim fontb14 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfb14 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(txtp1, fontb14, Brushes.Black, New RectangleF(54, y2, 17, 6), sfb14)

                y2 = y2 + 6


                'كفاية كابتن 
                'اسم المادة
                Dim fontt0 As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
                Dim fontt00 As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
                Dim fontt06 As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)



                Dim sf0 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }

                ' Each pass draws one item row. The first pass also draws the column header row
                ' above it.
                For i2 As Integer = 0 To t44
                    data_row21 = data_set21.Tables(0).Rows.Item(i2)

                    ' Row spacing uses the row_extra left by the previous item. For example, with
                    ' mm2 = 6 and a previous name that needed 2 lines (row_extra 6), the next row
                    ' starts 12 mm lower. On the first pass the cursor stays where the header will
                    ' go.
                    If i2 = 0 Then
                        y2 = y2
                        b2 = x2
                    Else
                        b2 = x2
                        y2 = y2 + mm2 + row_extra
                        row_extra = 0
                    End If

                    ' The header row is drawn once, on the first pass. It uses the same flags and
                    ' widths as the body cells so that its columns line up with them.
                    If i2 = 0 Then

                        ' Columns are laid out left to right as b2 advances. In this layout the
                        ' header can hold quantity (bas197, width bas210), item name and code
                        ' (bas192, width bas205), each only when its flag is "1".
                        If bas197 = "1" Then
                            txtp1 = "كمية"
                            o2 = bas210
                            If bas204 = "1" Then

                                ' With bas204 = "1", each cell gets a border drawn with a pen
                                ' bas239 mm wide. Text is drawn 1 mm below the top of the cell so
                                ' that it clears the border.
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                txtp1 = "كمية"
                                g.DrawString(txtp1, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(txtp1, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)

                            End If


                            b2 = b2 + o2
                        End If

                        If bas193 = "1" Then

                            txtp1 = "اسم المادة"
                            ' Here the name column takes the combined widths bas206 + bas215 +
                            ' bas214. Val turns each setting into a number first; for example, 20,
                            ' 12 and 10 give a 42 mm column.
                            o2 = Val(bas206) + Val(bas215) + Val(bas214)
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(txtp1, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(txtp1, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2
                        End If


                        If bas192 = "1" Then

                            txtp1 = "الرمز"
                            o2 = bas205
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))

                                g.DrawString(txtp1, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(txtp1, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If


                        ' The first item row is drawn directly under the header, one row height
                        ' lower.
                        y2 = y2 + mm2

                        ' last_length1 records the total header width, that is, the sum of the
                        ' widths of the columns that were drawn.
                        last_length1 = b2 - x2


                        ' b2 goes back to the left edge so the first item row starts at x2.
                        b2 = x2

                    End If


                    'ماده



                    Dim discr_length As Integer

                    ' The wrap estimate is based on the length in characters of the name that the
                    ' name cell prints, taa04.
                    discr_length = data_row21.Item("taa04").ToString.Length

                    ' Turns the character count into an estimated width in millimetres for font
                    ' size bas233. Sizes up to 9 take ×1.3, above 9 and below 10 ×1.6, 10 and
                    ' below 12 ×1.83, and 12 or more keep the raw count. Storing the
                    ' result back in an Integer rounds halves to even, so 25 characters at size 9
                    ' give 32.5, stored as 32.
                    If bas233 <= 9 Then
                        discr_length = discr_length * 1.3
                    ElseIf bas233 > 9 And bas233 < 10 Then

                        discr_length = discr_length * 1.6

                    ElseIf bas233 >= 10 And bas233 < 12 Then

                        discr_length = discr_length * 1.83

                    End If

                    Dim discr_width As Integer

                    ' The estimate is copied into an Integer width used for the comparison below.
                    ' When the name fits in its cell, row_extra is 0 and the row keeps the single
                    ' height mm2.
                    discr_width = discr_length

                    Dim num_row As Decimal

                    ' Works out how many lines the name needs by dividing by the name cell width,
                    ' bas206 + bas215 + bas214. For example, a width
                    ' of 32 with a 20 mm cell gives 1.6, which rounds up to 2 lines.
                    If discr_width > Val(bas206) + Val(bas215) + Val(bas214) Then
                        num_row = discr_width / (Val(bas206) + Val(bas215) + Val(bas214))
                        num_row = Math.Ceiling(num_row)


                        If num_row > 1 Then
                            ' The extra height is the line count times mm2, minus the one line
                            ' every row already has. For example, 3 lines at mm2 = 5 give 10 mm
                            ' extra.
                            row_extra = num_row * mm2 - mm2
                        Else
                            row_extra = 0
                        End If
                    Else
                        num_row = 1
                        row_extra = 0
                    End If

                    ' The quantity cell prints taa05. When bas197 is "0" the cell is skipped and
                    ' the name cell starts where quantity would have been.
                    If bas197 = "1" Then
                        txtp1 = data_row21.Item("taa05")


                        o2 = bas210


                        If bas204 = "1" Then
                            ' The border height is mm2 + row_extra, so every cell in a wrapped row
                            ' is framed to the same height as the tallest one.
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        ' bas234 = "1" prints item rows in bold. Any other value prints them in
                        ' the regular font.
                        If bas234 = "1" Then
                            g.DrawString(txtp1, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(txtp1, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If


                        b2 = b2 + o2

                    End If

                    If bas193 = "1" Then
                        ' The name cell prints taa04. This is the same text measured for the wrap
                        ' estimate above, so the estimate matches what is drawn.
                        txtp1 = data_row21.Item("taa04")

                        o2 = Val(bas206) + Val(bas215) + Val(bas214)


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(txtp1, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(txtp1, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2
                    End If

                Next

                ' Inside the loop the cursor only moved to the top of the last row, so the height
                ' of that row, including its wrap extra, is added here.
                y2 = y2 + mm2 + row_extra
                b2 = x2


                Dim fontb6 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim fonttext5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)


                Dim sf61 As New StringFormat With {
                    .Alignment = StringAlignment.Near
                }

                ' A 20 mm gap is left under the table before the signature line.
                y2 = y2 + 20

                ' This caption is centred across 70 mm with the bold 11-point font. Another 15 mm
                ' is then left before the footer lines.
                g.DrawString("..........................................:اسم الكابتن", fonttext5, Brushes.Black, New RectangleF(2, y2, 70, 7), sf)


                y2 = y2 + 15


                ' Up to four footer lines (bas222 to bas225) follow, in that order. Each is
                ' printed only when it is not empty, centred in a 70 × 7 mm box. They use font
                ' bas235 at size bas236, bold when bas237 is "1". An empty line takes no space, so
                ' later lines move up.
                If bas222 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas222, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas222, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

                ' This is the second footer line. It uses the same font rules and 7 mm step as the
                ' first.
                If bas223 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas223, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas223, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

                ' This is the third footer line, with the same font rules.
                If bas224 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas224, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas224, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

                ' This is the fourth and last footer line. After it the handler ends without
                ' moving to another page.
                If bas225 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas225, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas225, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If


            Else


                ' The bill layout starts here. Page unit, margins and row height are set up the
                ' same way as in the order layout.
                Dim sf As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                Dim g As Graphics = e.Graphics
                g.PageUnit = GraphicsUnit.Millimeter
                e.Graphics.PageUnit = GraphicsUnit.Millimeter


                Dim hh2 As Integer
                hh2 = 1
                Dim ll2 As Integer
                ll2 = 0
                Dim mm2 As Integer
                ' mm2 again comes from bas217, so both layouts share the same row height setting.
                mm2 = bas217

                'طباعه رؤوس الاعمدة

                If opeen_table = "open" Then
                    strSQL21 = "select * from drarador47 where taa33 = @taa33 and taa24 = @taa24 and taa25 = @taa25"

                Else
                    ' Only bill2 rows with bill31 = 2 are selected, for the bill number and the
                    ' value of the toolbar combo. Unlike the order query, the combo text is passed
                    ' here without Trim.
                    strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 2 and bill40 = @bill40"


                End If

                data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
                If opeen_table = "open" Then
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@taa33", ToolStripComboBox1.Text.Trim)
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@taa24", Label42.Text)
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@taa25", order_t1 & "")
                Else
                    ' bill_num1 & "" turns a Nothing value into an empty string, so the parameter
                    ' always gets a string.
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
                End If
                data_set21 = New DataSet
                data_adapter21.Fill(data_set21)
                ' As in the order layout, an empty result leaves a blank page. Otherwise kk21
                ' indexes the last bill row.
                kk21 = data_set21.Tables(0).Rows.Count - 1
                If kk21 >= 0 Then


                Else
                    Exit Sub


                End If
                ' The header, delivery block and totals below are read from the last bill row.
                ' After the item loop, data_row21 again points to that same last row.
                data_row21 = data_set21.Tables(0).Rows.Item(kk21)

                Dim t44 As Integer = kk21

                Dim x2 As Integer
                Dim y2 As Integer
                Dim b2 As Integer
                Dim last_length1 As Integer
                Dim row_extra As Integer
                Dim o2 As Integer
                x2 = ll2
                y2 = hh2


                If bas218 <> "" Then
                    Dim fontt6 As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas228 = "1" Then

                        g.DrawString(bas218, fontt6, Brushes.Black, New RectangleF(2.5, y2, 70, 10), sf6)
                    Else
                        g.DrawString(bas218, fontt7, Brushes.Black, New RectangleF(2.5, y2, 70, 10), sf6)

                    End If
                    y2 = y2 + 10 + 1
                End If

                ' The heading and order-number box repeat the order layout exactly, including the
                ' 11 mm title step and the 12 mm step after the box.
                Dim fontt4 As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                'fontname, font size
                'Underline = 4, Strikeout = 8, etc()
                Dim sf4 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString("فاتورة كابتن الصالة", fontt4, Brushes.Black, New RectangleF(2.5, y2, 70, 7), sf4)
                y2 = y2 + 7
                Dim stt78 As String

                ' The order number shown in the box is read from column taa23 of the bill row.
                stt78 = data_row21.Item("taa23")

                Dim stt79 As String
                stt79 = "Order  " & stt78 & "   طلب"
                Dim fontt8 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf57 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }


                g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, y2, 65, 8))
                g.DrawString(stt79, fontt8, Brushes.Black, New RectangleF(2, y2, 65, 10), sf57)
                y2 = y2 + 10 + 2


                ' The order type icon follows bill84. Delivery uses PictureBox5, takeaway
                ' PictureBox6, phone PictureBox7, and the family section PictureBox4. For the
                ' singles section, bill95 selects the family image (PictureBox4) when it names
                ' families, and PictureBox3 in every other case.
                If opeen_table = "open" Then
                    g.DrawImage(PictureBox4.Image, 25, y2, 21, 17)
                    y2 = y2 + 17
                ElseIf bas583 = "" Or bas583 = "1" Then
                    If (data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery") Then
                        g.DrawImage(PictureBox5.Image, 25, y2, 21, 17)
                    ElseIf (data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away") Then
                        g.DrawImage(PictureBox6.Image, 25, y2, 21, 17)
                    ElseIf (data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone") Then
                        g.DrawImage(PictureBox7.Image, 25, y2, 21, 17)
                    ElseIf (data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section") Then
                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                            g.DrawImage(PictureBox4.Image, 25, y2, 21, 17)
                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            g.DrawImage(PictureBox3.Image, 25, y2, 21, 17)
                        Else
                            g.DrawImage(PictureBox3.Image, 25, y2, 21, 17)
                        End If
                    ElseIf (data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section") Then
                        g.DrawImage(PictureBox4.Image, 25, y2, 21, 17)
                    End If
                    y2 = y2 + 17
                End If

                ' Phone, customer name and address are printed only for delivery and phone orders,
                ' in Arabic or English.
                If (data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone") Then


                    stt78 = data_row21.Item("bill58")
                    Dim fonttr12 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr12 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }
                    ' Val removes the leading zero from the stored number, and "0" is put back in
                    ' front. For example, "0501234567" becomes 501234567 and prints as 0501234567.
                    ' A value stored without its zero prints the same way.
                    g.DrawString("0" & Val(stt78), fonttr12, Brushes.Black, New RectangleF(0, y2, 25, 8), sfr12)


                    stt78 = ":الجوال"
                    Dim fonttr120 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr120 As New StringFormat With {
                        .Alignment = StringAlignment.Far
                    }
                    g.DrawString(stt78, fonttr120, Brushes.Black, New RectangleF(18, y2, 15, 8), sfr120)



                    stt78 = data_row21.Item("bill59")
                    Dim fonttr121 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr121 As New StringFormat With {
                        .Alignment = StringAlignment.Far
                    }
                    ' The customer name in bill59 is right-aligned in a 30 mm box so that it ends
                    ' at its label at x 55.
                    g.DrawString(stt78, fonttr121, Brushes.Black, New RectangleF(30, y2, 30, 8), sfr121)

                    stt78 = ":العميل"
                    Dim fonttr122 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr122 As New StringFormat With {
                        .Alignment = StringAlignment.Far
                    }
                    g.DrawString(stt78, fonttr122, Brushes.Black, New RectangleF(55, y2, 15, 8), sfr122)

                    y2 = y2 + 6
                    Dim adress_length As Integer

                    ' The address box is 18 mm tall when bill92 is longer than 70 characters and
                    ' 12 mm otherwise. This lets a long address wrap onto more lines inside the 56
                    ' mm width. The cursor then moves by the same height.
                    stt78 = data_row21.Item("bill92")
                    If stt78.Length > 70 Then
                        adress_length = 18
                    Else
                        adress_length = 12
                    End If

                    Dim fonttr1211 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr1211 As New StringFormat With {
                        .Alignment = StringAlignment.Far
                    }
                    g.DrawString(stt78, fonttr1211, Brushes.Black, New RectangleF(2, y2, 56, adress_length), sfr1211)


                    stt78 = ":العنوان"
                    Dim fonttr1212 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr1212 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }
                    g.DrawString(stt78, fonttr1212, Brushes.Black, New RectangleF(57, y2, 15, adress_length), sfr1212)


                    y2 = y2 + adress_length
                End If

                ' The cashier and order type row uses the same positions as in the order layout,
                ' filled from bname and bill84.
                stt78 = data_row21.Item("bname")

                Dim fonttr1 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr1 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr1, Brushes.Black, New RectangleF(0, y2, 30, 6), sfr1)


                stt78 = ":كاشير"

                Dim fonttr9 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr9 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr9, Brushes.Black, New RectangleF(23, y2, 15, 6), sfr9)

                stt78 = data_row21.Item("bill84")


                Dim fonttr3 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr3 As New StringFormat With {
                    .Alignment = StringAlignment.Far
                }
                g.DrawString(stt78, fonttr3, Brushes.Black, New RectangleF(35, y2, 18, 6), sfr3)


                stt78 = ":نوع الطلب"
                Dim fonttr31 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr31 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr31, Brushes.Black, New RectangleF(51, y2, 20, 6), sfr31)


                y2 = y2 + 6
                ' The table and section line prints for dine-in orders, including the singles
                ' and family section values tested for the icon.
                If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Or data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section" Or data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section" Then
                    stt78 = Val(data_row21.Item("bill94"))

                    Dim fonttr11 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr11 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }
                    g.DrawString(stt78, fonttr11, Brushes.Black, New RectangleF(0, y2, 30, 6), sfr11)


                    stt78 = ":الطاولة"
                    stt78 = ":الجلسة"

                    Dim fonttr10 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr20 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }
                    g.DrawString(stt78, fonttr10, Brushes.Black, New RectangleF(24, y2, 15, 6), sfr20)


                    ' The section name in bill95 is right-aligned in its 16 mm box, left of the
                    ' section label at x 50.
                    stt78 = data_row21.Item("bill95")

                    Dim fonttr102 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr202 As New StringFormat With {
                        .Alignment = StringAlignment.Far
                    }
                    g.DrawString(stt78, fonttr102, Brushes.Black, New RectangleF(35, y2, 16, 6), sfr202)


                    stt78 = ":اسم القسم"
                    Dim fonttr103 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfr203 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }
                    g.DrawString(stt78, fonttr103, Brushes.Black, New RectangleF(50, y2, 20, 6), sfr203)


                    ' The table row adds 6 mm plus a 2 mm gap. For other order types the row and
                    ' its gap are skipped, and the payment row moves up.
                    y2 = y2 + 6 + 2


                End If

                ' The payment row prints payway and the bill number. Val drops any text after the
                ' leading digits of bnumber.
                stt78 = data_row21.Item("payway")

                Dim fonttr101 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr101 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr101, Brushes.Black, New RectangleF(5, y2, 15, 6), sfr101)


                stt78 = ":الدفع"
                Dim fonttr1012 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr1012 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr1012, Brushes.Black, New RectangleF(20, y2, 10, 6), sfr1012)

                stt78 = Val(data_row21.Item("bnumber"))


                Dim fonttr1010 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr1010 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr1010, Brushes.Black, New RectangleF(30, y2, 20, 6), sfr1010)

                stt78 = ":رقم الفاتورة"


                Dim fonttr1m11 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfr1m12 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fonttr1m11, Brushes.Black, New RectangleF(51, y2, 21, 6), sfr1m12)

                y2 = y2 + 6

                ' The last info row prints bill4, then the bdate value, then the number of bill
                ' rows as the item count.
                stt78 = data_row21.Item("bill4")

                Dim fontb1 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfb1 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fontb1, Brushes.Black, New RectangleF(0.5, y2, 12, 6), sfb1)

                stt78 = data_row21.Item("bdate")

                Dim fontb11 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfb11 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fontb11, Brushes.Black, New RectangleF(12.5, y2, 23, 6), sfb11)

                stt78 = ":التاريخ"

                Dim fontb12 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfb12 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fontb12, Brushes.Black, New RectangleF(33.5, y2, 11, 6), sfb12)

                stt78 = kk21 + 1

                Dim fontb13 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfb13 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fontb13, Brushes.Black, New RectangleF(45, y2, 10, 6), sfb13)


                stt78 = ":عدد المواد"

                Dim fontb14 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfb14 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }
                g.DrawString(stt78, fontb14, Brushes.Black, New RectangleF(54, y2, 17, 6), sfb14)

                ' The table starts directly under the info rows.
                y2 = y2 + 6


                'كفاية كابتن 
                'اسم المادة
                Dim fontt0 As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
                Dim fontt00 As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
                Dim fontt06 As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)



                Dim sf0 As New StringFormat With {
                    .Alignment = StringAlignment.Center
                }

                ' Each pass draws one bill line. The first pass also draws the header row. Header
                ' and body check the same flags in the same order with the same width settings,
                ' which is what keeps the columns aligned. Changing the order or width of a column
                ' in one loop without the other shifts every later column.
                For i2 As Integer = 0 To t44
                    data_row21 = data_set21.Tables(0).Rows.Item(i2)

                    If i2 = 0 Then
                        y2 = y2
                        b2 = x2
                    Else
                        b2 = x2
                        y2 = y2 + mm2 + row_extra
                        row_extra = 0
                    End If

                    If i2 = 0 Then

                        ' From left to right the possible columns are: expiry (bas203, width
                        ' bas216), total (bas202, bas215), single (bas201, bas214), discount
                        ' (bas200, bas213), price (bas199, bas212), unit (bas198, bas211),
                        ' quantity (bas197, bas210), bas196 (bas209), bas194 (bas207), item name
                        ' (bas193, bas206) and code (bas192, bas205).
                        If bas203 = "1" Then
                            stt78 = "صلاحية"

                            o2 = bas216


                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else
                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If


                        If bas202 = "1" Then
                            stt78 = "اجمالي"

                            o2 = bas215


                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else
                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If


                        If bas201 = "1" Then
                            stt78 = "افرادي"

                            o2 = bas214


                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else
                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If

                        If bas200 = "1" Then
                            stt78 = "خصم"

                            o2 = bas213


                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else
                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If

                        If bas199 = "1" Then
                            stt78 = "سعر"

                            o2 = bas212

                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2
                        End If
                        If bas198 = "1" Then
                            stt78 = "وحدة"
                            o2 = bas211

                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If

                        If bas197 = "1" Then
                            stt78 = "كمية"
                            o2 = bas210
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                stt78 = "كمية"
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)

                            End If


                            b2 = b2 + o2
                        End If

                        If bas196 = "1" Then
                            ' This column's heading is the text in bas182, not a fixed word.
                            ' Likewise, the heading for the bas194 column comes from bas180.
                            stt78 = bas182
                            o2 = bas209
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2
                        End If

                        If bas194 = "1" Then
                            stt78 = bas180
                            o2 = bas207
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2
                        End If

                        If bas193 = "1" Then

                            stt78 = "اسم المادة"
                            ' Here the name column is only bas206 wide, because the total and
                            ' single columns are separate in this layout.
                            o2 = bas206
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2
                        End If


                        If bas192 = "1" Then

                            stt78 = "الرمز"
                            o2 = bas205
                            If bas204 = "1" Then

                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))

                                g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            Else

                                g.DrawString(stt78, fontt0, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf0)
                            End If

                            b2 = b2 + o2

                        End If


                        y2 = y2 + mm2

                        ' last_length1 is the full table width. For example, with only quantity
                        ' 10, name 30 and code 10 enabled it is 50 mm. Every totals row below
                        ' splits that width into a value cell and a label cell.
                        last_length1 = b2 - x2


                        b2 = x2

                    End If


                    'ماده



                    Dim discr_length As Integer

                    ' The wrap estimate measures the text the name cell prints: bill12 when
                    ' close_lan = "2", otherwise ppu1.
                    discr_length = If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1")).ToString.Length

                    ' Turns the character count into an estimated width in millimetres for font
                    ' size bas233. Sizes up to 9 take ×1.3, above 9 and below 10 ×1.6, 10 and
                    ' below 12 ×1.83, and 12 or more keep the raw count. Storing the
                    ' result back in an Integer rounds halves to even, so 25 characters at size 9
                    ' give 32.5, stored as 32.
                    If bas233 <= 9 Then
                        discr_length = discr_length * 1.3
                    ElseIf bas233 > 9 And bas233 < 10 Then

                        discr_length = discr_length * 1.6

                    ElseIf bas233 >= 10 And bas233 < 12 Then

                        discr_length = discr_length * 1.83

                    End If

                    Dim discr_width As Integer

                    discr_width = discr_length

                    Dim num_row As Decimal

                    ' The name cell is bas206 wide, so the line count divides by bas206 alone. For
                    ' example, an estimate of 32 in a 15 mm cell gives 2.13, which rounds up to 3
                    ' lines; with mm2 = 5 that adds 10 mm of row_extra.
                    If discr_width > bas206 Then
                        num_row = discr_width / bas206
                        num_row = Math.Ceiling(num_row)


                        If num_row > 1 Then
                            row_extra = num_row * mm2 - mm2
                        Else
                            row_extra = 0
                        End If
                    Else
                        num_row = 1
                        row_extra = 0
                    End If

                    If bas203 = "1" Then
                        ' Body cells follow the header order. Each one fills its cell with the
                        ' row's value and adds the width to b2. When a flag is off, the cell and
                        ' its width are skipped together.
                        stt78 = data_row21.Item("v_end")


                        o2 = bas216

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If
                    'اجمالي
                    If bas202 = "1" Then
                        ' bas191 = "1" takes the total from bill99 and, further down, the price
                        ' from bill98. Any other value uses msum and ppu. The same flag also
                        ' selects which totals block is printed after the table.
                        If bas191 = "1" Then
                            stt78 = data_row21.Item("bill99")

                        Else
                            stt78 = data_row21.Item("msum")

                        End If



                        o2 = bas215


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If
                    'افرادي
                    If bas201 = "1" Then
                        ' The single column prints sum3 and the discount column prints discount.
                        ' Both are drawn as stored, without formatting.
                        stt78 = data_row21.Item("sum3")


                        o2 = bas214

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If

                    If bas200 = "1" Then
                        stt78 = data_row21.Item("discount")


                        o2 = bas213


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If


                    If bas199 = "1" Then
                        If bas191 = "1" Then
                            stt78 = data_row21.Item("bill98")
                        Else
                            stt78 = data_row21.Item("ppu")
                        End If


                        o2 = bas212


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If

                    If bas198 = "1" Then
                        ' The unit text depends on close_lan: bill27 for "2" and unite for "1" or
                        ' "3". For any other value stt78 is not reassigned, so the cell repeats
                        ' the text still held from the previous cell.
                        If close_lan = "1" Then

                            stt78 = data_row21.Item("unite")
                        ElseIf close_lan = "2" Then
                            stt78 = data_row21.Item("bill27")
                        ElseIf close_lan = "3" Then
                            stt78 = data_row21.Item("unite")

                        End If

                        o2 = bas211


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If

                    If bas197 = "1" Then
                        ' The quantity comes from amo. The bas196 and bas194 columns print the
                        ' bill2 and sum2 columns of the row.
                        stt78 = data_row21.Item("amo")


                        o2 = bas210


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If


                        b2 = b2 + o2

                    End If

                    If bas196 = "1" Then
                        stt78 = data_row21.Item("bill2")


                        o2 = bas209


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2

                    End If

                    If bas194 = "1" Then
                        stt78 = data_row21.Item("sum2")

                        o2 = bas207


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2


                    End If

                    If bas193 = "1" Then
                        ' The printed name follows the same close_lan choice as the wrap estimate:
                        ' bill12 for "2" and ppu1 for "1" or "3". For other values the cell keeps
                        ' the text left from the previous cell.
                        If close_lan = "1" Then
                            stt78 = data_row21.Item("ppu1")
                        ElseIf close_lan = "2" Then
                            stt78 = data_row21.Item("bill12")
                        ElseIf close_lan = "3" Then
                            stt78 = data_row21.Item("ppu1")

                        End If

                        o2 = bas206


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2
                    End If

                    If bas192 = "1" Then
                        ' The code column prints amo1 and is the rightmost cell when enabled.
                        stt78 = data_row21.Item("amo1")


                        o2 = bas205


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2 + row_extra))
                        End If

                        If bas234 = "1" Then
                            g.DrawString(stt78, fontt06, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        Else
                            g.DrawString(stt78, fontt00, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2 + row_extra), sf0)
                        End If

                        b2 = b2 + o2
                    End If

                Next

                ' The last row's height is added so the totals start under it. b2 returns to the
                ' left edge for the two-cell totals rows.
                y2 = y2 + mm2 + row_extra
                b2 = x2


                Dim fontb6 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim fonttext5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)


                Dim sf61 As New StringFormat With {
                    .Alignment = StringAlignment.Near
                }


                'strength of bill


                If bas191 = "1" Then
                    ' Format with "N2" rounds to two decimals, and CDbl turns the result back into
                    ' a number. The stored text therefore has at most two decimals and no trailing
                    ' zeros. For example, 12.5 gives "12.50" and then 12.5, while 3.456 gives
                    ' "3.46".
                    stt78 = CDbl(Format(Val(data_row21.Item("bill105")), "N2"))

                    ' In each totals row the value cell spans the total and price widths, bas215 +
                    ' bas212. The label cell takes the rest of last_length1. For example, with
                    ' widths 12 and 10 in a 70 mm table, the value cell is 22 mm and the label
                    ' cell 48 mm.
                    o2 = Val(bas215) + Val(bas212)


                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                    End If
                    ' Values use the centred format sf and labels use sf61 with Near alignment.
                    ' Both are drawn 1 mm below the top of the row.
                    g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)

                    b2 = b2 + o2
                    stt78 = "المجمــــوع"
                    o2 = last_length1 - o2

                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                    End If
                    g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                    b2 = x2
                    y2 = y2 + mm2


                    ' The VAT amount row prints amo5. Its label depends on close_lan and, for "1"
                    ' or "3", on the date.
                    stt78 = Val(data_row21.Item("amo5"))
                    o2 = Val(bas215) + Val(bas212)


                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                    End If
                    g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                    b2 = b2 + o2

                    If close_lan = "1" Or close_lan = "3" Then
                        ' The date from DateTimePicker1 is formatted as yyyy/MM/dd and compared as
                        ' a string. This orders dates correctly only while bas719, bas722 and
                        ' bas725 use the same zero-padded form. The rate printed is bas654 up to
                        ' bas719, bas720 up to bas722, bas723 up to bas725, and bas726 otherwise.
                        datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        If datese_vat <= bas719 Then
                            stt78 = "%" & "ضريبة القيمة المضافة " & bas654
                        ElseIf datese_vat <= bas722 Then
                            stt78 = "%" & "ضريبة القيمة المضافة " & bas720
                        ElseIf datese_vat <= bas725 Then
                            stt78 = "%" & "ضريبة القيمة المضافة " & bas723
                        ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                            stt78 = "%" & "ضريبة القيمة المضافة " & bas726
                        End If
                    ElseIf close_lan = "2" Then
                        ' For close_lan "2" the label is the plain text VAT. For any other
                        ' close_lan value, stt78 still holds the amount written just before, and
                        ' that amount is printed as the label.
                        stt78 = "VAT"

                    End If
                    o2 = last_length1 - o2

                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                    End If
                    g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                    b2 = x2
                    y2 = y2 + mm2

                    ' A lump discount row and a second total row from price are added only when
                    ' fdiscount is above zero. Otherwise the bas191 block ends after the VAT row.
                    If data_row21.Item("fdiscount") > 0 Then
                        stt78 = data_row21.Item("fdiscount")
                        o2 = Val(bas215) + Val(bas212)


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                        b2 = b2 + o2
                        stt78 = "خصم مقطوع"
                        o2 = last_length1 - o2

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                        b2 = x2
                        y2 = y2 + mm2


                        stt78 = Val(data_row21.Item("price"))
                        o2 = Val(bas215) + Val(bas212)


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                        b2 = b2 + o2
                        stt78 = "المجمــــوع"
                        o2 = last_length1 - o2

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                        b2 = x2
                        y2 = y2 + mm2

                    End If


                Else


                    ' Without bas191 the block depends on ppu5. A non-zero ppu5 prints a subtotal,
                    ' an optional VAT row and the ppu5 lump discount. A zero ppu5 prints the
                    ' subtotal and VAT rows only when bas653 is "1".
                    If data_row21.Item("ppu5") <> 0 Then

                        ' The subtotal is bill1 minus bill3, both converted with Val. For example,
                        ' 115 and 15 print 100.
                        stt78 = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                        o2 = Val(bas215) + Val(bas212)


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                        b2 = b2 + o2
                        stt78 = "المجمــــوع"
                        o2 = last_length1 - o2

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                        b2 = x2
                        y2 = y2 + mm2

                        ' bas653 = "1" enables the VAT row in this branch. Here it comes before
                        ' the lump discount row.
                        If bas653 = "1" Then
                            stt78 = Val(data_row21.Item("amo5"))
                            o2 = Val(bas215) + Val(bas212)


                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                            End If
                            g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                            b2 = b2 + o2

                            If close_lan = "1" Or close_lan = "3" Then
                                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                If datese_vat <= bas719 Then
                                    stt78 = "%" & "ضريبة القيمة المضافة " & bas654
                                ElseIf datese_vat <= bas722 Then
                                    stt78 = "%" & "ضريبة القيمة المضافة " & bas720
                                ElseIf datese_vat <= bas725 Then
                                    stt78 = "%" & "ضريبة القيمة المضافة " & bas723
                                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                    stt78 = "%" & "ضريبة القيمة المضافة " & bas726
                                End If
                            ElseIf close_lan = "2" Then
                                stt78 = "VAT"

                            End If
                            o2 = last_length1 - o2

                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                            End If
                            g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                            b2 = x2
                            y2 = y2 + mm2

                        End If

                        stt78 = data_row21.Item("ppu5")
                        o2 = Val(bas215) + Val(bas212)


                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                        b2 = b2 + o2
                        stt78 = "خصم مقطوع"
                        o2 = last_length1 - o2

                        If bas204 = "1" Then
                            g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                        End If
                        g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                        b2 = x2
                        y2 = y2 + mm2

                    Else
                        If bas653 = "1" Then

                            ' With no lump discount, the subtotal is printed only when bas653 is
                            ' "1". Otherwise the block goes straight to the balance row.
                            stt78 = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                            o2 = Val(bas215) + Val(bas212)


                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                            End If
                            g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                            b2 = b2 + o2
                            stt78 = "المجمــــوع"
                            o2 = last_length1 - o2

                            If bas204 = "1" Then
                                g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                            End If
                            g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                            b2 = x2
                            y2 = y2 + mm2

                            If bas653 = "1" Then

                                ' When bas618 is 1, an extra charge row is printed before VAT. It
                                ' shows bill112 with a label built from bas749 and bas619, which
                                ' is the same for every close_lan value.
                                If bas618 = 1 Then
                                    stt78 = Val(data_row21.Item("bill112"))
                                    o2 = Val(bas215) + Val(bas212)


                                    If bas204 = "1" Then
                                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                    End If
                                    g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                                    b2 = b2 + o2
                                    If close_lan = "1" Or close_lan = "3" Then
                                        stt78 = "%" & " " & bas749 & "  " & bas619

                                    ElseIf close_lan = "2" Then
                                        stt78 = "%" & " " & bas749 & "  " & bas619

                                    End If
                                    o2 = last_length1 - o2

                                    If bas204 = "1" Then
                                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                    End If
                                    g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                                    b2 = x2
                                    y2 = y2 + mm2

                                End If

                                ' The VAT row here matches the one in the bas191 block: amo5 as
                                ' the value and the same date-based rate label.
                                stt78 = Val(data_row21.Item("amo5"))
                                o2 = Val(bas215) + Val(bas212)


                                If bas204 = "1" Then
                                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                End If
                                g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)


                                b2 = b2 + o2

                                If close_lan = "1" Or close_lan = "3" Then
                                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                    If datese_vat <= bas719 Then
                                        stt78 = "%" & "ضريبة القيمة المضافة " & bas654
                                    ElseIf datese_vat <= bas722 Then
                                        stt78 = "%" & "ضريبة القيمة المضافة " & bas720
                                    ElseIf datese_vat <= bas725 Then
                                        stt78 = "%" & "ضريبة القيمة المضافة " & bas723
                                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                        stt78 = "%" & "ضريبة القيمة المضافة " & bas726
                                    End If
                                ElseIf close_lan = "2" Then
                                    stt78 = "VAT"

                                End If
                                o2 = last_length1 - o2

                                If bas204 = "1" Then
                                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                                End If
                                g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                                b2 = x2
                                y2 = y2 + mm2

                            End If

                        End If

                    End If

                    ' The balance row always ends the non-bas191 block. It prints the price value
                    ' in the bold font so that it stands out from the rows above.
                    stt78 = data_row21.Item("price")
                    o2 = Val(bas215) + Val(bas212)


                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                    End If
                    g.DrawString(stt78, fonttext5, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)

                    b2 = b2 + o2
                    stt78 = "رصيد الفاتورة"
                    o2 = last_length1 - o2

                    If bas204 = "1" Then
                        g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                    End If
                    g.DrawString(stt78, fonttext5, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                    b2 = x2
                    y2 = y2 + mm2
                End If


                ' Both totals blocks reach the paid row (bill32) and then the change row (bill33).
                ' The change row is printed in bold.
                stt78 = data_row21.Item("bill32")
                o2 = Val(bas215) + Val(bas212)


                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                End If
                g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)

                b2 = b2 + o2
                stt78 = "المــدفــوع"
                o2 = last_length1 - o2

                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                End If
                g.DrawString(stt78, fontb6, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                b2 = x2
                y2 = y2 + mm2

                stt78 = data_row21.Item("bill33")
                o2 = Val(bas215) + Val(bas212)


                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                End If
                g.DrawString(stt78, fonttext5, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf)

                b2 = b2 + o2
                stt78 = "البــــاقـي"
                o2 = last_length1 - o2

                If bas204 = "1" Then
                    g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(b2, y2, o2, mm2))
                End If
                g.DrawString(stt78, fonttext5, Brushes.Black, New RectangleF(b2, y2 + 1, o2, mm2), sf61)

                b2 = x2
                ' A 20 mm gap is left for the signature line. Only 10 mm follow it here, against
                ' 15 mm in the order layout, before the footer lines.
                y2 = y2 + 20

                g.DrawString("..........................................:اسم الكابتن", fonttext5, Brushes.Black, New RectangleF(2, y2, 70, 7), sf)


                y2 = y2 + 10

                ' The footer lines repeat the order layout: bas222 to bas225, each shown only when
                ' not empty, 7 mm apart, in font bas235 at size bas236.
                If bas222 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas222, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas222, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

                If bas223 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas223, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas223, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

                If bas224 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas224, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas224, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

                If bas225 <> "" Then
                    Dim fontt6 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim fontt7 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)

                    Dim sf6 As New StringFormat With {
                        .Alignment = StringAlignment.Center
                    }

                    If bas237 = "1" Then

                        g.DrawString(bas225, fontt6, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)
                    Else
                        g.DrawString(bas225, fontt7, Brushes.Black, New RectangleF(0.5, y2, 70, 7), sf6)

                    End If
                    y2 = y2 + 7
                End If

            End If


        Catch ex As Exception
            ' The error text is shown in a message box with style 48 (exclamation) and a fixed
            ' title. The exception is not passed on, so the print job carries on with whatever was
            ' already drawn.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4708")
        End Try

    End Sub

End Class
