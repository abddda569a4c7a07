' Renders a single-page delivery-payment receipt in the PrintPage event of PrintDocument5, laid
' out in millimetres on a strip about 70 mm wide. The handler loads the bill2 rows for the current
' bill number, the ToolStripComboBox1 text and the user name, then draws every field from the
' first row. The drawing runs in this order: header text, order-number box, order-type icon, a
' customer block for delivery and phone orders, cashier and order-type line, an optional dine-in
' line, payment and date lines, a totals table, a driver line and footer lines. Fonts, sizes and
' widths come from shared bas-prefixed settings. A running vertical position is advanced after
' each block, so each later block stacks beneath the one before it.
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.CallType
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Globalization.CultureInfo
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.IO.File
Imports System.Security.Cryptography
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt in one pass and never sets e.HasMorePages, so the job ends after
    ''' this page. The vertical cursor is X_High through the header and X_Table_Row_Top from the
    ''' totals table on; from that point X_High is reused as a column width.
    ''' </summary>
    Private Sub PrintDocument5_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument5.PrintPage
        Try
            ' ffont holds the row height of the totals table in millimetres, and displayPosition
            ' later holds the x offset of the current table cell.
            Dim ffont As Integer
            Dim X_High As Integer
            Dim displayPosition As Integer
            Dim X_Left As Integer
            Dim X_Table_Row_Top As Integer

            ' MyStringFormat centres the value cells of the totals table and the driver line.
            Dim MyStringFormat As New Drawing.StringFormat
            MyStringFormat.Alignment = StringAlignment.Center

            Dim G1R As Graphics = e.Graphics         'Graphics Variable 
            ' Millimetre units make every coordinate, width and height below a length on paper.
            ' Font sizes stay in points because each Font is created with GraphicsUnit.Point.
            G1R.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            displayPosition = 1
            X_Left = 0
            ' CInt rounds a fractional setting, so "8.4" gives 8 mm rows. A non-numeric bas217
            ' throws and ends in the Catch before anything is drawn.
            ffont = CInt(bas217)

            ' Only rows with bill31 = 1 that match this bill number, the selected combo-box text
            ' and the current user name are read. All three values are passed as parameters, not
            ' joined into the SQL text.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 1 and bill40 = @bill40 and bname = @bname "
            data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
            ' If(..., "") puts an empty string in place of a variable that is Nothing, so each
            ' parameter receives a string value.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", If(ToolStripComboBox1.Text, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
            data_set21 = New System.Data.DataSet()
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last row, so it is -1 when nothing matched. kk21 + 1 is
            ' printed later as the item count.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If kk21 < 0 Then
                ' With no matching rows the handler returns before drawing, and the page prints
                ' blank.
                Exit Sub
            End If
            'headder1
            For ii = 0 To 0
                ' The loop runs once and leaves data_row21 on the first row. Every header and
                ' total field below is read from that row.
                data_row21 = data_set21.Tables(0).Rows(ii)
            Next

            ' X_High is the top of the next header block, and each block adds its own height after
            ' drawing.
            X_High = displayPosition
            ' The optional top line bas218 is drawn in a 70 x 10 mm box using font bas226 at size
            ' bas227, bold when bas228 is "1", and it takes 11 mm. When bas218 is empty the title
            ' starts at 1 mm.
            If bas218 <> "" Then
                Dim fontHeader1Title As New System.Drawing.Font(bas226, CSng(bas227), FontStyle.Bold, GraphicsUnit.Point)
                Dim font1Title As New System.Drawing.Font(bas226, CSng(bas227), FontStyle.Regular, GraphicsUnit.Point)
                Dim format1Title As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas228 = "1" Then
                    G1R.DrawString(bas218, fontHeader1Title, Brushes.Black, New RectangleF(2.5, X_High, 70, 10), format1Title)
                Else
                    G1R.DrawString(bas218, font1Title, Brushes.Black, New RectangleF(2.5, X_High, 70, 10), format1Title)
                End If
                X_High = X_High + 11
            End If

            ' The fixed title uses font bas229 at size bas230 and takes 7 mm.
            Dim fontHeaderTitle As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Bold, GraphicsUnit.Point)
            Dim formatTitle As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString("فاتورة استلام مبلغ التوصيل", fontHeaderTitle, Brushes.Black, New RectangleF(2.5, X_High, 70, 7), formatTitle)
            X_High = X_High + 7

            Dim string_order As String
            ' Val turns bill83 into a number before it becomes text, so "007" prints as 7 and a
            ' non-numeric value prints as 0.
            string_order = Val(data_row21.Item("bill83"))
            Dim string_packing As String
            string_packing = "Order  " & string_order & "   طلب"
            Dim fontHeaderOrder As New System.Drawing.Font("Arial", CSng(18), FontStyle.Bold, GraphicsUnit.Point)
            Dim formatOrder As New StringFormat With {.Alignment = StringAlignment.Center}
            ' The 65 x 8 mm frame is drawn first and the 18 pt order text on top of it; the block
            ' then takes 12 mm. Example: with bas218 set, X_High goes 1, 12, 19, so the box sits
            ' at 19 and the next block starts at 31.
            G1R.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, X_High, 65, 8))
            G1R.DrawString(string_packing, fontHeaderOrder, Brushes.Black, New RectangleF(2, X_High, 65, 10), formatOrder)
            X_High = X_High + 12

            ' Icons print only when bas583 is empty or "1". bill84 is compared with both the
            ' Arabic and the English label of each order type.
            If bas583 = "" Or bas583 = "1" Then
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                    G1R.DrawImage(PictureBox5.Image, 25, X_High, 21, 17)
                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                    G1R.DrawImage(PictureBox6.Image, 25, X_High, 21, 17)
                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                    G1R.DrawImage(PictureBox7.Image, 25, X_High, 21, 17)
                ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                    ' Dine-in orders pick their icon by bill95: PictureBox4 for the families
                    ' value, and PictureBox3 for the single value and for any other value.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                        G1R.DrawImage(PictureBox4.Image, 25, X_High, 21, 17)
                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                        G1R.DrawImage(PictureBox3.Image, 25, X_High, 21, 17)
                    Else
                        G1R.DrawImage(PictureBox3.Image, 25, X_High, 21, 17)
                    End If
                End If
            End If

            ' The 17 mm icon space is kept even when no icon was drawn, for example when bas583
            ' turns icons off or bill84 matches none of the four types.
            X_High = X_High + 17


            ' The phone, customer-name and address lines appear only for delivery and phone
            ' orders.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then
                string_packing = data_row21.Item("bill58") 'phone
                Dim fontHeader1business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format1business As New StringFormat With {.Alignment = StringAlignment.Center}
                ' Val drops leading zeros and then "0" is put in front, so both "0123" and "123"
                ' print as "0123".
                G1R.DrawString("0" & Val(string_packing), fontHeader1business, Brushes.Black, New RectangleF(0, X_High, 25, 8), format1business)
                string_packing = ":الجوال"
                Dim fontHeader13business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format13business As New StringFormat With {.Alignment = StringAlignment.Far}
                ' Each label is placed just to the right of its value so the pair reads right to
                ' left on a 6 mm line.
                G1R.DrawString(string_packing, fontHeader13business, Brushes.Black, New RectangleF(18, X_High, 15, 8), format13business)

                string_packing = data_row21.Item("bill59") 'client name
                Dim fontHeader14business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format14business As New StringFormat With {.Alignment = StringAlignment.Far}
                G1R.DrawString(string_packing, fontHeader14business, Brushes.Black, New RectangleF(30, X_High, 30, 8), format14business)
                string_packing = ":العميل"
                Dim fontHeader15business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format15business As New StringFormat With {.Alignment = StringAlignment.Far}
                G1R.DrawString(string_packing, fontHeader15business, Brushes.Black, New RectangleF(55, X_High, 15, 8), format15business)

                X_High = X_High + 6
                string_packing = data_row21.Item("bill92") 'client address
                Dim address_high As Integer
                ' Addresses longer than 70 characters get an 18 mm box instead of 12 mm so the
                ' wrapped text has room. X_High then advances by the same height, so the next line
                ' clears the address.
                If string_packing.Length > 70 Then
                    address_high = 18
                Else
                    address_high = 12
                End If
                Dim fontHeader16business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format16business As New StringFormat With {.Alignment = StringAlignment.Far}
                ' Far alignment right-aligns the address inside its 56 mm box, against the label
                ' that sits at 57 mm.
                G1R.DrawString(string_packing, fontHeader16business, Brushes.Black, New RectangleF(2, X_High, 56, address_high), format16business)
                string_packing = ":العنوان"
                Dim fontHeader17business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format17business As New StringFormat With {.Alignment = StringAlignment.Center}
                G1R.DrawString(string_packing, fontHeader17business, Brushes.Black, New RectangleF(57, X_High, 15, address_high), format17business)
                X_High = X_High + address_high

            End If

            ' The cashier line and the order-type line share one 6 mm line. The order type uses 12
            ' pt instead of 11 pt.
            string_packing = data_row21.Item("bname")
            Dim fontHeader18business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
            Dim format18business As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader18business, Brushes.Black, New RectangleF(0, X_High, 30, 6), format18business)
            string_packing = ":كاشير"
            Dim fontHeader19business As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
            Dim format19business As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader19business, Brushes.Black, New RectangleF(23, X_High, 15, 6), format19business)

            ' bill84 is printed as stored, so the order type appears in the language the bill was
            ' saved with.
            string_packing = data_row21.Item("bill84") 'order_type
            Dim fontHeader20business As New System.Drawing.Font("Arial", CSng(12), FontStyle.Bold, GraphicsUnit.Point)
            Dim format20business As New StringFormat With {.Alignment = StringAlignment.Far}
            G1R.DrawString(string_packing, fontHeader20business, Brushes.Black, New RectangleF(35, X_High, 16, 6), format20business)
            string_packing = ":نوع الطلب"
            Dim fontHeader21business As New System.Drawing.Font("Arial", CSng(12), FontStyle.Bold, GraphicsUnit.Point)
            Dim format21business As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader21business, Brushes.Black, New RectangleF(51, X_High, 20, 6), format21business)
            X_High = X_High + 6

            ' The table and section line is printed for the dine-in label, Arabic or English.
            If data_row21("bill84") = "محلي" Or data_row21("bill84") = "Dine in" Then

                ' Val prints the table number as a plain number; the section name from bill95
                ' follows on the same line.
                string_packing = Val(data_row21.Item("bill94")) 'table num
                Dim fontHeaderb As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim formatb As New StringFormat With {.Alignment = StringAlignment.Center}
                G1R.DrawString(string_packing, fontHeaderb, Brushes.Black, New RectangleF(0, X_High, 30, 6), formatb)
                string_packing = ":الطاولة"

                string_packing = ":الجلسة"
                Dim fontHeader15j As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format15j As New StringFormat With {.Alignment = StringAlignment.Center}
                G1R.DrawString(string_packing, fontHeader15j, Brushes.Black, New RectangleF(24, X_High, 15, 6), format15j)

                string_packing = data_row21.Item("bill95") 'table name
                Dim fontHeaderj As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim formatj As New StringFormat With {.Alignment = StringAlignment.Far}
                G1R.DrawString(string_packing, fontHeaderj, Brushes.Black, New RectangleF(35, X_High, 16, 6), formatj)
                string_packing = ":اسم القسم"
                Dim fontHeader11j As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
                Dim format11j As New StringFormat With {.Alignment = StringAlignment.Center}
                G1R.DrawString(string_packing, fontHeader11j, Brushes.Black, New RectangleF(50, X_High, 20, 6), format11j)
                ' The dine-in line takes 8 mm, where other header lines take 6 mm.
                X_High = X_High + 8
            End If

            ' Payment method and bill number share a line, and Val drops any leading zeros from
            ' bnumber.
            string_packing = data_row21.Item("payway") 'كاش
            Dim fontHeader18 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format18 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader18, Brushes.Black, New RectangleF(5, X_High, 15, 6), format18)
            string_packing = ":الدفع"
            Dim fontHeader19 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format19 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader19, Brushes.Black, New RectangleF(20, X_High, 10, 6), format19)

            string_packing = Val(data_row21.Item("bnumber")) 'bill_num
            Dim fontHeader5 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format5 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader5, Brushes.Black, New RectangleF(35, X_High, 20, 6), format5)
            string_packing = ":رقم الفاتورة"
            Dim fontHeader6 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format6 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader6, Brushes.Black, New RectangleF(51, X_High, 21, 6), format6)
            X_High = X_High + 6

            ' Time, date and item count share the last header line. The count is the number of
            ' matched bill2 rows, kk21 + 1.
            string_packing = data_row21.Item("bill4") 'time
            Dim fontHeader7 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format7 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader7, Brushes.Black, New RectangleF(0.5, X_High, 12, 6), format7)

            string_packing = data_row21.Item("bdate") 'date
            Dim fontHeader77 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format77 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader77, Brushes.Black, New RectangleF(12.5, X_High, 23, 6), format77)
            string_packing = ":التاريخ"
            Dim fontHeader8 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim format8 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader8, Brushes.Black, New RectangleF(33.5, X_High, 11, 6), format8)


            string_packing = kk21 + 1  'items_count
            Dim fontHeader82 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
            Dim format82 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader82, Brushes.Black, New RectangleF(45, X_High, 10, 6), format82)
            string_packing = ":عدد المواد"
            Dim fontHeader9 As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
            Dim format9 As New StringFormat With {.Alignment = StringAlignment.Center}
            G1R.DrawString(string_packing, fontHeader9, Brushes.Black, New RectangleF(54, X_High, 17, 6), format9)
            X_High = X_High + 6


            Dim drawFontTitle As New System.Drawing.Font(bas232, CSng(bas233), FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim drawFont As New System.Drawing.Font(bas232, CSng(bas233), FontStyle.Regular, GraphicsUnit.Point)
            Dim drawFontTotal As New System.Drawing.Font(bas232, CSng(bas233), FontStyle.Bold, GraphicsUnit.Point)

            Dim drawFormat As New Drawing.StringFormat
            drawFormat.Alignment = StringAlignment.Center

            ' Ordinary rows use printFont. The invoice-balance row and the remaining row use the
            ' bold printTotalFont.
            Dim printFont As New System.Drawing.Font("Arial", CSng(11), FontStyle.Regular, GraphicsUnit.Point)
            Dim printTotalFont As New System.Drawing.Font("Arial", CSng(11), FontStyle.Bold, GraphicsUnit.Point)
            ' drawFormat7 aligns each label to the near edge of its cell, while the values are
            ' centred.
            Dim drawFormat7 As New StringFormat With {.Alignment = StringAlignment.Near}

            ' The table starts where the header ended. From here X_Table_Row_Top is the vertical
            ' cursor and displayPosition steps across the columns from X_Left.
            X_Table_Row_Top = X_High
            displayPosition = X_Left

            ' The subtotal and fixed-discount rows print only when ppu5 is non-zero.
            If data_row21.Item("ppu5") <> 0 Then

                ' The first extra row shows bill1 minus bill3 beside the total label; with bill1
                ' 100 and bill3 15 it prints 85.
                string_packing = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                ' Each row has a value cell Val(bas215) + Val(bas212) wide starting at x 0, and a
                ' label cell filling the rest of 70 mm. With 20 and 5 the value cell spans 0–25 mm
                ' and the label cell 25–70 mm; with both settings empty the value cell is 0 wide.
                X_High = CInt(Val(bas215) + Val(bas212))
                ' Cell borders are drawn only when bas204 is "1", using pen width bas239. The text
                ' is set 1 mm below the cell top in every case.
                If bas204 = "1" Then
                    G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
                End If
                G1R.DrawString(string_packing, printFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), MyStringFormat)

                displayPosition = displayPosition + X_High
                string_packing = "المجمــــوع"
                X_High = 70 - X_High
                If bas204 = "1" Then
                    G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
                End If
                G1R.DrawString(string_packing, printFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), drawFormat7)
                ' After each row the x offset returns to the left edge and the row top moves down
                ' by ffont.
                displayPosition = X_Left
                X_Table_Row_Top = X_Table_Row_Top + ffont

                ' The second extra row prints ppu5 itself beside the fixed-discount label.
                string_packing = data_row21.Item("ppu5")
                X_High = CInt(Val(bas215) + Val(bas212))
                If bas204 = "1" Then
                    G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
                End If
                G1R.DrawString(string_packing, printFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), MyStringFormat)

                displayPosition = displayPosition + X_High
                string_packing = "خصم مقطوع"
                X_High = 70 - X_High
                If bas204 = "1" Then
                    G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
                End If
                G1R.DrawString(string_packing, printFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), drawFormat7)
                displayPosition = X_Left
                X_Table_Row_Top = X_Table_Row_Top + ffont

            End If


            ' The invoice-balance row always prints and shows price in bold.
            string_packing = data_row21.Item("price")
            X_High = CInt(Val(bas215) + Val(bas212))
            If bas204 = "1" Then
                G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
            End If
            G1R.DrawString(string_packing, printTotalFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), MyStringFormat)

            displayPosition = displayPosition + X_High
            string_packing = "رصيد الفاتورة"
            X_High = 70 - X_High
            If bas204 = "1" Then
                G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
            End If
            G1R.DrawString(string_packing, printTotalFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), drawFormat7)
            displayPosition = X_Left
            X_Table_Row_Top = X_Table_Row_Top + ffont

            ' bill32 is printed beside the paid label in the regular font.
            string_packing = data_row21.Item("bill32")
            X_High = CInt(Val(bas215) + Val(bas212))
            If bas204 = "1" Then
                G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
            End If
            G1R.DrawString(string_packing, printFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), MyStringFormat)

            displayPosition = displayPosition + X_High
            string_packing = "المــدفــوع"
            X_High = 70 - X_High
            If bas204 = "1" Then
                G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
            End If
            G1R.DrawString(string_packing, printFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), drawFormat7)
            displayPosition = X_Left
            X_Table_Row_Top = X_Table_Row_Top + ffont

            ' bill33 is printed in bold beside the remaining label.
            string_packing = data_row21.Item("bill33")
            X_High = CInt(Val(bas215) + Val(bas212))
            If bas204 = "1" Then
                G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
            End If
            G1R.DrawString(string_packing, printTotalFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), MyStringFormat)

            displayPosition = displayPosition + X_High
            string_packing = "البــــاقـي"
            X_High = 70 - X_High
            If bas204 = "1" Then
                G1R.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(displayPosition, X_Table_Row_Top, X_High, ffont))
            End If
            G1R.DrawString(string_packing, printTotalFont, Brushes.Black, New RectangleF(displayPosition, X_Table_Row_Top + 1, X_High, ffont), drawFormat7)
            displayPosition = X_Left
            ' A 20 mm gap, instead of one row height, leaves space before the driver line.
            X_Table_Row_Top = X_Table_Row_Top + 20


            ' The driver name is a dotted blank to be filled in by hand, followed by 10 mm of
            ' space.
            G1R.DrawString("..........................................:اسم السائق", printTotalFont, Brushes.Black, New RectangleF(2, X_Table_Row_Top, 70, 7), MyStringFormat)
            X_Table_Row_Top = X_Table_Row_Top + 10

            ' Up to four footer lines, bas222 to bas225, follow. Each prints only when non-empty
            ' and takes 7 mm, using font bas235 at size bas236, bold when bas237 is "1". An empty
            ' line leaves no gap.
            If bas222 <> "" Then
                Dim drawFontTitle5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim drawFont5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)
                Dim drawFormat5 As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    G1R.DrawString(bas222, drawFontTitle5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                Else
                    G1R.DrawString(bas222, drawFont5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                End If
                X_Table_Row_Top = X_Table_Row_Top + 7
            End If
            If bas223 <> "" Then
                Dim drawFontTitle5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim drawFont5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)
                Dim drawFormat5 As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    G1R.DrawString(bas223, drawFontTitle5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                Else
                    G1R.DrawString(bas223, drawFont5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                End If
                X_Table_Row_Top = X_Table_Row_Top + 7
            End If
            If bas224 <> "" Then
                Dim drawFontTitle5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim drawFont5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)
                Dim drawFormat5 As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    G1R.DrawString(bas224, drawFontTitle5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                Else
                    G1R.DrawString(bas224, drawFont5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                End If
                X_Table_Row_Top = X_Table_Row_Top + 7
            End If
            If bas225 <> "" Then
                Dim drawFontTitle5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim drawFont5 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)
                Dim drawFormat5 As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    G1R.DrawString(bas225, drawFontTitle5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                Else
                    G1R.DrawString(bas225, drawFont5, Brushes.Black, New RectangleF(0.5, X_Table_Row_Top, 70, 7), drawFormat5)
                End If
                X_Table_Row_Top = X_Table_Row_Top + 7
            End If

        Catch ex As Exception
            ' On any exception, the message is shown in a box with a fixed caption. Drawing stops
            ' at the failing step, and whatever was drawn before it still prints.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4708")
        End Try
    End Sub

End Class
