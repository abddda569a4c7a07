' Prints a bill receipt onto a narrow page measured in millimetres, using a PrintPage handler that
' does both the data fetch and the drawing. It loads the item rows of one bill from bill2 and
' takes the header and total fields from the last row. It then draws from the top down: an
' optional logo, up to four configured header lines, the boxed order number and an order-type
' icon, then customer, cashier, table, payment and date details. After that comes a table with one
' row per item, whose columns and widths are switched on and sized by the bas settings, then a
' totals block and up to four footer lines. A running vertical position is carried from section to
' section: xk for the header part, then y for the table, totals and footer. The query results are
' kept in the shared fields data_adapter21, data_set21, data_row21 and kk21.
Imports ZXing
Imports ZXing.Common
Imports System.IO.Ports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the single receipt page. e.HasMorePages is never set, so the print job ends after this
    ''' page whatever its length. Every position and width below is in millimetres. The item table
    ''' starts at mycolumn and the header starts myrow millimetres from the top.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Try
            ' x and y are the top-left corner of the table cell being drawn. w is the extra height
            ' a row needs when its item name wraps onto more than one line.
            Dim myrow, mycolumn As Integer
            Dim x, y, w As Integer
            ' This centred format is used for the amount cells of the totals block. The captions
            ' there use format23, which is near-aligned.
            Dim format As New StringFormat()
            format.Alignment = StringAlignment.Center
            Dim graph As Graphics = e.Graphics
            ' With millimetre units, the configured widths (bas205 to bas216), the row height
            ' bas217 and the pen widths are all read as millimetres. The fonts are created with
            ' GraphicsUnit.Point, so their sizes are not affected by this setting.
            graph.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Dim header1, header2 As String
            ' maximumx holds the width of the cell being drawn. xk is the header cursor and yint
            ' is the row height. hh is the total width of the enabled table columns; it is
            ' measured on the title row and reused by every totals row.
            Dim maximumx, xk, yint, hh As Integer
            ' M1 is the number of lines an item name is estimated to take. It is a Decimal so that
            ' Math.Ceiling can round it up.
            Dim M1 As Decimal
            myrow = 1
            mycolumn = 0
            ' bas217 sets the height of every title, item and totals row. Item rows whose names
            ' wrap get taller by w.
            yint = bas217
            ' Selects only the rows of this bill number, this ToolStripComboBox1 selection and
            ' this user where bill31 is 1. Every row returned becomes one item line of the table.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bname = @bname and bill31 = 1 "
            data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
            ' Prefixing "" turns the value into a string, so a Nothing value is sent as an empty
            ' string.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", "" & bill_num1)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", "" & user_name)
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last row returned. It becomes -1 when the query finds
            ' nothing.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            ' With no matching rows, the handler returns before drawing anything, so the page
            ' prints empty.
            If kk21 < 0 Then Exit Sub

            ' The header starts myrow (1 mm) below the top edge.
            xk = myrow
            '---------------------------------------------
            If logooo = 1 Then
                ' The logo is scaled into a 35 by 25 mm box at x 15. The cursor then moves 26 mm,
                ' which leaves a 1 mm gap below the image.
                graph.DrawImage(PictureBox8.Image, 15, xk, 35, 25)
                xk = xk + 26
            End If
            '--------------------------------------
            If bas218 <> "" Then
                ' The first header line uses its own font settings: name bas226 and size bas227 in
                ' points. bas228 equal to "1" selects the bold variant.
                Dim myfont18 As New System.Drawing.Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont18b As New System.Drawing.Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim format18 As New StringFormat()
                format18.Alignment = StringAlignment.Center
                If bas228 = "1" Then
                    ' The line is centred in a 70 mm wide box that starts 2.5 mm from the left.
                    ' This first box is 10 mm tall and the cursor moves 11 mm, one more than the
                    ' lines after it.
                    graph.DrawString(bas218, myfont18, Brushes.Black, New RectangleF(2.5, xk, 70, 10), format18)
                Else
                    graph.DrawString(bas218, myfont18b, Brushes.Black, New RectangleF(2.5, xk, 70, 10), format18)
                End If
                xk = xk + 11
            End If


            '----------
            If bas219 <> "" Then
                ' bas219, bas220 and bas221 share one font (bas229 at size bas230) and one bold
                ' switch (bas231). Each one is printed only when it is not empty, so empty lines
                ' take no vertical space.
                Dim myfont18 As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont18b As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim format18 As New StringFormat()
                format18.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    graph.DrawString(bas219, myfont18, Brushes.Black, New RectangleF(2.5, xk, 70, 7), format18)
                Else
                    graph.DrawString(bas219, myfont18b, Brushes.Black, New RectangleF(2.5, xk, 70, 7), format18)
                End If
                xk = xk + 7
            End If
            If bas220 <> "" Then
                Dim myfont18 As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont18b As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim format18 As New StringFormat()
                format18.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    graph.DrawString(bas220, myfont18, Brushes.Black, New RectangleF(2.5, xk, 70, 7), format18)
                Else
                    graph.DrawString(bas220, myfont18b, Brushes.Black, New RectangleF(2.5, xk, 70, 7), format18)
                End If
                xk = xk + 7
            End If
            If bas221 <> "" Then
                Dim myfont18 As New System.Drawing.Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont18b As New System.Drawing.Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim format18 As New StringFormat()
                format18.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    graph.DrawString(bas221, myfont18, Brushes.Black, New RectangleF(2.5, xk, 70, 7), format18)
                Else
                    graph.DrawString(bas221, myfont18b, Brushes.Black, New RectangleF(2.5, xk, 70, 7), format18)
                End If
                ' The last header line moves the cursor 10 mm instead of 7, which leaves a gap
                ' above the order-number box.
                xk = xk + 10
            End If
            '------------------
            header2 = ""
            ' The header fields are read from the last fetched row. The item loop later walks all
            ' the rows and ends on this same row again, which the totals block relies on.
            data_row21 = data_set21.Tables(0).Rows(kk21)


            ' Val converts the stored value to a number before it is turned into text, so leading
            ' zeros and any non-numeric tail are dropped. For example, "0012" becomes 12 and
            ' prints as "12".
            header1 = Val(data_row21.Item("bill83"))
            Dim myfont17 As New System.Drawing.Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim format17 As New StringFormat()
            format17.Alignment = StringAlignment.Center
            Dim pen11 As New System.Drawing.Pen(Color.Black, 0.25)
            ' The order number goes between the English word and the Arabic word. With header1
            ' "12" the text reads "Order  12   " followed by the Arabic caption.
            Dim str = "Order" + "  " + header1 + "   " + "طلب"
            ' A 65 by 8 mm outline is drawn around the order line with a 0.25 mm pen. The text is
            ' centred inside the same left edge and width.
            graph.DrawRectangle(pen11, New Rectangle(2, xk, 65, 8))
            graph.DrawString(str, myfont17, Brushes.Black, New RectangleF(2, xk, 65, 10), format17)
            xk = xk + 10
            ' The icon is shown only when bas583 is empty or "1". bill84 is compared against both
            ' an Arabic and an English spelling of each order type. An order type that matches
            ' neither spelling gets no icon.
            If bas583 = "" Or bas583 = "1" Then
                If (data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery") Then
                    graph.DrawImage(PictureBox5.Image, 25, xk, 21, 17)
                ElseIf (data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away") Then
                    graph.DrawImage(PictureBox6.Image, 25, xk, 21, 17)
                ElseIf (data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone") Then
                    graph.DrawImage(PictureBox7.Image, 25, xk, 21, 17)
                ElseIf (data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in") Then
                    ' For dine-in orders, bill95 picks the icon: the families value shows
                    ' PictureBox4 and any other value shows PictureBox3. The cursor still moves 17
                    ' mm after this block, whether or not an icon was drawn.
                    If (data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families") Then
                        graph.DrawImage(PictureBox4.Image, 25, xk, 21, 17)
                    ElseIf (data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single") Then
                        graph.DrawImage(PictureBox3.Image, 25, xk, 21, 17)
                    Else
                        graph.DrawImage(PictureBox3.Image, 25, xk, 21, 17)
                    End If

                End If
            End If

            '----------------------------
            xk = xk + 17
            ' bill58 is read as the phone number. When it is not empty, Val drops leading zeros
            ' and one "0" is put back in front. For example, "0501234567" gives 501234567, which
            ' prints as "0501234567", and a non-numeric value such as "abc" prints as "00".
            header2 = data_row21.Item("bill58")
            If header2 <> "" Then header2 = "0" & Val(header2)
            Dim myfont4 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format4 As New StringFormat()
            format4.Alignment = StringAlignment.Center
            ' In each pair on these lines the value sits to the left and its Arabic caption to the
            ' right, so the line reads right to left. The phone number is centred in 0 to 24 mm
            ' and its caption is right-aligned in 19 to 34 mm.
            graph.DrawString(header2, myfont4, Brushes.Black, New RectangleF(0, xk, 24, 8), format4)
            header2 = " : " + "الجوال"
            Dim myfont4b As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format4b As New StringFormat()
            format4b.Alignment = StringAlignment.Far
            graph.DrawString(header2, myfont4b, Brushes.Black, New RectangleF(19, xk, 15, 8), format4b)
            '------
            header2 = data_row21.Item("bill59")
            Dim myfont4c As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format4c As New StringFormat()
            format4c.Alignment = StringAlignment.Far
            graph.DrawString(header2, myfont4c, Brushes.Black, New RectangleF(30, xk, 30, 8), format4c)
            header2 = ":" + "العميل"
            Dim myfont4e As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format4e As New StringFormat()
            format4e.Alignment = StringAlignment.Far
            graph.DrawString(header2, myfont4e, Brushes.Black, New RectangleF(55, xk, 15, 8), format4e)
            xk = xk + 6
            Dim h3xok As Integer
            ' bill92 is the address. A text longer than 70 characters gets an 18 mm tall box
            ' instead of 12 mm, leaving room for more wrapped lines. The cursor then moves by the
            ' same height so the next line starts below the address.
            header2 = data_row21.Item("bill92")
            If header2.Length > 70 Then h3xok = 18 Else h3xok = 12
            Dim myfont4d As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format4d As New StringFormat()
            format4d.Alignment = StringAlignment.Far
            ' DrawString wraps the address inside the 56 mm wide box. Text that still does not fit
            ' in the box height is clipped, because the format does not set NoClip.
            graph.DrawString(header2, myfont4d, Brushes.Black, New RectangleF(2, xk, 56, h3xok), format4d)
            header2 = ":" + "العنوان"
            Dim myfont4f As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format4f As New StringFormat()
            format4f.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont4f, Brushes.Black, New RectangleF(57, xk, 15, h3xok), format4f)
            xk = xk + h3xok
            '------------------------
            header2 = data_row21.Item("bname")
            Dim myfont2 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format2 As New StringFormat()
            format2.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont2, Brushes.Black, New RectangleF(0, xk, 30, 6), format2)
            header2 = ":" + "كاشير"
            Dim myfont7 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format7 As New StringFormat()
            format7.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont7, Brushes.Black, New RectangleF(23, xk, 15, 6), format7)
            ' bill84 is printed exactly as stored, in whichever of the two languages it was saved.
            header2 = data_row21.Item("bill84")
            Dim myfont9 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format9 As New StringFormat()
            format9.Alignment = StringAlignment.Far
            graph.DrawString(header2, myfont9, Brushes.Black, New RectangleF(35, xk, 16, 6), format9)
            header2 = ":" + "نوع الطلب"
            Dim myfont51 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format51 As New StringFormat()
            format51.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont51, Brushes.Black, New RectangleF(51, xk, 20, 6), format51)

            xk = xk + 6
            ' Only dine-in orders get the table and section line, which moves the cursor 8 mm (6
            ' mm plus a 2 mm gap). For other order types this line is skipped and everything below
            ' moves up.
            If (data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in") Then
                ' Val removes leading zeros from bill94, so "05" prints as "5".
                header2 = Val(data_row21.Item("bill94"))
                Dim myfont20 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format20 As New StringFormat()
                format20.Alignment = StringAlignment.Center
                graph.DrawString(header2, myfont20, Brushes.Black, New RectangleF(0, xk, 30, 6), format20)
                header2 = ":" + "الطاولة"
                header2 = ":" + "الجلسة"
                Dim myfont201 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format201 As New StringFormat()
                format201.Alignment = StringAlignment.Center
                graph.DrawString(header2, myfont201, Brushes.Black, New RectangleF(24, xk, 15, 6), format201)
                header2 = data_row21.Item("bill95")
                Dim myfont202 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format202 As New StringFormat()
                format202.Alignment = StringAlignment.Far
                graph.DrawString(header2, myfont202, Brushes.Black, New RectangleF(35, xk, 16, 6), format202)
                header2 = ":" + "اسم القسم"
                Dim myfont203 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim format203 As New StringFormat()
                format203.Alignment = StringAlignment.Center
                graph.DrawString(header2, myfont203, Brushes.Black, New RectangleF(50, xk, 20, 6), format203)
                xk = xk + 6 + 2
            End If

            ' payway is the payment method. It shares one line with the bill number.
            header2 = data_row21.Item("payway")
            '------------
            Dim myfont22 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format22 As New StringFormat()
            format22.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont22, Brushes.Black, New RectangleF(5, xk, 15, 6), format22)
            header2 = ":" + "الدفع"
            Dim myfont21 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format21 As New StringFormat()
            format21.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont21, Brushes.Black, New RectangleF(20, xk, 10, 6), format21)
            ' The bill number also goes through Val. For example, "00045" prints as "45".
            header1 = Val(data_row21.Item("bnumber"))
            '-------------------
            Dim myfont20b As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format20b As New StringFormat()
            format20b.Alignment = StringAlignment.Center
            graph.DrawString(header1, myfont20b, Brushes.Black, New RectangleF(35, xk, 20, 6), format20b)
            header2 = ":" + "رقم الفاتورة"
            Dim myfont202b As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format202b As New StringFormat()
            format202b.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont202b, Brushes.Black, New RectangleF(51, xk, 21, 6), format202b)
            xk = xk + 6

            '----------------------
            header2 = data_row21.Item("bill4")
            ' bill4 fills a narrow 12 mm box at the far left. The date and its caption follow to
            ' its right on the same line.
            Dim myfont222 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format222 As New StringFormat()
            format222.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont222, Brushes.Black, New RectangleF(0.5, xk, 12, 6), format222)
            header2 = data_row21.Item("bdate")
            Dim myfont21b As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format21b As New StringFormat()
            format21b.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont21b, Brushes.Black, New RectangleF(12.5, xk, 23, 6), format21b)
            header2 = ":" + "التاريخ"
            Dim myfont21c As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim format21c As New StringFormat()
            format21c.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont21c, Brushes.Black, New RectangleF(33.5, xk, 11, 6), format21c)
            '---------------------
            header2 = kk21 + 1
            Dim myfont22b As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format22b As New StringFormat()
            format22b.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont22b, Brushes.Black, New RectangleF(45, xk, 10, 6), format22b)
            header2 = ":" + "عدد المواد"
            Dim myfont22c As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format22c As New StringFormat()
            format22c.Alignment = StringAlignment.Center
            graph.DrawString(header2, myfont22c, Brushes.Black, New RectangleF(54, xk, 17, 6), format22c)
            ' After this line, xk is the top edge of the item table.
            xk = xk + 6


            ' All three table fonts use name bas232 and size bas233. The bold underlined font is
            ' for title captions when cells have no border. The plain bold font is for bordered
            ' captions and for item values when bas234 is "1". The regular font is for item values
            ' otherwise.
            Dim myfont1 As New System.Drawing.Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim myfont1b As New System.Drawing.Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim myfont1c As New System.Drawing.Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim format1 As New StringFormat()
            format1.Alignment = StringAlignment.Center
            ' Each fetched row is drawn as one table line, from the first row to the last.
            For k = 0 To kk21
                data_row21 = data_set21.Tables(0).Rows(k)
                '----------------------------
                If k = 0 Then
                    y = xk
                    x = mycolumn
                Else
                    x = mycolumn
                    y = y + yint + w
                    w = 0
                End If
                ' The title row is drawn only once, just above the first item row.
                If k = 0 Then
                    '---------------------------title
                    '---   1
                    If bas203 = "1" Then
                        header2 = "صلاحية"
                        maximumx = bas216
                        ' When bas204 is "1", every cell gets a border drawn with a pen of width
                        ' bas239 (in millimetres) and a bold caption. Otherwise there is no border
                        ' and the caption is bold and underlined.
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            ' Drawing the text at y + 1 moves it 1 mm down from the top of the
                            ' cell.
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   2
                    If bas202 = "1" Then
                        header2 = "اجمالي"
                        maximumx = bas215
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   3
                    If bas201 = "1" Then
                        header2 = "افرادي"
                        maximumx = bas214
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   4
                    If bas200 = "1" Then
                        header2 = "خصم"
                        maximumx = bas213
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   5
                    If bas199 = "1" Then
                        header2 = "سعر"
                        maximumx = bas212
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   6
                    If bas198 = "1" Then
                        header2 = "وحدة"
                        maximumx = bas211
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   7
                    If bas197 = "1" Then
                        header2 = "كمية"
                        maximumx = bas210
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            header2 = "كمية"
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   8
                    If bas196 = "1" Then
                        ' The caption for this column comes from the setting bas182 instead of a
                        ' fixed word.
                        header2 = bas182
                        maximumx = bas209
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   9
                    If bas194 = "1" Then
                        ' The caption for this column comes from the setting bas180.
                        header2 = bas180
                        maximumx = bas207
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '   10
                    If bas193 = "1" Then
                        header2 = "اسم المادة"
                        maximumx = bas206
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    '    11
                    If bas192 = "1" Then
                        header2 = "الرمز"
                        maximumx = bas205
                        If bas204 = "1" Then
                            Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                            graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint))
                            graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        Else
                            graph.DrawString(header2, myfont1, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format1)
                        End If
                        x = x + maximumx
                    End If
                    ' y moves below the title row. hh becomes the sum of the enabled widths. For
                    ' example, columns 12, 10 and 30 mm wide give hh = 52, which the totals block
                    ' later uses as the full row width.
                    y = y + yint
                    hh = x - mycolumn
                    x = mycolumn
                End If
                '---------------------------------------
                Dim amal As Integer = CStr(If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))).Length
                ' Factor by table font size bas233: up to 9 gives 1.3, above 9 and below 10 gives
                ' 1.6, from 10 to below 12 gives 1.83, and 12 or more keeps the raw count.
                ' Assigning to the Integer rounds half to even, so 25 characters × 1.3 = 32.5
                ' becomes 32.
                If bas233 <= 9 Then
                    amal = amal * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    amal = amal * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    amal = amal * 1.83
                End If
                ' The scaled count is compared with bas206, the width of the name column, to
                ' decide whether the name wraps.
                Dim amal2 As Integer = amal
                If amal2 > bas206 Then
                    ' The lines needed are the scaled count divided by the name width, rounded up.
                    ' For example, amal2 = 32 and bas206 = 20 give 1.6, which becomes 2, so w =
                    ' yint × 2 − yint = yint; with yint 5 the row is 10 mm tall.
                    M1 = amal2 / bas206
                    M1 = Math.Ceiling(M1)
                    If M1 > 1 Then
                        w = (yint * M1 - yint)
                    Else
                        w = 0
                    End If
                Else
                    ' A name that fits in the column keeps the row at the plain height yint.
                    M1 = 1
                    w = 0
                End If


                ' Every enabled cell of the row is drawn with height yint + w, so all its cells
                ' grow together when the name wraps. A border is drawn only when bas204 is "1".
                ' The values are bold when bas234 is "1".
                If bas203 = "1" Then
                    ' v_end fills the first enabled column.
                    header2 = data_row21.Item("v_end")
                    maximumx = bas216
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                If bas202 = "1" Then
                    ' bill103 fills the column sized by bas215.
                    header2 = data_row21.Item("bill103")
                    maximumx = bas215
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If

                '   3
                If bas201 = "1" Then
                    ' sum3 fills the column sized by bas214.
                    header2 = data_row21.Item("sum3")
                    maximumx = bas214
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                '   4
                If bas200 = "1" Then
                    ' The discount column is sized by bas213.
                    header2 = data_row21.Item("discount")
                    maximumx = bas213
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                '   5
                If bas199 = "1" Then
                    ' ppu fills the column sized by bas212.
                    header2 = data_row21.Item("ppu")
                    maximumx = bas212
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                '   6
                If bas198 = "1" Then
                    ' The unit comes from bill27 when close_lan is "2", and from unite when it is
                    ' "1" or "3".
                    If close_lan = "1" Then
                        header2 = data_row21.Item("unite")
                    ElseIf close_lan = "2" Then
                        header2 = data_row21.Item("bill27")
                    ElseIf close_lan = "3" Then
                        header2 = data_row21.Item("unite")
                    End If
                    maximumx = bas211
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                '   7
                If bas197 = "1" Then
                    ' amo fills the column sized by bas210.
                    header2 = data_row21.Item("amo")
                    maximumx = bas210
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                '   8
                If bas196 = "1" Then
                    ' bill2 fills the column whose caption is bas182.
                    header2 = data_row21.Item("bill2")
                    maximumx = bas209
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
                '   10
                If bas193 = "1" Then
                    ' The item name comes from bill12 when close_lan is "2", and from ppu1 when it
                    ' is "1" or "3". For those values this is the same text whose length set w
                    ' above.
                    If close_lan = "1" Then
                        header2 = data_row21.Item("ppu1")
                    ElseIf close_lan = "2" Then
                        header2 = data_row21.Item("bill12")
                    ElseIf close_lan = "3" Then
                        header2 = data_row21.Item("ppu1")
                    End If
                    maximumx = bas206
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx

                End If
                '    11
                If bas192 = "1" Then
                    ' amo1 fills the last column, sized by bas205.
                    header2 = data_row21.Item("amo1")
                    maximumx = bas205
                    If bas204 = "1" Then
                        Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                        graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint + w))
                    End If
                    If bas234 = "1" Then
                        graph.DrawString(header2, myfont1c, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    Else
                        graph.DrawString(header2, myfont1b, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint + w), format1)
                    End If
                    x = x + maximumx
                End If
            Next
            ' After the loop, y moves below the last item row, including that row's wrap height,
            ' and x returns to the left edge. data_row21 now holds the last row again, so the
            ' totals below come from it.
            y = y + yint + w
            x = mycolumn

            '-------------------------
            Dim myfont23 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim myfont24 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim format23 As New StringFormat()
            format23.Alignment = StringAlignment.Near
            '----------------
            If (data_row21.Item("ppu5") <> 0) Then
                ' The difference is worked out on the Val of each column. For example, 100 minus
                ' 15 prints "85".
                header2 = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                maximumx = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                    graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
                End If
                graph.DrawString(header2, myfont23, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format) '--------الخط---------
                x = x + maximumx
                header2 = "المجمــــوع"
                ' The caption cell width is the table width minus the amount cell. The same
                ' subtraction is repeated on every totals row below.
                maximumx = hh - maximumx
                If bas204 = "1" Then
                    Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                    graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
                End If
                graph.DrawString(header2, myfont23, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format23) '--------الخط--------
                x = mycolumn
                y = y + yint
                '---------------------------------------
                header2 = data_row21.Item("ppu5")
                maximumx = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                    graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
                End If
                graph.DrawString(header2, myfont23, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format) '--------الخط---------
                x = x + maximumx
                header2 = "خصم مقطوع"
                maximumx = hh - maximumx
                If bas204 = "1" Then
                    Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                    graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
                End If
                graph.DrawString(header2, myfont23, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format23) '--------الخط--------
                x = mycolumn
                y = y + yint
            End If
            '------------------------------
            header2 = data_row21.Item("price")
            ' The price row is drawn with the bold font myfont24. The paid row below uses the
            ' regular font myfont23.
            maximumx = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
            End If
            graph.DrawString(header2, myfont24, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format) '--------الخط----------------
            x = x + maximumx


            header2 = "رصيد الفاتورة"
            maximumx = hh - maximumx
            If bas204 = "1" Then
                Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
            End If
            graph.DrawString(header2, myfont24, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format23) '--------الخط----------------
            x = mycolumn
            y = y + yint
            '--- المدفوع-----
            header2 = data_row21.Item("bill32")
            ' bill32 is shown with the caption of the paid row.
            maximumx = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
            End If
            graph.DrawString(header2, myfont23, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format) '--------الخط---------
            x = x + maximumx
            header2 = "المــدفــوع"
            maximumx = hh - maximumx
            If bas204 = "1" Then
                Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
            End If
            graph.DrawString(header2, myfont23, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format23) '--------الخط---------
            x = mycolumn
            y = y + yint
            '------رصيد العميل-----
            header2 = data_row21.Item("bill33")
            ' bill33 is the last amount row and is drawn in bold like the price row.
            maximumx = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
            End If
            graph.DrawString(header2, myfont24, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format)  '----------------
            x = x + maximumx
            header2 = "البــــاقـي"
            maximumx = hh - maximumx
            If bas204 = "1" Then
                Dim pen1 As New System.Drawing.Pen(Color.Black, bas239)
                graph.DrawRectangle(pen1, New Rectangle(x, y, maximumx, yint)) '------طار--
            End If
            graph.DrawString(header2, myfont24, Brushes.Black, New RectangleF(x, y + 1, maximumx, yint), format23) '--------------
            x = mycolumn
            y = y + yint
            ' Footer lines bas222 to bas225 share the font bas235 at size bas236. bas237 equal to
            ' "1" makes them bold. Each line is centred in a 70 mm box, empty ones are skipped,
            ' and each printed one moves y down 10 mm.
            If bas222 <> "" Then
                Dim myfont26 As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont26b As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format26 As New StringFormat()
                format26.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    graph.DrawString(bas222, myfont26, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)

                Else
                    graph.DrawString(bas222, myfont26b, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)
                End If
                y = y + 10
            End If
            '-------------------------------------
            If bas223 <> "" Then
                Dim myfont26 As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont26b As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format26 As New StringFormat()
                format26.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    graph.DrawString(bas223, myfont26, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)

                Else
                    graph.DrawString(bas223, myfont26b, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)
                End If
                y = y + 10
            End If
            '-------------------------------------
            If bas224 <> "" Then
                Dim myfont26 As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont26b As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format26 As New StringFormat()
                format26.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    graph.DrawString(bas224, myfont26, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)

                Else
                    graph.DrawString(bas224, myfont26b, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)
                End If
                y = y + 10
            End If
            '-------------------------------------
            If bas225 <> "" Then
                Dim myfont26 As New System.Drawing.Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont26b As New System.Drawing.Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim format26 As New StringFormat()
                format26.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    graph.DrawString(bas225, myfont26, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)

                Else
                    graph.DrawString(bas225, myfont26b, Brushes.Black, New RectangleF(0.5, y, 70, 7), format26)
                End If
                y = y + 10

            End If
            '--------------------------------------------------
        Catch ex As Exception
            ' Any error in the query or the drawing stops the page at that point and shows the
            ' message. Whatever was already drawn is still printed, because the handler returns
            ' normally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4638")
        End Try
    End Sub
End Class
