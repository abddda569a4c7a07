' Draws one sales invoice page in millimetres from the bill2 rows that match the current bill
' number, the ToolStripComboBox1 text and the current user. A running vertical position k moves
' down the page through several blocks in turn: an optional logo and header text lines, a boxed
' order number, an order-type icon, a customer block for delivery or phone orders, and the
' cashier, payment, bill-number and date rows. After those come an item table, a block of totals
' rows and optional footer lines. The bas-prefixed values and close_lan decide which table columns
' appear, their widths, fonts, borders and label language. Invoice-level values come from the last
' returned row, and any exception is shown in a message box.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws all of its content in this single call and never sets e.HasMorePages, so each print
    ''' job produces one page however many item rows there are.
    ''' </summary>
    Private Sub PrintDocument7_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument7.PrintPage
        '###############################################################################################################################
        'A4720 PrintDocument7_PrintPage()   Print Sales With PPU1  and PPU2 and PPU5 @ A4
        '###############################################################################################################################
        Try
            ' Centred format that is reused later for the value cells of the totals rows near the
            ' end of the method.
            Dim strformat As New StringFormat() With {.Alignment = StringAlignment.Center}

            ' k is the vertical cursor and xp the horizontal cursor, both in whole millimetres. yp
            ' is the base row height, and d_length is the extra height a wrapped item name adds to
            ' its row. bb_wv holds the full table width measured from the header, and stl and qh
            ' hold the estimated width of the item name.
            Dim xp, yp, width, wordlen, N, bb_wv, i, k, qh, stl, d_length As Integer
            ' Decimal, so the division in the wrapping calculation keeps its fraction until
            ' Math.Ceiling rounds it up.
            Dim max_wordlen As Decimal
            Dim d, qq As String
            Dim gr As Graphics = e.Graphics
            ' Every rectangle and offset below is in millimetres because of this unit, while the
            ' font sizes stay in points because each Font is created with GraphicsUnit.Point. gr
            ' and e.Graphics are the same object, so the next line repeats the same setting.
            gr.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            ' Becomes the starting value of k, which leaves a 1 mm top margin above the first
            ' thing drawn.
            i = 1
            '==============================================================================================================
            N = 0
            ' yp is the base row height in mm for the whole table and totals block. CInt rounds to
            ' a whole number, and a non-numeric bas217 throws an exception, which the Catch at the
            ' end reports.
            yp = CInt(bas217)
            '==============================================================================================================
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 1 and bill40 = @bill40 and bname = @bname "
            ' The query is parameterised on bill number, bill40 and bname, and it only selects
            ' rows with bill31 = 1. Each "& """ below turns a Nothing value into an empty string,
            ' so no parameter is ever passed as null.
            data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last returned row, which is one less than the row count. It
            ' is -1 when the query matched nothing.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If kk21 < 0 Then
                ' With no matching rows nothing at all is drawn, so the page comes out blank.
                Return
            End If
            ' Copy of the last row index that serves as the upper bound of the item loop below.
            Dim invoice_lines As Integer = kk21
            ' Starts the vertical cursor at the 1 mm margin set through i.
            k = i
            If logooo = 1 Then
                ' The logo is drawn 35 by 25 mm at x = 15. k then moves 26 mm down, which is its
                ' height plus 1 mm of spacing.
                gr.DrawImage(PictureBox8.Image, 15, k, 35, 25)
                k += 25 + 1
            End If
            ' Up to four header text lines follow, and each is drawn only when its text is
            ' non-empty. Each line is centred in a 70 mm wide box that starts at x = 2.5. This
            ' first line uses font family bas226, size bas227, and is bold when bas228 is "1".
            If bas218 <> "" Then

                Dim fnt1 As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas228 = "1" Then
                    gr.DrawString(bas218, fnt1, Brushes.Black, New RectangleF(2.5, k, 70, 10), fcr)
                Else
                    gr.DrawString(bas218, fnt2, Brushes.Black, New RectangleF(2.5, k, 70, 10), fcr)
                End If
                ' Moves 11 mm down, which is the 10 mm box plus 1 mm of spacing.
                k += 10 + 1
            End If

            If bas219 <> "" Then

                ' The second, third and fourth header lines share one font: family bas229, size
                ' bas230, bold when bas231 is "1". Each sits in a 7 mm box.
                Dim fnt1 As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas231 = "1" Then
                    gr.DrawString(bas219, fnt1, Brushes.Black, New RectangleF(2.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas219, fnt2, Brushes.Black, New RectangleF(2.5, k, 70, 7), fcr)
                End If
                ' Moves 7 mm down, 1 mm less than box plus gap, so consecutive lines sit closer
                ' together.
                k += 6 + 1
            End If
            If bas220 <> "" Then

                Dim fnt1 As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas231 = "1" Then
                    gr.DrawString(bas220, fnt1, Brushes.Black, New RectangleF(2.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas220, fnt2, Brushes.Black, New RectangleF(2.5, k, 70, 7), fcr)
                End If
                k += 6 + 1
            End If
            If bas221 <> "" Then

                Dim fnt1 As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas231 = "1" Then
                    gr.DrawString(bas221, fnt1, Brushes.Black, New RectangleF(2.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas221, fnt2, Brushes.Black, New RectangleF(2.5, k, 70, 7), fcr)
                End If
                ' The last header line moves 10 mm instead of 7, which leaves extra space before
                ' the order-number box.
                k += 10
            End If
            ' Invoice-level fields such as the order number, order type, customer, payment and
            ' totals are all read from the last returned row.
            data_row21 = data_set21.Tables(0).Rows(kk21)

            '==============================================================================================================
            qq = Val(data_row21.Item("bill83"))
            ' Val reads the leading number of bill83 and stops at the first character that cannot
            ' be part of a number, so "12A" becomes 12.
            d = "Order  " & qq & "   طلب"
            Dim font5 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim sformat5 As New StringFormat() With {.Alignment = StringAlignment.Center}
            ' Draws the border 8 mm tall while the text rectangle below it is 10 mm tall. An 18 pt
            ' bold label is centred across the 65 mm width.
            gr.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, k, 65, 8))
            gr.DrawString(d, font5, Brushes.Black, New RectangleF(2, k, 65, 10), sformat5)
            k += 10
            '==============================================================================================================
            If bas583 = "" Or bas583 = "1" Then
                ' The icon is chosen from the bill84 order type, which is compared against both
                ' its Arabic and its English label. The icon is drawn only when bas583 is empty or
                ' "1". A type that matches none of the labels draws no icon.
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                    gr.DrawImage(PictureBox5.Image, 25, k, 21, 17)
                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                    gr.DrawImage(PictureBox6.Image, 25, k, 21, 17)
                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                    gr.DrawImage(PictureBox7.Image, 25, k, 21, 17)
                ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                    ' Dine-in orders pick their icon from the bill95 section: the families label
                    ' uses PictureBox4, and every other value falls back to PictureBox3, the same
                    ' image as single.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                        gr.DrawImage(PictureBox4.Image, 25, k, 21, 17)
                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                        gr.DrawImage(PictureBox3.Image, 25, k, 21, 17)
                    Else
                        gr.DrawImage(PictureBox3.Image, 25, k, 21, 17)
                    End If

                End If
            End If
            ' k always moves 17 mm here, even when no icon was drawn, whether because of the
            ' bas583 switch or an unmatched type. The layout below therefore keeps the same
            ' position.
            k += 17
            '==============================================================================================================
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then

                '----------------------------------------------------------------------------------------------------------------------
                d = "Customer:"
                ' The customer block is printed only for the delivery and phone types. It uses
                ' three cells per line: the English label right-aligned in the cell from x = -1 to
                ' 19, the value centred from 20 to 60, and the Arabic label from 60 to 75.
                Dim font4 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat4 As New StringFormat() With {.Alignment = StringAlignment.Far}
                gr.DrawString(d, font4, Brushes.Black, New RectangleF(-1, k, 20, 8), strformat4)
                ' bill59 is assigned to a String. A DBNull value raises an exception here, which
                ' the Catch reports, and drawing stops at this point.
                d = data_row21.Item("bill59")
                Dim font20 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim format20 As New StringFormat() With {.Alignment = StringAlignment.Center}
                gr.DrawString(d, font20, Brushes.Black, New RectangleF(20, k, 40, 8), format20)

                d = ":العميل"
                Dim font5d As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat5d As New StringFormat() With {.Alignment = StringAlignment.Near}
                gr.DrawString(d, font5d, Brushes.Black, New RectangleF(60, k, 15, 8), strformat5d)
                k += 6
                '----------------------------------------------------------------------------------------------------------------------

                '----------------------------------------------------------------------------------------------------------------------
                d = "Mobile:"
                Dim font40 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat40 As New StringFormat() With {.Alignment = StringAlignment.Far}
                gr.DrawString(d, font40, Brushes.Black, New RectangleF(-1, k, 20, 8), strformat40)
                d = data_row21.Item("bill58")
                Dim font200 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim format201 As New StringFormat() With {.Alignment = StringAlignment.Center}
                ' Val drops leading zeros, and the "0" in front puts one back. For example,
                ' "0501234567" becomes 501234567 and prints as "0501234567".
                gr.DrawString("0" & Val(d), font200, Brushes.Black, New RectangleF(20, k, 40, 8), format201)

                d = ":الجوال"
                Dim font50 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat50 As New StringFormat() With {.Alignment = StringAlignment.Near}
                gr.DrawString(d, font50, Brushes.Black, New RectangleF(60, k, 15, 8), strformat50)
                k += 6
                '----------------------------------------------------------------------------------------------------------------------

                '----------------------------------------------------------------------------------------------------------------------
                d = data_row21.Item("bill92")
                ' Address cells are 18 mm tall when the address is longer than 70 characters and
                ' 12 mm otherwise. All three address cells use this height, and k advances by the
                ' same amount.
                If d.Length > 70 Then
                    wordlen = 18
                Else
                    wordlen = 12
                End If
                d = "Address:"
                Dim font3 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat3 As New StringFormat() With {.Alignment = StringAlignment.Far}
                gr.DrawString(d, font3, Brushes.Black, New RectangleF(-1, k, 20, wordlen), strformat3)
                d = data_row21.Item("bill92")
                Dim font201 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim format21 As New StringFormat() With {.Alignment = StringAlignment.Center}
                gr.DrawString(d, font201, Brushes.Black, New RectangleF(20, k, 40, wordlen), format21)

                d = ":العنوان"
                Dim font6 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat6d As New StringFormat() With {.Alignment = StringAlignment.Near}
                gr.DrawString(d, font6, Brushes.Black, New RectangleF(60, k, 15, wordlen), strformat6d)
                ' Moves past the address by the height chosen above, either 12 or 18 mm.
                k += wordlen
                '----------------------------------------------------------------------------------------------------------------------
            End If
            '==============================================================================================================
            d = data_row21.Item("bname")
            Dim font6b As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformat6b As New StringFormat() With {.Alignment = StringAlignment.Center}
            ' The cashier row puts bname in the cell from x = 0 to 30 with its label at x = 23.
            ' The order type, in 12 pt, is right-aligned in the cell from 35 to 51, with its label
            ' from 51 to 71.
            gr.DrawString(d, font6b, Brushes.Black, New RectangleF(0, k, 30, 6), strformat6b)
            d = ":كاشير"
            Dim font200b As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformat200b As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font200b, Brushes.Black, New RectangleF(20 + 2 + 1, k, 15, 6), strformat200b)

            d = data_row21.Item("bill84")
            Dim font4b As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformat4b As New StringFormat() With {.Alignment = StringAlignment.Far}
            gr.DrawString(d, font4b, Brushes.Black, New RectangleF(35, k, 16, 6), strformat4b)
            d = ":نوع الطلب"
            Dim font5b As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformat5b As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font5b, Brushes.Black, New RectangleF(50 + 1, k, 20, 6), strformat5b)
            ' Each of these detail rows is 6 mm tall.
            k += 6

            '==========================================================================================================================
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                ' This table and section line is printed only when the order type is the dine-in
                ' label, Arabic or English. When it prints, k advances 8 mm instead of 6.
                d = Val(data_row21.Item("bill94"))
                Dim font320b As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat320b As New StringFormat() With {.Alignment = StringAlignment.Center}
                ' The table value goes through Val, so only its leading numeric part is printed.
                gr.DrawString(d, font320b, Brushes.Black, New RectangleF(0, k, 30, 6), strformat320b)
                d = ":الطاولة"
                d = ":الجلسة"
                Dim font3001 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat3001 As New StringFormat() With {.Alignment = StringAlignment.Center}
                gr.DrawString(d, font3001, Brushes.Black, New RectangleF(20 + 1 + 2 + 1, k, 15, 6), strformat3001)

                d = data_row21.Item("bill95")
                Dim font20b As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat20b As New StringFormat() With {.Alignment = StringAlignment.Far}
                gr.DrawString(d, font20b, Brushes.Black, New RectangleF(35, k, 16, 6), strformat20b)
                d = ":اسم القسم"
                Dim font21b As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim strformat21b As New StringFormat() With {.Alignment = StringAlignment.Center}
                gr.DrawString(d, font21b, Brushes.Black, New RectangleF(50, k, 20, 6), strformat21b)

                k += 6 + 2


            End If
            '==========================================================================================================================
            d = data_row21.Item("payway")
            Dim font32 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat32 As New StringFormat() With {.Alignment = StringAlignment.Center}
            ' The payment method sits at x = 5 to 20 with its label from 20 to 30. The bill
            ' number, passed through Val so its leading zeros are dropped, sits at x = 35 to 55
            ' with its label from 51 to 72.
            gr.DrawString(d, font32, Brushes.Black, New RectangleF(5, k, 15, 6), strformat32)
            d = ":الدفع"
            Dim font35 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat35 As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font35, Brushes.Black, New RectangleF(20, k, 10, 6), strformat35)

            d = Val(data_row21.Item("bnumber"))
            Dim font36 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat36 As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font36, Brushes.Black, New RectangleF(35, k, 20, 6), strformat36)
            d = ":رقم الفاتورة"
            Dim font37 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat37 As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font37, Brushes.Black, New RectangleF(51, k, 21, 6), strformat37)
            k += 6
            '==========================================================================================================================
            d = data_row21.Item("bill4")
            Dim font33 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat33 As New StringFormat() With {.Alignment = StringAlignment.Center}
            ' The date row prints bill4 in a 12 mm cell at x = 0.5 and bdate in the cell from 12.5
            ' to 35.5. The item count, printed in bold, sits at x = 45.
            gr.DrawString(d, font33, Brushes.Black, New RectangleF(0.5, k, 12, 6), strformat33)

            d = data_row21.Item("bdate")
            Dim font34 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat34 As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font34, Brushes.Black, New RectangleF(12.5, k, 23, 6), strformat34)
            d = ":التاريخ"
            Dim font5v As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim strformat5v As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font5v, Brushes.Black, New RectangleF(33.5, k, 11, 6), strformat5v)


            ' The item count is the number of returned rows. For example, three rows give kk21 =
            ' 2, which prints 3.
            d = kk21 + 1
            Dim font15 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformat15 As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font15, Brushes.Black, New RectangleF(45, k, 10, 6), strformat15)
            d = ":عدد المواد"
            Dim font16 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformat16 As New StringFormat() With {.Alignment = StringAlignment.Center}
            gr.DrawString(d, font16, Brushes.Black, New RectangleF(54, k, 17, 6), strformat16)

            ' Moves past the date row so the table starts directly below it.
            k += 6

            '==============================================================================================================
            ''''''''''''''''''''''''''''   TABLE 1 BODY

            Dim font As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            ' All table fonts use family bas232 and size bas233. The font with bold and underline
            ' is for headers without borders, font1 (bold) is for bordered headers and for bold
            ' body text, and fontm is the regular body font.
            Dim fontm As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim font1 As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            ' Centred format used for every header and body cell of the table.
            Dim strformat1 As New StringFormat() With {.Alignment = StringAlignment.Center}


            ' Visits every returned row from index 0 to invoice_lines. Because data_row21 is
            ' reassigned on each pass, it points at the last row again once the loop ends.
            For h = 0 To invoice_lines
                data_row21 = data_set21.Tables(0).Rows(h)

                ' The first pass keeps k where it is. Every later pass first moves down by the
                ' previous row's height, 2*yp plus that row's d_length, and only then clears
                ' d_length. For example, with yp = 5 and a previous name wrapped onto 3 lines,
                ' d_length is 10 and k moves 20 mm.
                If h = 0 Then
                    k = k
                    xp = N
                Else
                    xp = N
                    k += yp + yp + d_length
                    d_length = 0
                End If

                ' The header row is drawn once, before the first item. Columns go left to right in
                ' a fixed order: validity, total, unit price, discount, price, unit, quantity, two
                ' custom columns, item name and code. A column appears only when its switch is
                ' "1", each takes its width from its own value, and xp advances by that width.
                If h = 0 Then 'head of invoice

                    If bas203 = "1" Then
                        ' close_lan "1" or "3" selects the Arabic label and "2" the English one.
                        ' Any other value leaves d holding whatever text it had before.
                        If close_lan = "1" Then
                            d = "صلاحية"
                        ElseIf close_lan = "2" Then
                            d = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            d = "صلاحية"
                        End If
                        width = CInt(bas216)
                        ' When bas204 is "1", each header cell gets a border with pen width bas239
                        ' and bold text. Otherwise there is no border and the text is bold and
                        ' underlined.
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas202 = "1" Then
                        If close_lan = "1" Then
                            d = "اجمالي"
                        ElseIf close_lan = "2" Then
                            d = "ٍTotal"
                        ElseIf close_lan = "3" Then
                            d = "اجمالي"
                        End If
                        width = CInt(bas215)
                        If bas204 = "1" Then
                            ' In bordered mode, the total, unit-price, quantity and item-name
                            ' headers are boxed 2*yp tall and print the Arabic and English labels
                            ' on top of each other, whatever close_lan is. The other bordered
                            ' headers are boxed one yp tall.
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
                            d = "اجمالي"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                            d = "ٍTotal"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            d = "افرادي"
                        ElseIf close_lan = "2" Then
                            d = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            d = "افرادي"
                        End If
                        width = CInt(bas214)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
                            d = "افرادي"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                            d = "ٍPrice"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            d = "خصم"
                        ElseIf close_lan = "2" Then
                            d = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            d = "خصم"
                        End If
                        width = CInt(bas213)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            d = "سعر"
                        ElseIf close_lan = "2" Then
                            d = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            d = "سعر"
                        End If
                        width = CInt(bas212)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If
                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            d = "وحدة"
                        ElseIf close_lan = "2" Then
                            d = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            d = "وحدة"
                        End If
                        width = CInt(bas211)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else
                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If
                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            d = "كمية"
                        ElseIf close_lan = "2" Then
                            d = "ٍQu."
                        ElseIf close_lan = "3" Then
                            d = "كمية"
                        End If
                        width = CInt(bas210)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp))
                            d = "كمية"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                            d = "ٍQu."
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformat1)
                        Else
                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)

                        End If
                        xp += width
                    End If

                    If bas196 = "1" Then
                        ' These two custom columns take their header text from bas182 and bas180
                        ' instead of a fixed label.
                        d = bas182 'column name
                        width = CInt(bas209)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas194 = "1" Then
                        d = bas180 'column name
                        width = CInt(bas207)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas193 = "1" Then
                        If close_lan = "1" Then
                            d = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            d = "Item Name"
                        ElseIf close_lan = "3" Then
                            d = "اسم المادة"
                        End If
                        width = CInt(bas206)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
                            d = "اسم المادة"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                            d = "Item Name"
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    If bas192 = "1" Then
                        If close_lan = "1" Then
                            d = "الرمز"
                        ElseIf close_lan = "2" Then
                            d = "Code"
                        ElseIf close_lan = "3" Then
                            d = "الرمز"
                        End If
                        width = CInt(bas205)
                        If bas204 = "1" Then
                            gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                            gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        Else

                            gr.DrawString(d, font, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat1)
                        End If
                        xp += width
                    End If

                    ' Moves below the two-row header. Because xp started at N, bb_wv becomes the
                    ' sum of the enabled column widths; for example, widths 15, 12, 10 and 30 give
                    ' 67. The totals rows later use bb_wv to span the whole table.
                    k += yp + yp
                    bb_wv = xp - N
                    xp = N
                End If

                ' Estimates the printed width of the item name from its character count. Because
                ' stl is an Integer, each product is rounded on assignment. For font sizes up to
                ' 9 the factor is 1.3, above 9 and below 10 it is 1.6, from 10 to below 12 it is
                ' 1.83, and at 12 or more the raw count is used. For example, 20 characters at
                ' size 9 gives 26.
                stl = CStr(data_row21.Item("ppu1")).ToString.Length
                If bas233 <= 9 Then
                    stl = stl * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    stl = stl * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    stl = stl * 1.83
                End If
                ' qh holds the estimated item-name width, which is compared with the name column
                ' width bas206 just below.
                qh = stl

                '==============================================================================================================
                If qh > bas206 Then
                    ' The name needs ceiling(qh / bas206) lines, and every line after the first
                    ' adds yp to the row. For example, qh = 60 with bas206 = 25 gives 2.4, which
                    ' rounds up to 3 lines, so d_length is 2*yp, or 10 mm with yp = 5.
                    max_wordlen = qh / bas206

                    max_wordlen = Math.Ceiling(max_wordlen)

                    If max_wordlen > 1 Then
                        d_length = yp * max_wordlen - yp

                    Else

                        d_length = 0

                    End If

                Else
                    ' A name that fits in the column needs one line and adds no extra height.
                    max_wordlen = 1

                    d_length = 0

                End If

                ' Body cells follow the same left-to-right order and the same widths as the
                ' header, so each value lines up under its header. Each bordered box is 2*yp +
                ' d_length tall, and the text area is yp + d_length tall, starting 1 mm below the
                ' top.
                If bas203 = "1" Then 'epiration date column'
                    d = data_row21.Item("v_end")
                    width = CInt(bas216)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    ' Body text is bold when bas234 is "1" and regular otherwise. The same rule
                    ' applies to every column in this loop.
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If

                If bas202 = "1" Then
                    ' bill103 fills the total column and sum3 the unit-price column below it.
                    ' discount, ppu, amo, bill2 and amo1 fill the other columns in the header
                    ' order.
                    d = data_row21.Item("bill103")
                    width = CInt(bas215)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If

                If bas201 = "1" Then
                    d = data_row21.Item("sum3")
                    width = CInt(bas214)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If


                If bas200 = "1" Then
                    d = data_row21.Item("discount")
                    width = CInt(bas213)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If

                If bas199 = "1" Then
                    d = data_row21.Item("ppu")
                    width = CInt(bas212)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If
                ' The unit text comes from unite when close_lan is "1" or "3" and from bill27 when
                ' it is "2".
                If bas198 = "1" Then
                    If close_lan = "1" Then
                        d = data_row21.Item("unite")
                    ElseIf close_lan = "2" Then
                        d = data_row21.Item("bill27")
                    ElseIf close_lan = "3" Then
                        d = data_row21.Item("unite")

                    End If
                    width = CInt(bas211)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If
                If bas197 = "1" Then
                    d = data_row21.Item("amo")
                    width = CInt(bas210)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If

                If bas196 = "1" Then
                    d = data_row21.Item("bill2")
                    width = CInt(bas209)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If


                ' The item-name cell shows ppu1 from the top of the cell and bill12 one yp lower.
                ' Only ppu1 is used in the wrapping estimate above.
                If bas193 = "1" Then    '   item name
                    width = CInt(bas206)
                    If bas204 = "1" Then

                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))

                    End If
                    If bas234 = "1" Then
                        d = data_row21.Item("ppu1")
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                        d = data_row21.Item("bill12")
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp + d_length), strformat1)
                    Else
                        d = data_row21.Item("ppu1")
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                        d = data_row21.Item("bill12")
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If

                If bas192 = "1" Then
                    ' The code column is the last and rightmost one, so after it xp equals the
                    ' full table width.
                    d = data_row21.Item("amo1")
                    width = CInt(bas205)
                    If bas204 = "1" Then
                        gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp + yp + d_length))
                    End If
                    If bas234 = "1" Then
                        gr.DrawString(d, font1, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    Else
                        gr.DrawString(d, fontm, Brushes.Black, New RectangleF(xp, k + 1, width, yp + d_length), strformat1)
                    End If
                    xp += width
                End If


            Next


            '==============================================================================================================
            k += yp + yp + d_length

            ' Starts the totals block at the table's left edge. Just before this, k moved past the
            ' last item row, including that row's wrap height.
            xp = N

            ' The totals rows use regular Arial 11 for the subtotal, discount and paid rows and
            ' bold for the invoice total and exchange rows.
            Dim fontqq As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim ffonttot As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim strformats As New StringFormat() With {.Alignment = StringAlignment.Near}
            ' The subtotal and flat-discount rows are printed only when ppu5, read from the last
            ' row, is nonzero.
            If data_row21.Item("ppu5") <> 0 Then

                ' The subtotal is Val(bill1) minus Val(bill3), so text that is not numeric counts
                ' as 0.
                d = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                ' The value cell is as wide as the total and price columns added together, bas215
                ' + bas212, even when those columns are switched off in the table.
                width = CInt(Val(bas215) + Val(bas212))
                If bas204 = "1" Then
                    gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
                End If
                gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1, width, yp * 2), strformat)
                xp += width
                If close_lan = "1" Or close_lan = "3" Then
                    d = "المجمــــوع"
                ElseIf close_lan = "2" Then
                    d = "Total"
                End If
                ' The label cell takes the rest of the table width. For example, with bb_wv = 70,
                ' bas215 = 15 and bas212 = 12, the value cell is 27 mm and the label cell is 43
                ' mm.
                width = bb_wv - width
                If bas204 = "1" Then gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
                ' The label chosen by close_lan just above is overwritten here, so both the Arabic
                ' and the English label print, one above the other.
                d = "المجمــــوع"
                gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformats)
                d = "Total"
                gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformats)

                xp = N
                ' The subtotal row is 2*yp tall, which fits both label lines.
                k += yp * 2

                '==============================================================================================================

                d = data_row21.Item("ppu5")
                ' The discount row shows ppu5 in a single yp-high row, with one label chosen by
                ' close_lan.
                width = CInt(Val(bas215) + Val(bas212))
                If bas204 = "1" Then
                    gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                End If
                gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformat)
                xp += width
                If close_lan = "1" Or close_lan = "3" Then
                    d = "خصم مقطوع"
                ElseIf close_lan = "2" Then
                    d = "Discount"
                End If
                width = bb_wv - width
                If bas204 = "1" Then gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp))
                gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformats)
                xp = N
                ' Moves one yp down, the height of the single-line discount row.
                k += yp
            End If
            '==============================================================================================================

            d = data_row21.Item("price")
            ' The invoice total comes from the price field and is drawn in bold, with both labels
            ' stacked in a 2*yp-high row.
            width = CInt(Val(bas215) + Val(bas212))
            If bas204 = "1" Then
                gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
            End If
            gr.DrawString(d, ffonttot, Brushes.Black, New RectangleF(xp, k + 1, width, yp * 2), strformat)
            xp += width
            width = bb_wv - width
            If bas204 = "1" Then gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
            d = "رصيد الفاتورة"
            gr.DrawString(d, ffonttot, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformats)
            d = "Total"
            gr.DrawString(d, ffonttot, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformats)

            xp = N
            ' Each of the remaining totals rows is 2*yp tall.
            k += yp * 2
            '==============================================================================================================

            d = data_row21.Item("bill32")
            ' The paid amount comes from bill32 and is drawn in regular text.
            width = CInt(Val(bas215) + Val(bas212))
            If bas204 = "1" Then
                gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
            End If
            gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1, width, yp * 2), strformat)
            xp += width
            width = bb_wv - width
            If bas204 = "1" Then gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
            d = "المــدفــوع"
            gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformats)
            d = "Paid"
            gr.DrawString(d, fontqq, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformats)

            xp = N
            k += yp * 2

            '==============================================================================================================
            d = data_row21.Item("bill33")
            ' The remaining amount comes from bill33 and is drawn in bold, like the invoice total.
            width = CInt(Val(bas215) + Val(bas212))
            If bas204 = "1" Then
                gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
            End If
            gr.DrawString(d, ffonttot, Brushes.Black, New RectangleF(xp, k + 1, width, yp * 2), strformat)
            xp += width
            width = bb_wv - width
            If bas204 = "1" Then gr.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xp, k, width, yp * 2))
            d = "البــــاقـي"
            gr.DrawString(d, ffonttot, Brushes.Black, New RectangleF(xp, k + 1, width, yp), strformats)
            d = "Exchange"
            gr.DrawString(d, ffonttot, Brushes.Black, New RectangleF(xp, k + 1 + yp, width, yp), strformats)

            xp = N
            ' Leaves k below the last totals row, where the footer lines start.
            k += yp * 2

            ' Up to four footer lines are printed, each only when its text is non-empty. They use
            ' font family bas235, size bas236, and are bold when bas237 is "1". Each is centred in
            ' a 70 mm box at x = 0.5, and k moves 10 mm per line even though the box is 7 mm tall.
            If bas222 <> "" Then

                Dim fnt1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    gr.DrawString(bas222, fnt1, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas222, fnt2, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                End If
                k += 10
            End If

            If bas223 <> "" Then

                Dim fnt1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    gr.DrawString(bas223, fnt1, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas223, fnt2, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                End If
                k += 10
            End If
            If bas224 <> "" Then

                Dim fnt1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    gr.DrawString(bas224, fnt1, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas224, fnt2, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                End If
                k += 10
            End If
            If bas225 <> "" Then

                Dim fnt1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim fcr As New StringFormat() With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    gr.DrawString(bas225, fnt1, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                Else
                    gr.DrawString(bas225, fnt2, Brushes.Black, New RectangleF(0.5, k, 70, 7), fcr)
                End If
                k += 10
            End If

        Catch ex As Exception

            ' An exception from the query, a missing or null column, or a bad number shows its
            ' message with the A4720 tag. Whatever was drawn before the error stays on the printed
            ' page.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4720")

        End Try
    End Sub

End Class
