' Prints a one-page receipt for the delivery amount of the current bill. It queries the bill2
' table and draws each field straight onto the printer page. The PrintPage handler reads the
' matching rows, takes header values from the first row and takes the item count from the number
' of rows. Text is laid out from top to bottom, and a running Y offset in millimetres marks the
' next free line. Fonts, header and footer text and column widths come from shared bas-prefixed
' settings, while the form's picture boxes and toolbar combo box supply the order-type icons and
' one query filter, so all of these must be set before printing starts.
Imports QRCoder
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Imaging
Imports System.Management
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports System.Net.Mail

Partial Public Class Form67
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the whole receipt in one pass. e.HasMorePages is never set, so the print job ends
    ''' after this page however long the content is. Any exception stops drawing at the point
    ''' reached and is shown in a message box rather than passed back to the print loop.
    ''' </summary>
    Private Sub PrintDocument9_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument9.PrintPage
        Try
            Dim sf As New StringFormat With {.Alignment = StringAlignment.Center}
            Dim g As Graphics = e.Graphics
            ' From here on, every position and size in RectangleF, Rectangle and DrawImage is in
            ' millimetres. Font sizes stay in points because each Font is created with
            ' GraphicsUnit.Point.
            g.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Dim X2 As Integer
            Dim X1 As Integer = 0
            Dim I1 As Integer = 1
            Dim TX2 As String
            Dim RH As Integer
            Dim TX1 As String
            Dim Y As Integer
            Dim TH2 As Integer
            ' RH is the height in millimetres of each totals row further down. It is read once
            ' here from the shared setting.
            RH = bas217

            ' Rows are limited to those with bill31 = 1 that match the current bill number, the
            ' value chosen in ToolStripComboBox1 and the current user name. The count of these
            ' rows is printed later as the number of items.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 1 and bill40 = @bill40 and bname = @bname "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            ' If() replaces Nothing with an empty string so each parameter has a value. A missing
            ' bill number or user name then simply matches no rows.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' kk21 is the last row index, so it is -1 when the query returns nothing. In that case
            ' the handler leaves before drawing anything and the page comes out blank.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If kk21 < 0 Then
                Exit Sub
            End If
            ' Only the first row supplies the order, customer, payment and total fields. The
            ' remaining rows are counted but never read.
            data_row21 = data_set21.Tables(0).Rows(0)

            Y = I1

            ' The optional header line is drawn only when its text is set. bas228 = "1" selects
            ' the bold font, and the 11 mm step leaves room for the 10 mm text box.
            If bas218 <> "" Then
                Dim Font20 As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim Font21 As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim SF2 As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas228 = "1" Then
                    g.DrawString(bas218, Font20, Brushes.Black, New RectangleF(2.5, Y, 70, 10), SF2)
                Else
                    g.DrawString(bas218, Font21, Brushes.Black, New RectangleF(2.5, Y, 70, 10), SF2)
                End If

                Y = Y + 11
            End If

            Dim Font1 As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
            Dim SF1 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString("فاتورة استلام مبلغ التوصيل", Font1, Brushes.Black, New RectangleF(2.5, Y, 70, 7), SF1)
            Y = Y + 7

            ' Val turns the stored order number into a number, so non-numeric text becomes 0 and
            ' leading zeros are dropped before the number is printed in the boxed order line.
            TX1 = Val(data_row21.Item("bill83"))
            TX2 = "Order  " + TX1 + "   " + "طلب"

            Dim Font15 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point) 'Order num
            Dim SF20 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' The frame is 8 mm tall and the text box is 10 mm. Y then moves down 12 mm, which
            ' leaves a gap before the icon area.
            g.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, Y, 65, 8))
            g.DrawString(TX2, Font15, Brushes.Black, New RectangleF(2, Y, 65, 10), SF20)
            Y = Y + 12

            ' An order-type icon is drawn when bas583 is empty or "1". Each order type is matched
            ' in both its Arabic and its English spelling.
            If bas583 = "" Or bas583 = "1" Then
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                    g.DrawImage(PictureBox5.Image, 25, Y, 21, 17)
                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                    g.DrawImage(PictureBox6.Image, 25, Y, 21, 17)
                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                    g.DrawImage(PictureBox7.Image, 25, Y, 21, 17)
                ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                    ' For dine-in orders the section in bill95 selects the icon. Any section other
                    ' than families uses the same picture as single.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                        g.DrawImage(PictureBox4.Image, 25, Y, 21, 17)
                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                        g.DrawImage(PictureBox3.Image, 25, Y, 21, 17)
                    Else
                        g.DrawImage(PictureBox3.Image, 25, Y, 21, 17)
                    End If
                End If
            End If

            ' The 17 mm icon space is skipped even when no icon was drawn. This keeps everything
            ' below in the same place whether icons are on or off.
            Y = Y + 17

            ' The phone, customer and address block is printed only for delivery and phone orders,
            ' in either language.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then
                TX1 = data_row21.Item("bill58")
                Dim Font21 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf21 As New StringFormat With {.Alignment = StringAlignment.Center}
                ' Val drops the leading zero and any non-digit characters, and then a single 0 is
                ' put back in front. For example, 0501234567 becomes 501234567 and prints as
                ' 0501234567.
                g.DrawString("0" & Val(TX1), Font21, Brushes.Black, New RectangleF(0, Y, 25, 8), sf21)
                TX1 = ":الجوال"
                Dim Font22 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf22 As New StringFormat With {.Alignment = StringAlignment.Far}
                g.DrawString(TX1, Font22, Brushes.Black, New RectangleF(18, Y, 15, 8), sf22)


                TX1 = data_row21.Item("bill59")
                Dim Font23 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf23 As New StringFormat With {.Alignment = StringAlignment.Far}
                g.DrawString(TX1, Font23, Brushes.Black, New RectangleF(30, Y, 30, 8), sf23)
                TX1 = ":العميل"
                Dim Font24 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf24 As New StringFormat With {.Alignment = StringAlignment.Far}
                g.DrawString(TX1, Font24, Brushes.Black, New RectangleF(55, Y, 15, 8), sf24)
                Y = Y + 6
                TX1 = data_row21.Item("bill92")
                Dim RH2 As Integer
                ' Addresses longer than 70 characters get an 18 mm box instead of a 12 mm one,
                ' giving wrapped text an extra line. Y then advances by the same height.
                If TX1.Length > 70 Then
                    RH2 = 18
                Else
                    RH2 = 12
                End If
                Dim Font25 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf25 As New StringFormat With {.Alignment = StringAlignment.Far}
                g.DrawString(TX1, Font25, Brushes.Black, New RectangleF(2, Y, 56, RH2), sf25)
                TX1 = ":العنوان"
                Dim Font26 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf26 As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(TX1, Font26, Brushes.Black, New RectangleF(57, Y, 15, RH2), sf26)
                Y = Y + RH2
            End If

            ' The cashier name and the order type share one 6 mm line, with the cashier on the
            ' left and the order type on the right.
            TX1 = data_row21.Item("bname")
            Dim Font30 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf30 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font30, Brushes.Black, New RectangleF(0, Y, 30, 6), sf30)
            TX1 = ":كاشير"
            Dim Font31 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf31 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font31, Brushes.Black, New RectangleF(23, Y, 15, 6), sf31)


            TX1 = data_row21.Item("bill84")
            Dim Font32 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf32 As New StringFormat With {.Alignment = StringAlignment.Far}
            g.DrawString(TX1, Font32, Brushes.Black, New RectangleF(35, Y, 16, 6), sf32)
            TX1 = ":نوع الطلب"
            Dim Font33 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf33 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font33, Brushes.Black, New RectangleF(51, Y, 20, 6), sf33)

            Y = Y + 6


            ' The table and section line is printed for the dine-in value, Arabic or English.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                ' The table number and section are printed only for dine-in orders. The extra 2 mm
                ' after this line separates it from the payment line.
                TX1 = Val(data_row21.Item("bill94"))
                Dim Font25 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point) 'Table num
                Dim sf25 As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(TX1, Font25, Brushes.Black, New RectangleF(0, Y, 30, 6), sf25)
                TX1 = ":الطاولة"
                TX1 = ":الجلسة"
                Dim Font26 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point) 'Table lable 
                Dim sf26 As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(TX1, Font26, Brushes.Black, New RectangleF(24, Y, 15, 6), sf26)


                TX1 = data_row21.Item("bill95")
                Dim Font27 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf27 As New StringFormat With {.Alignment = StringAlignment.Far}
                g.DrawString(TX1, Font27, Brushes.Black, New RectangleF(35, Y, 16, 6), sf27)
                TX1 = ":اسم القسم"
                Dim Font28 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf28 As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(TX1, Font28, Brushes.Black, New RectangleF(50, Y, 20, 6), sf28)
                Y = Y + 6 + 2
            End If

            TX1 = data_row21.Item("payway")
            Dim Font34 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf34 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font34, Brushes.Black, New RectangleF(5, Y, 15, 6), sf34)
            TX1 = ":الدفع"
            Dim Font35 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf35 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font35, Brushes.Black, New RectangleF(20, Y, 10, 6), sf35)

            ' As with the order number, Val removes leading zeros from the bill number before it
            ' is printed.
            TX1 = Val(data_row21.Item("bnumber"))
            Dim Font36 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf36 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font36, Brushes.Black, New RectangleF(35, Y, 20, 6), sf36)
            TX1 = ":رقم الفاتورة"
            Dim Font37 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf37 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font37, Brushes.Black, New RectangleF(51, Y, 21, 6), sf37)

            Y = Y + 6
            TX1 = data_row21.Item("bill4")
            Dim Font46 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf46 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font46, Brushes.Black, New RectangleF(0.5, Y, 12, 6), sf46)
            TX1 = data_row21.Item("bdate")
            Dim Font38 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point) 'Date and hour
            Dim sf38 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font38, Brushes.Black, New RectangleF(12.5, Y, 23, 6), sf38)
            TX1 = ":التاريخ"
            Dim Font39 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point) 'Date and hour
            Dim sf39 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font39, Brushes.Black, New RectangleF(33.5, Y, 11, 6), sf39)


            ' kk21 is the last row index, so adding 1 gives the number of matched rows. For
            ' example, 3 rows give kk21 = 2, and 3 is printed.
            TX1 = kk21 + 1
            Dim Font40 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf40 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font40, Brushes.Black, New RectangleF(45, Y, 10, 6), sf40)
            TX1 = ":عدد المواد"
            Dim Font41 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf41 As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawString(TX1, Font41, Brushes.Black, New RectangleF(54, Y, 17, 6), sf41)



            Y = Y + 6

            Dim FontY As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim FontYY As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim FontBold As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfc As New StringFormat
            sfc.Alignment = StringAlignment.Center

            Dim FontYes As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point) 'Total and Net
            Dim FontNo As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point) 'Total and Net
            Dim sfr As New StringFormat With {.Alignment = StringAlignment.Near}


            ' Each totals row has two cells across a 70 mm width: a value cell starting at X1 and
            ' a label cell that fills the rest. Both cells are RH tall and get a frame only when
            ' bas204 = "1", drawn with pen width bas239.
            X1 = 0
            ' The subtotal and flat-discount rows appear only when ppu5 is not zero.
            If data_row21.Item("ppu5") <> 0 Then
                ' The subtotal is bill1 minus bill3, each converted with Val. For example, bill1 =
                ' 50 and bill3 = 5 print 45.
                TX1 = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                ' The value cell width is the sum of two shared settings. With bas215 = 15 and
                ' bas212 = 10 it is 25 mm, and the label cell then starts at X1 = 25 and is 70 -
                ' 25 = 45 mm wide.
                TH2 = Val(bas215) + Val(bas212)


                If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
                g.DrawString(TX1, FontYes, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sf)
                X1 = X1 + TH2
                TX1 = "المجمــــوع"
                TH2 = 70 - TH2
                If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
                g.DrawString(TX1, FontYes, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sfr)
                ' X2 is never assigned and keeps its Integer default of 0, so this line moves X1
                ' back to the left edge for the next row.
                X1 = X2
                Y = Y + RH


                ' The flat discount is printed exactly as stored in ppu5, without Val conversion.
                TX1 = data_row21.Item("ppu5")
                TH2 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
                g.DrawString(TX1, FontYes, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sf)
                X1 = X1 + TH2
                TX1 = "خصم مقطوع"
                TH2 = 70 - TH2
                If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
                g.DrawString(TX1, FontYes, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sfr)
                X1 = X2
                Y = Y + RH

            End If

            ' The invoice balance and remaining rows use the bold FontNo, while the subtotal,
            ' discount and paid rows use the regular FontYes.
            TX1 = data_row21.Item("price")
            TH2 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
            g.DrawString(TX1, FontNo, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sf)
            X1 = X1 + TH2
            TX1 = "رصيد الفاتورة"
            TH2 = 70 - TH2
            If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
            g.DrawString(TX1, FontNo, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sfr)
            X1 = X2
            Y = Y + RH

            TX1 = data_row21.Item("bill32")
            TH2 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
            g.DrawString(TX1, FontYes, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sf)
            X1 = X1 + TH2
            TX1 = "المــدفــوع"
            TH2 = 70 - TH2
            If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
            g.DrawString(TX1, FontYes, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sfr)
            X1 = X2
            Y = Y + RH

            TX1 = data_row21.Item("bill33")
            TH2 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
            g.DrawString(TX1, FontNo, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sf)
            X1 = X1 + TH2
            TX1 = "البــــاقـي"
            TH2 = 70 - TH2
            If bas204 = "1" Then g.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(X1, Y, TH2, RH))
            g.DrawString(TX1, FontNo, Brushes.Black, New RectangleF(X1, Y + 1, TH2, RH), sfr)
            X1 = X2
            ' A 20 mm step after the last totals row leaves space before the line where the
            ' captain's name is written.
            Y = Y + 20


            ' The dotted line is a blank to be filled in by hand on paper. No bill data is printed
            ' on it.
            g.DrawString("..........................................:اسم الكابتن", FontNo, Brushes.Black, New RectangleF(2, Y, 70, 7), sf)
            Y = Y + 10


            ' Up to four footer lines are drawn in order, each only when its text is set, and
            ' empty lines take no space. All four share the font name bas235, the size bas236 and
            ' the bold switch bas237.
            If bas222 <> "" Then
                Dim Font_FB1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim Font_FB2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim SF_FB As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    g.DrawString(bas222, Font_FB1, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                Else
                    g.DrawString(bas222, Font_FB2, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                End If
                Y = Y + 7
            End If

            If bas223 <> "" Then
                Dim Font_FB1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim Font_FB2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim SF_FB As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    g.DrawString(bas223, Font_FB1, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                Else
                    g.DrawString(bas223, Font_FB2, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                End If
                Y = Y + 7
            End If

            If bas224 <> "" Then
                Dim Font_FB1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim Font_FB2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim SF_FB As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    g.DrawString(bas224, Font_FB1, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                Else
                    g.DrawString(bas224, Font_FB2, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                End If
                Y = Y + 7
            End If

            If bas225 <> "" Then
                Dim Font_FB1 As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim Font_FB2 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim SF_FB As New StringFormat With {.Alignment = StringAlignment.Center}
                If bas237 = "1" Then
                    g.DrawString(bas225, Font_FB1, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                Else
                    g.DrawString(bas225, Font_FB2, Brushes.Black, New RectangleF(0.5, Y, 70, 7), SF_FB)
                End If
                Y = Y + 7
            End If
        Catch ex As Exception
            ' The message box shows the exception text under a fixed title. Drawing stops where
            ' the error occurred, so the page prints with whatever was drawn before it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4708")
        End Try
    End Sub


End Class
