' Draws one printed order receipt, in millimetres, for the bill chosen by bill_num1, the
' ToolStripComboBox1 text and user_name. It loads the bill2 rows through the variables
' data_adapter21, data_set21, kk21 and data_row21, which are declared outside this method. A
' vertical cursor runs top to bottom through a header of logo and configured text lines, then
' order and customer details, an item table, a totals block, an image and footer lines. The
' bas-numbered settings decide which parts appear, their fonts and the table column widths. Header
' and total fields come from the last returned row, while the table walks every row.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the PrintPage event of PrintDocument11 and lays the whole receipt out on one page;
    ''' nothing here sets e.HasMorePages, so a long receipt is not continued on a second page. y11
    ''' is the running vertical position in millimetres, and each block adds its own height to it
    ''' after drawing, so the blocks must keep their current order. x1 is the horizontal cursor
    ''' inside the item table and the totals rows, reset to the left margin y1 at the start of every
    ''' row.
    ''' </summary>
    Private Sub PrintDocument11_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument11.PrintPage
        ' Every step below sits in one Try. The first failure, such as a database error, a missing
        ' column or a DBNull read into the String serv, stops drawing at that point and leaves the
        ' rest of the receipt blank.
        Try


            ' serv holds each text before it is drawn. Numbers assigned to it, such as Val
            ' results, become their plain text form, so Val("007") is drawn as 7.
            Dim serv As String
            ' x2 is the width of the cell being drawn. x3 is the total width of all enabled table
            ' columns; it is set only while the header row is drawn and is reused by every totals
            ' row.
            Dim x2, x3 As Integer
            ' Len1 and w1 hold the estimated width of the current item name, and xxa1 is the extra
            ' height that name needs beyond one line. Dim gives all three 0, so the first row
            ' starts with no extra height.
            Dim Len1, w1, xxa1 As Integer
            ' sf centres text and is used for the value cells of the totals rows.
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center
            Dim G As Graphics

            ' y1 is the left margin of the table and stays 0; every row and totals line resets x1
            ' to it.
            Dim y1 As Integer = 0
            G = e.Graphics
            ' With the page unit in millimetres, every coordinate and size below is in
            ' millimetres. Fonts are built with GraphicsUnit.Point, so their size does not follow
            ' the page unit.
            G.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Dim HHH As Integer
            ' HHH is the 1 mm top margin where the cursor starts.
            HHH = 1
            Dim y11, x1 As Integer

            Dim he1 As Integer

            y11 = 0


            x1 = 0

            ' he1 is the base line height in millimetres, taken from bas217. Each table header and
            ' item row is two he1 tall, plus any extra lines. CInt rounds a fractional setting and
            ' throws on non-numeric text, which lands in the Catch.
            he1 = CInt(bas217)


            ' Loads the rows of one bill: bill31 must equal 2, bnumber must match bill_num1,
            ' bill40 must match the current text of ToolStripComboBox1 and bname must match
            ' user_name. All three values are passed as parameters rather than joined into the SQL
            ' text.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 2 and bill40 = @bill40 and bname = @bname "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            ' Concatenating with "" turns a Nothing value into an empty string, so each parameter
            ' receives a String rather than Nothing.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last row, the row count minus one. It is both the loop
            ' bound of the item table and the row that the header and totals fields are read from.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            ' With no rows kk21 is -1, and the handler returns before drawing anything, so the
            ' page comes out empty.
            If kk21 < 0 Then
                Exit Sub
            End If

            y11 = HHH
            ' When logooo is 1, the PictureBox8 image is drawn 35 by 25 mm at 15 mm from the left.
            ' The cursor then moves 26 mm, which leaves a 1 mm gap.
            If logooo = 1 Then
                G.DrawImage(PictureBox8.Image, 15, y11, 35, 25)
                y11 = y11 + 26
            End If


            ' The first header line, bas218, uses font family bas226 at bas227 points and is bold
            ' only when bas228 is "1". It is centred in a 70 by 10 mm box starting 2.5 mm from the
            ' left. An empty setting skips both the line and its space.
            If bas218 <> "" Then
                Dim myfont As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)


                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas228 = "1" Then
                    G.DrawString(bas218, myfont, Brushes.Black, New RectangleF(2.5, y11, 70, 10), sfv)
                Else
                    G.DrawString(bas218, myfont1, Brushes.Black, New RectangleF(2.5, y11, 70, 10), sfv)
                End If
                ' Moves past the 10 mm box plus a 1 mm gap.
                y11 = y11 + 11
            End If

            ' Header lines bas219, bas220 and bas221 share font bas229 at bas230 points and the
            ' bold switch bas231. Each is centred in a 7 mm tall box and moves the cursor 7 mm,
            ' except the third, which moves it 10 mm before the order box.
            If bas219 <> "" Then
                Dim myfont As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)


                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas231 = "1" Then
                    G.DrawString(bas219, myfont, Brushes.Black, New RectangleF(2.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas219, myfont1, Brushes.Black, New RectangleF(2.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 7
            End If

            If bas220 <> "" Then
                Dim myfont As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)

                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas231 = "1" Then
                    G.DrawString(bas220, myfont, Brushes.Black, New RectangleF(2.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas220, myfont1, Brushes.Black, New RectangleF(2.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 7
            End If

            If bas221 <> "" Then
                Dim myfont As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)

                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas231 = "1" Then
                    G.DrawString(bas221, myfont, Brushes.Black, New RectangleF(2.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas221, myfont1, Brushes.Black, New RectangleF(2.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 10

            End If
            ' From here on data_row21 is the last returned row. The order number, order type,
            ' customer, cashier, payment and date fields all come from it.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            ' Val reads only the leading number of bill83, so any text after the digits is dropped
            ' and an empty value prints 0.
            serv = Val(data_row21.Item("bill83"))
            serv = "Order  " & serv & "   طلب"
            Dim MyFont4 As New System.Drawing.Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)


            Dim sfv1 As New StringFormat
            sfv1.Alignment = StringAlignment.Center
            ' The border is 65 by 8 mm, while the centred 18-point text box is 65 by 10 mm; the
            ' cursor then moves 10 mm past both.
            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, 0.25), New Rectangle(2, y11, 65, 8))
            G.DrawString(serv, MyFont4, Brushes.Black, New RectangleF(2, y11, 65, 10), sfv1)
            y11 = y11 + 10

            ' The order-type icon is drawn when bas583 is empty or "1". bill84 is compared with
            ' both its Arabic and its English spelling, and the delivery, take-away and phone
            ' types pick PictureBox5, PictureBox6 and PictureBox7. Each icon is drawn 21 by 17 mm
            ' at 25 mm from the left.
            If bas583 = "" Or bas583 = "1" Then
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                    G.DrawImage(PictureBox5.Image, 25, y11, 21, 17)
                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                    G.DrawImage(PictureBox6.Image, 25, y11, 21, 17)
                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                    G.DrawImage(PictureBox7.Image, 25, y11, 21, 17)
                ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                    ' For dine-in orders the icon follows the section in bill95. The families
                    ' value picks PictureBox4, and the single value or any other text picks
                    ' PictureBox3.
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then


                        G.DrawImage(PictureBox4.Image, 25, y11, 21, 17)
                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then

                        G.DrawImage(PictureBox3.Image, 25, y11, 21, 17)
                    Else

                        G.DrawImage(PictureBox3.Image, 25, y11, 21, 17)
                    End If

                End If

                ' The 17 mm are added whenever this block runs, even when bill84 matched no type
                ' and no icon was drawn.
                y11 = y11 + 17
            End If

            ' Customer name, mobile and address are printed only for delivery and phone orders,
            ' whichever of the two languages bill84 is stored in.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then
                serv = "Customer:"
                Dim myFont10 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv2 As New StringFormat
                sfv2.Alignment = StringAlignment.Far

                ' Each of these lines has three cells: the English label right-aligned from -1 to
                ' 19 mm, the value centred from 20 to 60 mm, and the Arabic label left-aligned
                ' from 60 to 75 mm.
                G.DrawString(serv, myFont10, Brushes.Black, New RectangleF(-1, y11, 20, 8), sfv2)

                serv = data_row21.Item("bill59")

                Dim myFont101 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv21 As New StringFormat
                sfv21.Alignment = StringAlignment.Center

                G.DrawString(serv, myFont101, Brushes.Black, New RectangleF(20, y11, 40, 8), sfv21)

                serv = ":العميل"
                Dim myFont1022 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv22 As New StringFormat
                sfv22.Alignment = StringAlignment.Near

                G.DrawString(serv, myFont1022, Brushes.Black, New RectangleF(60, y11, 15, 8), sfv22)

                y11 = y11 + 6

                serv = "Mobile:"
                Dim myFont102 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv203 As New StringFormat
                sfv203.Alignment = StringAlignment.Far

                G.DrawString(serv, myFont102, Brushes.Black, New RectangleF(-1, y11, 20, 8), sfv203)

                serv = data_row21.Item("bill58")
                Dim myFont1023 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv23 As New StringFormat
                sfv23.Alignment = StringAlignment.Center

                ' Val drops leading zeros and anything after the digits, and a "0" is then put in
                ' front. A stored "0123" prints as 0123, "123" also prints as 0123, and an empty
                ' value prints as 00.
                G.DrawString("0" & Val(serv), myFont1023, Brushes.Black, New RectangleF(20, y11, 40, 8), sfv23)

                serv = ":الجوال"

                Dim myFont102222 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv233 As New StringFormat
                sfv233.Alignment = StringAlignment.Near

                G.DrawString(serv, myFont102222, Brushes.Black, New RectangleF(60, y11, 15, 8), sfv233)

                y11 = y11 + 6
                serv = data_row21.Item("bill92")

                ' Addresses longer than 70 characters get an 18 mm tall row instead of 12 mm, so
                ' the centred value has room to wrap inside its 40 mm cell. The same height is
                ' used for all three cells and for moving the cursor.
                Dim xzz1 As Integer
                If serv.Length > 70 Then
                    xzz1 = 18
                Else
                    xzz1 = 12
                End If

                serv = "Address:"
                Dim myFont1026 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv296 As New StringFormat
                sfv296.Alignment = StringAlignment.Far

                G.DrawString(serv, myFont1026, Brushes.Black, New RectangleF(-1, y11, 20, xzz1), sfv296)

                serv = data_row21.Item("bill92")
                Dim myFont10238 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv238 As New StringFormat
                sfv238.Alignment = StringAlignment.Center

                G.DrawString(serv, myFont10238, Brushes.Black, New RectangleF(20, y11, 40, xzz1), sfv238)

                serv = ":العنوان"
                Dim myFont1027 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv297 As New StringFormat
                sfv297.Alignment = StringAlignment.Near

                G.DrawString(serv, myFont1027, Brushes.Black, New RectangleF(60, y11, 15, xzz1), sfv297)

                y11 = y11 + xzz1
            End If

            ' The cashier line shows bname and the order type from bill84, each with its Arabic
            ' label, on one 6 mm line at fixed x positions.
            serv = data_row21.Item("bname")
            Dim myFont1024 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv2222 As New StringFormat
            sfv2222.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1024, Brushes.Black, New RectangleF(0, y11, 30, 6), sfv2222)


            serv = ":كاشير"
            Dim myFont10247 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv2224 As New StringFormat
            sfv2224.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont10247, Brushes.Black, New RectangleF(23, y11, 15, 6), sfv2224)

            serv = data_row21.Item("bill84")


            Dim myFont1021 As New System.Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv231 As New StringFormat
            sfv231.Alignment = StringAlignment.Far

            ' The order type is right-aligned in a 16 mm cell ending at 51 mm, where its Arabic
            ' label begins.
            G.DrawString(serv, myFont1021, Brushes.Black, New RectangleF(35, y11, 16, 6), sfv231)

            serv = ":نوع الطلب"
            Dim myFont101201 As New System.Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv20241 As New StringFormat
            sfv20241.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont101201, Brushes.Black, New RectangleF(51, y11, 20, 6), sfv20241)

            y11 = y11 + 6
            ' The table and section line is printed only when bill84 holds the dine-in value,
            ' stored with either the Arabic or the English name.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                ' The table number comes from bill94 through Val, so only its leading number is
                ' printed. The section name comes from bill95 and is drawn unchanged.
                serv = Val(data_row21.Item("bill94"))
                Dim myFont1025 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv2225 As New StringFormat
                sfv2225.Alignment = StringAlignment.Center

                G.DrawString(serv, myFont1025, Brushes.Black, New RectangleF(0, y11, 30, 6), sfv2225)


                serv = ":الطاولة"
                serv = ":الجلسة"
                Dim myFont10248 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv2226 As New StringFormat
                sfv2226.Alignment = StringAlignment.Center

                G.DrawString(serv, myFont10248, Brushes.Black, New RectangleF(24, y11, 15, 6), sfv2226)

                serv = data_row21.Item("bill95")


                Dim myFont1028 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv232 As New StringFormat
                sfv232.Alignment = StringAlignment.Far

                G.DrawString(serv, myFont1028, Brushes.Black, New RectangleF(35, y11, 16, 6), sfv232)

                serv = ":اسم القسم"
                Dim myFont101202 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfv20242 As New StringFormat
                sfv20242.Alignment = StringAlignment.Center

                G.DrawString(serv, myFont101202, Brushes.Black, New RectangleF(50, y11, 20, 6), sfv20242)

                ' The dine-in block takes 8 mm in total: the 6 mm line plus a 2 mm gap.
                y11 = y11 + 6
                y11 = y11 + 2
            End If


            ' Payment way and bill number share one 6 mm line. The bill number passes through Val,
            ' so leading zeros are not printed.
            serv = data_row21.Item("payway")


            Dim myFont1022052 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv204052 As New StringFormat
            sfv204052.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022052, Brushes.Black, New RectangleF(5, y11, 15, 6), sfv204052)

            serv = ":الدفع"
            Dim myFont1022051 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv204051 As New StringFormat
            sfv204051.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022051, Brushes.Black, New RectangleF(20, y11, 10, 6), sfv204051)

            serv = Val(data_row21.Item("bnumber"))
            Dim myFont1022050 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv204063 As New StringFormat
            sfv204063.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022050, Brushes.Black, New RectangleF(30, y11, 20, 6), sfv204063)

            serv = ":رقم الفاتورة"
            Dim myFont1022060 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv204070 As New StringFormat
            sfv204070.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022060, Brushes.Black, New RectangleF(51, y11, 21, 6), sfv204070)

            y11 = y11 + 6


            ' The next line carries bill4, the bill date bdate and the number of items. These
            ' values are drawn as stored, with no date formatting.
            serv = data_row21.Item("bill4")


            Dim myFont102205 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv20405 As New StringFormat
            sfv20405.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont102205, Brushes.Black, New RectangleF(0.5, y11, 12, 6), sfv20405)

            serv = data_row21.Item("bdate")
            Dim myFont1022050x As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv204063x As New StringFormat
            sfv204063x.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022050x, Brushes.Black, New RectangleF(12.5, y11, 23, 6), sfv204063x)

            serv = ":التاريخ"
            Dim myFont1022060x As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfv204070x As New StringFormat
            sfv204070x.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022060x, Brushes.Black, New RectangleF(33.5, y11, 11, 6), sfv204070x)


            ' The item count is kk21 + 1, which is the number of rows returned, not a sum of
            ' quantities.
            serv = kk21 + 1
            Dim myFont1022052a As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv204052a As New StringFormat
            sfv204052a.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022052a, Brushes.Black, New RectangleF(45, y11, 10, 6), sfv204052a)

            serv = ":عدد المواد"
            Dim myFont1022051a As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv204051a As New StringFormat
            sfv204051a.Alignment = StringAlignment.Center

            G.DrawString(serv, myFont1022051a, Brushes.Black, New RectangleF(54, y11, 17, 6), sfv204051a)

            y11 = y11 + 6


            ' All table text uses family bas232 at bas233 points. The bold underlined font is for
            ' single-language header labels, the regular font is for item values, and the bold
            ' font is for boxed bilingual header labels and for item values when bas234 is "1".
            Dim myFont1022220 As New System.Drawing.Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

            Dim myFont1022220A As New System.Drawing.Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)

            Dim myFont1022220AA As New System.Drawing.Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv2040636 As New StringFormat
            sfv2040636.Alignment = StringAlignment.Center

            ' Makes one pass per returned row, in the order the query returned them. The first
            ' pass draws the header row before the first item.
            For dd As Integer = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(dd)

                ' Places each item vertically. Row 0 sits right under the header, and each later
                ' row first moves past the previous row's height of two he1 plus that row's xxa1.
                ' For example, with he1 = 4 and a previous xxa1 of 4, the cursor moves 12 mm. xxa1
                ' is then cleared before the new row's value is computed.
                If dd = 0 Then
                    y11 = y11

                    x1 = y1
                Else
                    x1 = y1
                    y11 = y11 + (he1 + he1) + xxa1
                    xxa1 = 0
                End If

                ' The header row draws each enabled column left to right in a fixed order:
                ' Validity, Total, Price, Dis, Price, Unit, Qu, the bas182 and bas180 columns,
                ' Item Name and Code. A flag from bas192 to bas203 equal to "1" turns its column
                ' on, and its width comes from the matching setting from bas205 to bas216. The
                ' item rows use the same order and widths, so header and cells line up only while
                ' both keep it.
                If dd = 0 Then


                    ' When bas204 is "1", the column gets a black border of pen width bas239 and,
                    ' for most columns, a two-line bold label with Arabic above English. Otherwise
                    ' it gets one label chosen by close_lan, Arabic for "1" and "3" and English
                    ' for "2", in the underlined font and without a border.
                    If bas203 = "1" Then

                        If close_lan = "1" Then
                            serv = "صلاحية"
                        ElseIf close_lan = "2" Then
                            serv = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            serv = "صلاحية"
                        End If

                        x2 = CInt(bas216)
                        If bas204 = "1" Then
                            ' The Validity, Unit, bas182, bas180 and Code headers use a border
                            ' only one he1 tall and a single label. The other headers use a border
                            ' two he1 tall.
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1))
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2

                    End If

                    If bas202 = "1" Then

                        x2 = CInt(bas215)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 * 2))
                            serv = "اجمالي"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)

                            serv = "ٍTotal"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, (y11 + 1 + he1), x2, he1), sfv2040636)
                        Else
                            serv = "اجمالي"
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)

                        End If

                        x1 = x1 + x2

                    End If

                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            serv = "افرادي"
                        ElseIf close_lan = "2" Then
                            serv = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            serv = "افرادي"
                        End If
                        x2 = CInt(bas214)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 * 2))
                            serv = "افرادي"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)

                            serv = "ٍPrice"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, (y11 + 1 + he1), x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2

                    End If

                    If bas200 = "1" Then

                        If close_lan = "1" Then
                            serv = "خصم"
                        ElseIf close_lan = "2" Then
                            serv = "ٍDis"
                        ElseIf close_lan = "3" Then
                            serv = "خصم"
                        End If
                        x2 = CInt(bas213)

                        If bas204 = "1" Then

                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                            serv = "خصم"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                            serv = "ٍDis"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, (y11 + 1 + he1), x2, he1), sfv2040636)
                        Else

                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If


                        x1 = x1 + x2
                    End If

                    If bas199 = "1" Then

                        If close_lan = "1" Then
                            serv = "سعر"
                        ElseIf close_lan = "2" Then
                            serv = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            serv = "سعر"
                        End If
                        x2 = CInt(bas212)

                        If bas204 = "1" Then

                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                            serv = "سعر"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)

                            serv = "ٍPrice"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, (y11 + 1 + he1), x2, he1), sfv2040636)
                        Else

                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2
                    End If
                    If bas198 = "1" Then

                        If close_lan = "1" Then
                            serv = "وحدة"
                        ElseIf close_lan = "2" Then
                            serv = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            serv = "وحدة"
                        End If
                        x2 = CInt(bas211)


                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1))
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2

                    End If


                    If bas197 = "1" Then

                        If close_lan = "1" Then
                            serv = "كمية"
                        ElseIf close_lan = "2" Then
                            serv = "ٍQu"
                        ElseIf close_lan = "3" Then
                            serv = "كمية"
                        End If
                        x2 = CInt(bas210)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                            serv = "كمية"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)

                            serv = "ٍQu"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, (y11 + 1 + he1), x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2
                    End If
                    If bas196 = "1" Then

                        serv = bas182
                        x2 = CInt(bas209)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1))
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2
                    End If


                    If bas194 = "1" Then

                        serv = bas180
                        x2 = CInt(bas207)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1))
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2
                    End If

                    If bas193 = "1" Then

                        If close_lan = "1" Then
                            serv = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            serv = "Item Name"
                        ElseIf close_lan = "3" Then
                            serv = "اسم المادة"
                        End If
                        x2 = CInt(bas206)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                            serv = "اسم المادة"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)

                            serv = "Item Name"
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, (y11 + 1 + he1), x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2
                    End If
                    If bas192 = "1" Then

                        If close_lan = "1" Then
                            serv = "الرمز"
                        ElseIf close_lan = "2" Then
                            serv = "Code"
                        ElseIf close_lan = "3" Then
                            serv = "الرمز"
                        End If
                        x2 = CInt(bas205)

                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1))
                            G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        Else
                            G.DrawString(serv, myFont1022220, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv2040636)
                        End If

                        x1 = x1 + x2
                    End If

                    ' The header is always two he1 tall, whatever columns are on, so the first
                    ' item row starts right below it.
                    y11 = y11 + (he1 + he1)
                    ' x3 is the summed width of the enabled columns; for example, three columns of
                    ' 10, 12 and 48 mm give 70 mm. Every totals row splits this same width.
                    x3 = x1 - y1
                    x1 = y1
                End If


                ' The item name width is estimated from the character count of ppu1 rather than
                ' measured with the font.
                Len1 = CStr(data_row21.Item("ppu1")).ToString.Length

                ' The character count is scaled by a factor that depends on the table font size
                ' bas233. A size of 9 or less uses 1.3, above 9 and below 10 uses 1.6, and from 10
                ' to below 12 uses 1.83. Size 12 or more keeps the raw count. Len1 is an Integer,
                ' so the product is rounded: 20 characters at size 9 give 26.
                If bas233 <= 9 Then
                    Len1 = Len1 * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    Len1 = Len1 * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    Len1 = Len1 * 1.83
                End If

                w1 = Len1 ' text width
                Dim ww1 As Decimal

                ' Works out how many lines the name needs. When the estimate exceeds the item name
                ' column width bas206, the ratio is rounded up, and each line beyond the first
                ' adds one he1. For example, 30 characters at size 9 give 39; with bas206 = 20, 39
                ' / 20 = 1.95 rounds up to 2, so xxa1 = he1 × 2 − he1 = he1. An estimate at or
                ' below bas206 adds no height.
                If w1 > CDbl(bas206) Then
                    ww1 = w1 / CDbl(bas206)
                    ww1 = Math.Ceiling(ww1)
                    If ww1 > 1 Then
                        xxa1 = Convert.ToInt32(he1 * ww1 - he1)
                    Else

                        xxa1 = 0
                    End If
                Else

                    ww1 = 1

                    xxa1 = 0

                End If


                ' When bas204 is "1", each item cell gets a border as tall as the row, two he1
                ' plus xxa1. The value is centred in a box one he1 plus xxa1 tall, starting 1 mm
                ' below the row top, and bas234 "1" selects the bold font. x1 then moves right by
                ' the column width, in the same order as the header.
                If bas203 = "1" Then

                    serv = data_row21.Item("v_end")

                    x2 = CInt(bas216)

                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If


                ' The Total column shows bill99 when bas191 is "1" and msum otherwise.
                If bas202 = "1" Then


                    If bas191 = "1" Then
                        serv = data_row21.Item("bill99")
                    Else
                        serv = data_row21.Item("msum")
                    End If

                    x2 = CInt(bas215)

                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If

                If bas201 = "1" Then


                    ' The bas201 column value comes from sum3.
                    serv = data_row21.Item("sum3")

                    x2 = CInt(bas214)

                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If

                If bas200 = "1" Then

                    ' The bas200 column value comes from the discount field.
                    serv = data_row21.Item("discount")

                    x2 = CInt(bas213)
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If
                    x1 = x1 + x2

                End If

                ' The bas199 column shows ppu when the bas200 column is on. Otherwise it shows
                ' bill98 when bas191 is "1", and ppu when it is not.
                If bas199 = "1" Then

                    If bas200 = "1" Then


                        serv = data_row21.Item("ppu")

                    ElseIf bas191 = "1" Then


                        serv = data_row21.Item("bill98")


                    Else

                        serv = data_row21.Item("ppu")
                    End If

                    x2 = CInt(bas212)

                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If

                ' The unit name follows close_lan: the unite field for "1" and "3", and bill27 for
                ' "2".
                If bas198 = "1" Then

                    If close_lan = "1" Then

                        serv = data_row21.Item("unite")

                    ElseIf close_lan = "2" Then

                        serv = data_row21.Item("bill27")

                    ElseIf close_lan = "3" Then

                        serv = data_row21.Item("unite")

                    End If

                    x2 = CInt(bas211)

                    If bas204 = "1" Then
                        ' The Unit and bas196 cell borders are one he1 plus xxa1 tall, matching
                        ' their one-he1 header borders.
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If

                If bas197 = "1" Then

                    serv = data_row21.Item("amo")
                    x2 = CInt(bas210)


                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2
                End If

                If bas196 = "1" Then

                    ' The bas196 column shows bill2, and the bas194 column below shows sum2.
                    serv = data_row21.Item("bill2")
                    x2 = CInt(bas209)
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If


                If bas194 = "1" Then


                    serv = data_row21.Item("sum2")

                    x2 = CInt(bas207)

                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2


                End If

                ' The item name cell stacks two values: ppu1 on the first line and bill12 one he1
                ' lower, both in boxes one he1 plus xxa1 tall.
                If bas193 = "1" Then

                    x2 = CInt(bas206)


                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        serv = data_row21.Item("ppu1")

                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)

                        serv = data_row21.Item("bill12")
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1 + xxa1), sfv2040636)
                    Else
                        serv = data_row21.Item("ppu1")
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)

                        serv = data_row21.Item("bill12")
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If

                If bas192 = "1" Then

                    ' The Code column shows amo1.
                    serv = data_row21.Item("amo1")

                    x2 = CInt(bas205)

                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1 + xxa1))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(serv, myFont1022220AA, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    Else
                        G.DrawString(serv, myFont1022220A, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + xxa1), sfv2040636)
                    End If

                    x1 = x1 + x2

                End If


            Next


            ' After the last item, the cursor moves past that row's two he1 plus its xxa1, so the
            ' totals start below the table.
            y11 = y11 + (he1 + he1) + xxa1
            x1 = y1

            ' Each totals row has a value cell at the left margin, as wide as bas215 plus bas212
            ' and centred with sf. Beside it, a label cell fills the rest of the table width x3
            ' and is left-aligned, with Arabic on its top line and English below. myFont11 is the
            ' bold variant used for the balance and change rows.
            Dim myFont10223 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim myFont11 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfv20 As New StringFormat
            sfv20.Alignment = StringAlignment.Near

            ' With bas191 equal to "1", the totals read bill105, amo5, fdiscount and price.
            ' Otherwise they read bill1, bill3, amo5, ppu5 and price, as chosen below.
            If bas191 = "1" Then
                ' The N2 format rounds the amount to two decimals, and CDbl turns it back into a
                ' number, so trailing zeros and group separators disappear. Under a culture with
                ' comma grouping and a dot decimal, 1234.5 becomes "1,234.50" and is drawn as
                ' 1234.5.
                serv = CDbl(Format(Val(data_row21.Item("bill105")), "N2"))

                ' For example, with bas215 = 12, bas212 = 10 and x3 = 70, the value cell spans 0
                ' to 22 mm and the label cell starts at 22 mm and is 70 − 22 = 48 mm wide. These
                ' two settings set the width even when their columns are switched off.
                x2 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                End If
                G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)
                x1 = x1 + x2

                If close_lan = "1" Or close_lan = "3" Then

                    serv = "المجمــــوع"

                ElseIf close_lan = "2" Then

                    serv = "Total"
                End If
                ' x2 becomes the remaining width for the label cell, and x1 already points past
                ' the value cell.
                x2 = x3 - x2
                If bas204 = "1" Then
                    G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                End If
                ' Whatever close_lan chose above, the label cell is drawn with both the Arabic and
                ' the English word, one per line.
                serv = "المجمــــوع"
                G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                serv = "Total"
                G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                x1 = y1

                y11 = y11 + he1 * 2

                ' The VAT amount comes from amo5 through Val and sits on the top line of a cell
                ' two he1 tall.
                serv = Val(data_row21.Item("amo5"))

                x2 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                End If
                G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sf)

                x1 = x1 + x2

                If close_lan = "1" Or close_lan = "3" Then

                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    ' The VAT rate depends on the DateTimePicker1 date, not the bill date. That
                    ' date, as yyyy/MM/dd text, is compared with the bounds bas719, bas722 and
                    ' bas725 in turn, and the first bound it does not exceed picks bas654, bas720
                    ' or bas723. The last test holds for any value, so every later date uses
                    ' bas726. Because strings are compared, this follows calendar order only when
                    ' the bounds use the same zero-padded form.
                    If datese_vat <= bas719 Then

                        serv = "%ضريبة القيمة المضافة " & bas654

                    ElseIf datese_vat <= bas722 Then

                        serv = "%ضريبة القيمة المضافة " & bas720

                    ElseIf datese_vat <= bas725 Then

                        serv = "%ضريبة القيمة المضافة " & bas723

                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                        serv = "%ضريبة القيمة المضافة " & bas726
                    End If

                ElseIf close_lan = "2" Then

                    serv = "VAT"
                End If


                x2 = x3 - x2
                If bas204 = "1" Then
                    G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                End If

                ' This chain runs for every close_lan value. The top line of the VAT label is
                ' therefore always the Arabic text with the rate for the picker's date band, and
                ' the English word VAT goes on the second line.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                If datese_vat <= bas719 Then

                    serv = "%ضريبة القيمة المضافة " & bas654

                ElseIf datese_vat <= bas722 Then

                    serv = "%ضريبة القيمة المضافة " & bas720

                ElseIf datese_vat <= bas725 Then

                    serv = "%ضريبة القيمة المضافة " & bas723

                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                    serv = "%ضريبة القيمة المضافة " & bas726
                End If

                G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                serv = "VAT"
                G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                x1 = y1

                y11 = y11 + he1 * 2

                ' The lump-sum discount row, and the row after it that shows price as the total
                ' after the discount, appear only when fdiscount is above zero. A zero or negative
                ' value leaves both rows out.
                If data_row21.Item("fdiscount") > 0 Then

                    serv = data_row21.Item("fdiscount")

                    x2 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sf)

                    x1 = x1 + x2

                    If close_lan = "1" Or close_lan = "3" Then

                        serv = "خصم مقطوع"

                    ElseIf close_lan = "2" Then

                        serv = "Discount"
                    End If


                    x2 = x3 - x2
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    serv = "الخصم المقطوع"

                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                    serv = "Discount"

                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                    x1 = y1

                    y11 = y11 + he1 * 2


                    ' price passes through Val here and is drawn as the total after the discount.
                    serv = Val(data_row21.Item("price"))

                    x2 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)

                    x1 = x1 + x2

                    If close_lan = "1" Or close_lan = "3" Then

                        serv = "المجمــــوع"

                    ElseIf close_lan = "2" Then

                        serv = "Total"
                    End If
                    x2 = x3 - x2
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    serv = "المجمــــوع"
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                    serv = "Total"
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                    x1 = y1

                    y11 = y11 + he1 * 2

                End If

            Else

                ' Without bas191, a nonzero ppu5 produces three rows: the total as bill1 minus
                ' bill3, the VAT, and the discount ppu5. For example, bill1 = 100 and bill3 = 15
                ' print 85.
                If data_row21.Item("ppu5") <> 0 Then
                    serv = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))

                    x2 = Val(bas215) + Val(bas212)


                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)

                    x1 = x1 + x2

                    If close_lan = "1" Or close_lan = "3" Then

                        serv = "المجمــــوع"

                    ElseIf close_lan = "2" Then

                        serv = "Total"
                    End If
                    x2 = x3 - x2
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    serv = "المجمــــوع"
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                    serv = "Total"
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                    x1 = y1

                    y11 = y11 + he1 * 2


                    serv = Val(data_row21.Item("amo5"))

                    x2 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sf)

                    x1 = x1 + x2

                    If close_lan = "1" Or close_lan = "3" Then

                        datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                        If datese_vat <= bas719 Then

                            serv = "%ضريبة القيمة المضافة " & bas654

                        ElseIf datese_vat <= bas722 Then

                            serv = "%ضريبة القيمة المضافة " & bas720

                        ElseIf datese_vat <= bas725 Then

                            serv = "%ضريبة القيمة المضافة " & bas723

                        ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                            serv = "%ضريبة القيمة المضافة " & bas726
                        End If

                    ElseIf close_lan = "2" Then

                        serv = "VAT"
                    End If


                    x2 = x3 - x2
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If

                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    If datese_vat <= bas719 Then

                        serv = "%ضريبة القيمة المضافة " & bas654

                    ElseIf datese_vat <= bas722 Then

                        serv = "%ضريبة القيمة المضافة " & bas720

                    ElseIf datese_vat <= bas725 Then

                        serv = "%ضريبة القيمة المضافة " & bas723

                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                        serv = "%ضريبة القيمة المضافة " & bas726
                    End If

                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                    serv = "VAT"
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                    x1 = y1

                    y11 = y11 + he1 * 2

                    ' The discount value ppu5 is drawn as stored, without Val.
                    serv = data_row21.Item("ppu5")


                    x2 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sf)

                    x1 = x1 + x2

                    If close_lan = "1" Or close_lan = "3" Then

                        serv = "خصم مقطوع"

                    ElseIf close_lan = "2" Then

                        serv = "Discount"
                    End If
                    x2 = x3 - x2
                    If bas204 = "1" Then
                        G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                    End If
                    serv = "الخصم المقطوع"

                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                    serv = "Discount"

                    G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                    x1 = y1

                    y11 = y11 + he1 * 2
                Else

                    ' When ppu5 is 0, the total and VAT rows are printed only if bas653 is "1",
                    ' and no discount row is drawn.
                    If bas653 = "1" Then

                        serv = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))

                        x2 = Val(bas215) + Val(bas212)


                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                        End If
                        G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)

                        x1 = x1 + x2

                        If close_lan = "1" Or close_lan = "3" Then

                            serv = "المجمــــوع"

                        ElseIf close_lan = "2" Then

                            serv = "Total"
                        End If
                        x2 = x3 - x2
                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                        End If
                        serv = "المجمــــوع"
                        G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                        serv = "Total"
                        G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                        x1 = y1

                        y11 = y11 + he1 * 2


                        serv = Val(data_row21.Item("amo5"))

                        x2 = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                        End If
                        G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sf)

                        x1 = x1 + x2

                        If close_lan = "1" Or close_lan = "3" Then

                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                            If datese_vat <= bas719 Then

                                serv = "%ضريبة القيمة المضافة " & bas654

                            ElseIf datese_vat <= bas722 Then

                                serv = "%ضريبة القيمة المضافة " & bas720

                            ElseIf datese_vat <= bas725 Then

                                serv = "%ضريبة القيمة المضافة " & bas723

                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                                serv = "%ضريبة القيمة المضافة " & bas726
                            End If

                        ElseIf close_lan = "2" Then

                            serv = "VAT"
                        End If


                        x2 = x3 - x2
                        If bas204 = "1" Then
                            G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                        End If

                        datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                        If datese_vat <= bas719 Then

                            serv = "%ضريبة القيمة المضافة " & bas654

                        ElseIf datese_vat <= bas722 Then

                            serv = "%ضريبة القيمة المضافة " & bas720

                        ElseIf datese_vat <= bas725 Then

                            serv = "%ضريبة القيمة المضافة " & bas723

                        ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                            serv = "%ضريبة القيمة المضافة " & bas726
                        End If

                        G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                        serv = "VAT"
                        G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
                        x1 = y1

                        y11 = y11 + he1 * 2


                    End If

                End If

                ' This branch always ends with the bold balance row taken from price, with the
                ' Arabic label above Total.
                serv = data_row21.Item("price")

                x2 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                End If
                G.DrawString(serv, myFont11, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)

                x1 = x1 + x2
                x2 = x3 - x2
                If bas204 = "1" Then
                    G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
                End If
                serv = "رصيد الفاتورة"
                G.DrawString(serv, myFont11, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

                serv = "Total"
                G.DrawString(serv, myFont11, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)

                x1 = y1
                y11 = y11 + he1 * 2
            End If




            ' The paid amount bill32 and the change bill33 are printed after either totals branch;
            ' the change row uses the bold font.
            serv = data_row21.Item("bill32")


            x2 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
            End If
            G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)

            x1 = x1 + x2
            x2 = x3 - x2
            If bas204 = "1" Then
                G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
            End If
            serv = "المــدفــوع"
            G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

            serv = "Paid"
            G.DrawString(serv, myFont10223, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
            x1 = y1

            y11 = y11 + he1 * 2


            serv = data_row21.Item("bill33")

            x2 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
            End If
            G.DrawString(serv, myFont11, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1 + he1), sf)

            x1 = x1 + x2
            x2 = x3 - x2
            If bas204 = "1" Then
                G.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, CSng(bas239)), New Rectangle(x1, y11, x2, he1 + he1))
            End If
            serv = "البــــاقـي"
            G.DrawString(serv, myFont11, Brushes.Black, New RectangleF(x1, y11 + 1, x2, he1), sfv20)

            serv = "Exchange"
            G.DrawString(serv, myFont11, Brushes.Black, New RectangleF(x1, y11 + 1 + he1, x2, he1), sfv20)
            x1 = y1

            y11 = y11 + he1 * 2


            y11 = y11

            ' Unless bas764 is 2, the PictureBox1 image is drawn as a square below the totals.
            If bas764 <> 2 Then

                Dim tppic As Integer


                ' A blank or zero size setting falls back to 50 mm and also writes 50 back into
                ' bas774, so later prints read that value.
                If Val(bas774) = 0 Then

                    bas774 = 50
                    tppic = 50

                Else

                    tppic = Val(bas774)
                End If

                Dim dubag1 As Integer

                ' Centres the square on x = 36 mm, so a 50 mm image starts at 36 − 25 = 11 mm. The
                ' half is computed as a Double and rounded into the Integer; a 25 mm image gives
                ' 23.5, which rounds to 24.
                dubag1 = 36 - (tppic / 2)

                G.DrawImage(PictureBox1.Image, dubag1, y11 + 1, tppic, tppic)
                ' Moves past the image and a 1 mm gap.
                y11 = y11 + tppic + 1

            End If

            ' Up to four footer lines, bas222 to bas225, share font bas235 at bas236 points and
            ' are bold when bas237 is "1". Each is centred in a 70 by 7 mm box starting at 0.5 mm
            ' and moves the cursor 10 mm. An empty setting is skipped and takes no space.
            If bas222 <> "" Then
                Dim myfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)


                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas222, myfont, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas222, myfont1, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 10
            End If

            If bas223 <> "" Then
                Dim myfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)


                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas223, myfont, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas223, myfont1, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 10
            End If


            If bas224 <> "" Then
                Dim myfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)


                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas224, myfont, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas224, myfont1, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 10
            End If

            If bas225 <> "" Then
                Dim myfont As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfont1 As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)


                Dim sfv As New StringFormat
                sfv.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas225, myfont, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                Else
                    G.DrawString(bas225, myfont1, Brushes.Black, New RectangleF(0.5, y11, 70, 7), sfv)
                End If
                y11 = y11 + 10
            End If

        Catch ex As Exception
                ' Shows the exception message in a warning box, and the page keeps whatever was
                ' drawn before the failure.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4845")
        End Try
    End Sub

End Class
