' Prints a check slip for one bill on a narrow page measured in millimetres. The PrintPage handler
' loads the bill2 rows that match bill_num1, the text of ToolStripComboBox1 and user_name, with
' bill31 equal to 2. It draws the header fields from the first row, then a table with one line for
' each returned row. Fonts, column widths, row height and grid lines come from the shared bas
' settings, and close_lan picks the language of the table labels and item names. A running
' vertical position, intY, carries the layout from top to bottom, so each block adds its height
' before the next block is drawn.
Imports System.Data.SqlClient


Imports System.IO.Ports

Imports System.Drawing.Printing

Partial Public Class Form37
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Draws the whole slip in one call. HasMorePages is never set, so the print job always has a
    ''' single page.
    ''' </summary>
    Private Sub PrintDocument4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage



        Try

            Dim sf As New StringFormat

            sf.Alignment = StringAlignment.Center

            Dim intX As Integer

            Dim intX1 As Integer

            Dim intY As Integer

            Dim str As String

            Dim ii As Integer

            Dim width As Integer

            Dim diff As Integer

            Dim kk As Decimal

            Dim result As Integer

            With e.Graphics

                ' The millimetre page unit makes every rectangle coordinate and width below a
                ' millimetre value, while the font sizes stay in points.
                .PageUnit = GraphicsUnit.Millimeter

            End With

            With e.Graphics

                .PageUnit = GraphicsUnit.Millimeter

            End With

            ' Layout starts 1 mm from the top of the page. intX1 is the left edge where every
            ' table row begins.
            ii = 1

            intX1 = 0

            ' diff is the base table row height in millimetres, taken from bas217. CInt rounds to
            ' even, so "4.5" becomes 4 and "5.5" becomes 6.
            diff = CInt(bas217)

            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 2 and bill40 = @bill40 and bname = @bname "

            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)

            ' A null bill_num1 or user_name is sent as an empty string, so each parameter always
            ' has a value and the query simply matches no rows.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))

            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)

            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))

            data_set21 = New DataSet

            data_adapter21.Fill(data_set21)

            ' kk21 holds the index of the last row. It is reused later as the item count (kk21 +
            ' 1), and LL sets the upper bound of the loop.
            kk21 = data_set21.Tables(0).Rows.Count - 1

            ' When no rows match, the handler returns before drawing anything, so the page prints
            ' blank.
            If kk21 < 0 Then

                Exit Sub

            End If

            Dim LL As Integer = kk21

            ' All header fields below are read from the first row. The loop later moves data_row21
            ' through every row.
            data_row21 = data_set21.Tables(0).Rows(0)

            intY = ii

            ' The optional title is drawn only when bas218 is not empty, using bas226 at size
            ' bas227. It is bold only when bas228 is "1" and takes 11 mm.
            If bas218 <> "" Then

                Dim font_title As New Font(bas226, CSng(bas227), FontStyle.Bold, GraphicsUnit.Point)

                Dim font_another_title As New Font(bas226, CSng(bas227), FontStyle.Regular, GraphicsUnit.Point)

                Dim sf_title As New StringFormat

                sf_title.Alignment = StringAlignment.Center

                If bas228 = "1" Then

                    e.Graphics.DrawString(bas218, font_title, Brushes.Black, New RectangleF(2.5, CSng(intY), 70, 10), sf_title)

                Else

                    e.Graphics.DrawString(bas218, font_another_title, Brushes.Black, New RectangleF(2.5, CSng(intY), 70, 10), sf_title)

                End If

                intY = intY + 11

            End If

            Dim font1 As New Font(bas229, CSng(bas230), FontStyle.Bold, GraphicsUnit.Point)

            Dim sf1 As New StringFormat

            sf1.Alignment = StringAlignment.Center

            e.Graphics.DrawString("فاتورة تسليم - Invoice check", font1, Brushes.Black, New RectangleF(2.5, CSng(intY), 70, 7), sf1)

            intY = intY + 7

            ' Val keeps only the leading number of bill83. For example, "15" gives 15 and an empty
            ' value gives 0, so the order line always shows a number.
            str = Val(data_row21.Item("bill83"))

            Dim strTrans As String

            strTrans = "Order  " & str & "   طلب"

            Dim font222 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf222 As New StringFormat

            sf222.Alignment = StringAlignment.Center

            ' The frame is 8 mm tall, but the text rectangle is 10 mm and intY advances by 10,
            ' which leaves a 2 mm gap below the frame.
            e.Graphics.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, intY, 65, 8))

            e.Graphics.DrawString(strTrans, font222, Brushes.Black, New RectangleF(2, CSng(intY), 65, 10), sf222)

            intY = intY + 10

            'Table & hidden

            If bas583 = "" Or bas583 = "1" Then

                ' The icon block is shown when bas583 is empty or "1". bill84 is matched against
                ' both its Arabic and English spellings, and one of PictureBox3 to PictureBox7 is
                ' drawn at 21 by 17 mm, at x = 25.
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then

                    e.Graphics.DrawImage(Me.PictureBox5.Image, 25, intY, 21, 17)

                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then

                    e.Graphics.DrawImage(Me.PictureBox6.Image, 25, intY, 21, 17)

                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then

                    e.Graphics.DrawImage(Me.PictureBox7.Image, 25, intY, 21, 17)

                ElseIf data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section" Then

                    ' For the singles section, bill95 chooses between the families icon and the
                    ' singles icon. Any other value falls back to PictureBox3.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then

                        e.Graphics.DrawImage(Me.PictureBox4.Image, 25, intY, 21, 17)

                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then

                        e.Graphics.DrawImage(Me.PictureBox3.Image, 25, intY, 21, 17)

                    Else

                        e.Graphics.DrawImage(Me.PictureBox3.Image, 25, intY, 21, 17)

                    End If

                ElseIf data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section" Then

                    e.Graphics.DrawImage(Me.PictureBox4.Image, 25, intY, 21, 17)

                End If

                ' The 17 mm are reserved even when bill84 matches none of the listed values and no
                ' image is drawn.
                intY = intY + 17

            End If

            ' The customer block, with phone, name and address, is printed only for delivery and
            ' phone orders.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then

                str = data_row21.Item("bill58")

                ' Val drops the leading zeros and a single "0" is added back. For example,
                ' "0501234567" becomes "0501234567" again, while "05-123" becomes "05" because Val
                ' stops at the dash. An empty value stays empty.
                If str <> "" Then str = "0" & Val(str)

                Dim font3 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf3 As New StringFormat

                sf3.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font3, Brushes.Black, New RectangleF(0, intY, 27, 8), sf3)

                str = ":الجوال"

                Dim font3A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf3A As New StringFormat

                sf3A.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font3A, Brushes.Black, New RectangleF(20, intY, 15, 8), sf3A)

                ' Each value sits to the left of its label on the same line, and both are
                ' right-aligned with Far, so the line reads right to left.
                str = data_row21.Item("bill59")

                Dim font4 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf4 As New StringFormat

                sf4.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font4, Brushes.Black, New RectangleF(30, intY, 30, 8), sf4)

                str = ":العميل"

                Dim font4A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf4A As New StringFormat

                sf4A.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font4A, Brushes.Black, New RectangleF(55, intY, 15, 8), sf4A)

                ' The phone and customer line takes 6 mm.
                intY = intY + 6

                str = data_row21.Item("bill92")

                ' An address longer than 70 characters gets an 18 mm tall rectangle, so the
                ' wrapped text has room for more lines. A shorter one gets 12 mm. Both are 56 mm
                ' wide.
                If str.Length > 70 Then

                    Dim font5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5 As New StringFormat

                    sf5.Alignment = StringAlignment.Far

                    e.Graphics.DrawString(str, font5, Brushes.Black, New RectangleF(2, intY, 56, 18), sf5)

                    str = ":العنوان"

                    Dim font5A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5A As New StringFormat

                    sf5A.Alignment = StringAlignment.Center

                    e.Graphics.DrawString(str, font5A, Brushes.Black, New RectangleF(57, intY, 15, 18), sf5A)

                    intY = intY + 18

                Else

                    Dim font5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5 As New StringFormat

                    sf5.Alignment = StringAlignment.Far

                    e.Graphics.DrawString(str, font5, Brushes.Black, New RectangleF(2, intY, 56, 12), sf5)

                    str = ":العنوان"

                    Dim font5A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                    Dim sf5A As New StringFormat

                    sf5A.Alignment = StringAlignment.Center

                    e.Graphics.DrawString(str, font5A, Brushes.Black, New RectangleF(57, intY, 15, 12), sf5A)

                    intY = intY + 12

                End If

            End If

            ' The cashier and the order type share one 6 mm line.
            str = data_row21.Item("bname")

            Dim font6 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf6 As New StringFormat

            sf6.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font6, Brushes.Black, New RectangleF(0, intY, 30, 6), sf6)

            str = ":كاشير"

            Dim font6A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf6A As New StringFormat

            sf6A.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font6A, Brushes.Black, New RectangleF(22, intY, 15, 6), sf6A)

            str = data_row21.Item("bill84")

            Dim font7 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf7 As New StringFormat

            sf7.Alignment = StringAlignment.Far

            e.Graphics.DrawString(str, font7, Brushes.Black, New RectangleF(33, intY, 19, 6), sf7)

            str = ":نوع الطلب"

            Dim font7A As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf7A As New StringFormat

            sf7A.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font7A, Brushes.Black, New RectangleF(51, intY, 20, 6), sf7A)

            intY = intY + 6

            ' The table and section line appears only for the dine-in order type, in Arabic or
            ' English. It adds a 2 mm gap after it.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                ' Val turns bill94 into the table number, and a non-numeric value prints as 0.
                str = Val(data_row21.Item("bill94"))

                Dim font8 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf8 As New StringFormat

                sf8.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font8, Brushes.Black, New RectangleF(0, intY, 30, 6), sf8)

                str = ":الطاولة"

                str = ":الجلسة"

                Dim font8A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf8A As New StringFormat

                sf8A.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font8A, Brushes.Black, New RectangleF(24, intY, 15, 6), sf8A)

                str = data_row21.Item("bill95")

                Dim font9 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf9 As New StringFormat

                sf9.Alignment = StringAlignment.Far

                e.Graphics.DrawString(str, font9, Brushes.Black, New RectangleF(35, intY, 16, 6), sf9)

                str = ":اسم القسم"

                Dim font9A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

                Dim sf9A As New StringFormat

                sf9A.Alignment = StringAlignment.Center

                e.Graphics.DrawString(str, font9A, Brushes.Black, New RectangleF(50, intY, 20, 6), sf9A)

                intY = intY + 6 + 2

            End If

            ' The payment method and the bill number share the next 6 mm line.
            str = data_row21.Item("payway")

            Dim font10 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf10 As New StringFormat

            sf10.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font10, Brushes.Black, New RectangleF(5, intY, 15, 6), sf10)

            str = ":الدفع"

            Dim sf10A As New StringFormat

            sf10A.Alignment = StringAlignment.Center

            Dim font10A As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            e.Graphics.DrawString(str, font10A, Brushes.Black, New RectangleF(20, intY, 10, 6), sf10A)

            ' Val removes leading zeros from the bill number. For example, "00125" prints as 125.
            str = Val(data_row21.Item("bnumber"))

            Dim font11 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf11 As New StringFormat

            sf11.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font11, Brushes.Black, New RectangleF(30, intY, 20, 6), sf11)

            str = ":رقم الفاتورة"

            Dim font11A As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf11A As New StringFormat

            sf11A.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font11A, Brushes.Black, New RectangleF(51, intY, 21, 6), sf11A)

            intY = intY + 6

            ' On this line, bill4 sits at the far left, then bdate, then the item count. The count
            ' is the number of returned rows, not a sum of quantities.
            str = data_row21.Item("bill4")

            Dim font12 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf12 As New StringFormat

            sf12.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font12, Brushes.Black, New RectangleF(0.5, CSng(intY), 12, 6), sf12)

            str = data_row21.Item("bdate")

            Dim font13 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf13 As New StringFormat

            sf13.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font13, Brushes.Black, New RectangleF(12.5, CSng(intY), 23, 6), sf13)

            str = ":التاريخ"

            Dim font14 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim sf14 As New StringFormat

            sf14.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font14, Brushes.Black, New RectangleF(33.5, CSng(intY), 11, 6), sf14)

            str = (kk21 + 1)

            Dim font15 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf15 As New StringFormat

            sf15.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font15, Brushes.Black, New RectangleF(45, intY, 10, 6), sf15)

            str = ":عدد المواد"

            Dim font16 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)

            Dim sf16 As New StringFormat

            sf16.Alignment = StringAlignment.Center

            e.Graphics.DrawString(str, font16, Brushes.Black, New RectangleF(54, intY, 17, 6), sf16)

            intY = intY + 6

            ' The table fonts all use bas232 at bas233 points. font_x is for headers without a
            ' grid, font_z is bold for grid headers and bold items, and font_y is regular for
            ' items.
            Dim font_x As New Font(bas232, CSng(bas233), FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

            Dim font_y As New Font(bas232, CSng(bas233), FontStyle.Regular, GraphicsUnit.Point)

            Dim font_z As New Font(bas232, CSng(bas233), FontStyle.Bold, GraphicsUnit.Point)

            Dim sf_c As New StringFormat

            sf_c.Alignment = StringAlignment.Center

            ' pen_cell is created only when bas204 is "1", and every DrawRectangle that uses it
            ' sits inside the same bas204 check.
            Dim pen_cell As Pen = If(bas204 = "1", New Pen(Color.Black, CSng(bas239)), Nothing)

            ' The loop draws one table row for each returned row. The first pass also draws the
            ' column headers above it.
            For jj As Integer = 0 To LL

                data_row21 = data_set21.Tables(0).Rows(jj)

                If jj = 0 Then

                    intY = intY

                    intX = intX1

                Else

                    ' Each later row starts below the previous one by that row's full height, diff
                    ' plus its extra result. For example, with diff 5 and result 5, intY moves
                    ' down 10 mm. result is then cleared and recomputed below for the current row.
                    intX = intX1

                    intY = intY + diff + result

                    result = 0

                End If

                If jj = 0 Then

                    ' The quantity column, with width bas210, is drawn only when bas197 is "1".
                    ' Columns are laid left to right from intX1.
                    If bas197 = "1" Then

                        If close_lan = "1" Then

                            str = "كمية"

                        ElseIf close_lan = "2" Then

                            str = "ٍQuantity"

                        ElseIf close_lan = "3" Then

                            str = "كمية"

                        End If

                        width = CInt(bas210)

                        If bas204 = "1" Then

                            e.Graphics.DrawRectangle(pen_cell, New Rectangle(intX, intY, width, diff))

                            e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        Else

                            e.Graphics.DrawString(str, font_x, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        End If

                        intX = intX + width

                    End If

                    ' The name column is drawn only when bas193 is "1". Its width is the sum of
                    ' bas206, bas215 and bas214, the same sum used for the height estimate below.
                    If bas193 = "1" Then

                        If close_lan = "1" Then

                            str = "اسم المادة"

                        ElseIf close_lan = "2" Then

                            str = "Item Name"

                        ElseIf close_lan = "3" Then

                            str = "اسم المادة"

                        End If

                        width = Val(bas206) + Val(bas215) + Val(bas214)

                        If bas204 = "1" Then

                            e.Graphics.DrawRectangle(pen_cell, New Rectangle(intX, intY, width, diff))

                            e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        Else

                            e.Graphics.DrawString(str, font_x, Brushes.Black, New RectangleF(intX, intY + 1, width, diff), sf_c)

                        End If

                        intX = intX + width

                    End If

                    ' The header row is one diff tall, so the first item row starts directly
                    ' beneath it.
                    intY = intY + diff

                    Dim kk5 As Decimal = intX - intX1

                    intX = intX1

                End If

                Dim count_text_price As Integer

                ' Estimates the printed name width as 2 mm per character of the name that is
                ' printed: bill12 for close_lan "2", otherwise ppu1.
                count_text_price = CStr(If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))).Length * 2

                ' Extra height is added when the estimated name width exceeds the column. For
                ' example, a 30-character name estimates 60; with a width of 40, kk = ceiling(1.5)
                ' = 2 and result = 5 × 2 − 5 = 5 when diff is 5, so the row is 10 mm tall. A name
                ' that fits gives result 0.
                width = Val(bas206) + Val(bas215) + Val(bas214)

                Select Case count_text_price

                    Case Is > width


                        ' Dividing two Integers with / yields a Double. If width is 0, the
                        ' quotient is infinite, and storing it in the Decimal throws, which ends
                        ' in the message box.
                        kk = count_text_price / width

                        kk = Math.Ceiling(kk)

                        If kk > 1 Then

                            result = (diff * kk) - diff

                        Else

                            result = 0

                        End If

                    Case Else

                        kk = 1

                        result = 0

                End Select

                ' Every cell in a row uses the height diff + result, so the quantity and name
                ' cells match and the grid lines align. The text starts 1 mm below the top of the
                ' row.
                If bas197 = "1" Then

                    str = data_row21.Item("amo")

                    width = bas210

                    If bas204 = "1" Then

                        e.Graphics.DrawRectangle(pen_cell, New Rectangle(intX, intY, width, diff + result))

                    End If

                    ' When bas234 is "1", item text is printed bold; otherwise it is regular.
                    If bas234 = "1" Then

                        e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    Else

                        e.Graphics.DrawString(str, font_y, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    End If

                    intX = intX + width

                End If

                If bas193 = "1" Then

                    ' close_lan "1" and "3" print ppu1, and "2" prints bill12. This is the same
                    ' choice the height estimate used, so the extra rows fit the printed name.
                    If close_lan = "1" Then

                        str = data_row21.Item("ppu1")

                    ElseIf close_lan = "2" Then

                        str = data_row21.Item("bill12")

                    ElseIf close_lan = "3" Then

                        str = data_row21.Item("ppu1")

                    End If

                    width = Val(bas206) + Val(bas215) + Val(bas214)

                    If bas204 = "1" Then

                        e.Graphics.DrawRectangle(pen_cell, New Rectangle(intX, intY, width, diff + result))

                    End If

                    If bas234 = "1" Then

                        e.Graphics.DrawString(str, font_z, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    Else

                        e.Graphics.DrawString(str, font_y, Brushes.Black, New RectangleF(intX, intY + 1, width, diff + result), sf_c)

                    End If

                    intX = intX + width

                End If

            Next

            ' The grid pen and the three table fonts are released once the loop has finished with
            ' them.
            If pen_cell IsNot Nothing Then pen_cell.Dispose()

            font_x.Dispose()

            font_y.Dispose()

            font_z.Dispose()

        Catch ex As Exception

            ' Any failure shows its message and stops drawing the rest of the page. This includes
            ' a missing column, or a DBNull field assigned to a String, which throws an invalid
            ' cast.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4638")

        End Try

    End Sub

End Class
