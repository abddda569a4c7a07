' Draws a receipt for one bill onto the page that PrintDocument6 hands to its PrintPage event,
' with all positions in millimetres. The matching bill2 rows are loaded once. The last row
' supplies the header, totals and footer values, and every row becomes one line of the item table.
' A vertical cursor y lays out the logo, shop lines, order box, order-type icon and the customer,
' cashier and bill lines. The table then takes over, with x as the vertical cursor and y1 as the
' horizontal one. Column choice, widths, row height, fonts, borders and caption language come from
' the bas and close_lan values read at print time.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Form37
    Inherits Form


    ''' <summary>
    ''' The whole receipt is drawn in this one call and e.HasMorePages is never set, so the print
    ''' job is a single page however many item rows the bill has.
    ''' </summary>
    Private Sub PrintDocument6_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument6.PrintPage
        Try
            ' sf centres the value cells of the totals block near the end of the method; the
            ' header blocks build their own StringFormat objects.
            Dim sf As StringFormat = New StringFormat
            sf.Alignment = StringAlignment.Center

            ' Every coordinate and size passed to the Graphics calls below is in millimetres once
            ' the page unit is switched, while font sizes stay in points because each Font is
            ' built with GraphicsUnit.Point.
            Dim G = e.Graphics
            With G
                .PageUnit = GraphicsUnit.Millimeter
            End With

            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            ' row1 is the 1 mm top margin where the header starts, and x1 is the left edge (0 mm)
            ' that y1 returns to at the start of every table line and totals line.
            Dim row1 As Integer = 1
            Dim x1 As Integer = 0
            Dim width As Integer
            ' height is the base row height of the item table, taken from bas217 into an Integer,
            ' so it is a whole number of millimetres; header cells, wrapped rows and totals lines
            ' are all whole multiples of it.
            Dim height As Integer = bas217

            Dim str As String
            Dim x As Integer
            ' spr is the extra height a wrapped item row needs beyond height. It is carried into
            ' the next loop pass, so the following row starts below the taller one instead of
            ' overlapping it.
            Dim spr As Integer = 0
            Dim y As Integer
            Dim y1 As Integer
            ' wmax is the number of height-tall lines the item name is estimated to need; it is 1
            ' when the name fits its column.
            Dim wmax As Decimal
            Dim namelen As Integer
            Dim rowsize As Integer
            ' wsize is the summed width of every enabled column, measured once while the column
            ' headers are drawn and later used to size the label cells of the totals block.
            Dim wsize As Integer

            ' Only rows with bill31 = 2 are loaded, for this bill number, the text shown in
            ' ToolStripComboBox1 as bill40 and the current user as bname. The values go in as
            ' parameters, and concatenating with "" turns a Nothing bill_num1 or user_name into an
            ' empty string before it is sent.
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill31 = 2 and bill40 = @bill40 and bname = @bname "
            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' kk21 is the index of the last loaded row, so it is -1 when nothing matched and the
            ' page is left blank. The same value bounds the item loop (0 To kk21) and gives the
            ' printed item count (kk21 + 1).
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If kk21 < 0 Then
                Exit Sub
            End If
            y = row1
            ' When logooo is 1, PictureBox8 is printed as a 35 by 25 mm logo at 15 mm from the
            ' left, and the cursor moves 26 mm down, leaving 1 mm under the image.
            If logooo = 1 Then
                With G
                    .DrawImage(PictureBox8.Image, 15, y, 35, 25)
                End With

                y = y + 26
            End If

            ' Up to four optional shop lines follow, each skipped when its text is empty. The
            ' first uses font family bas226 at size bas227, bold when bas228 is "1", centred in a
            ' box 70 mm wide and 10 mm tall, and moves y down 11 mm.
            If bas218 <> "" Then
                Dim font As Font = New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas228 = "1" Then
                    G.DrawString(bas218, font, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 10), sf3)
                Else
                    G.DrawString(bas218, font4, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 10), sf3)
                End If

                y = y + 11
            End If
            ' The second to fourth shop lines share font bas229 at size bas230 and the bold switch
            ' bas231, each in a 7 mm tall box. The second and third move y down 7 mm and the
            ' fourth moves it 10 mm, which leaves a gap above the order box.
            If bas219 <> "" Then
                Dim font As Font = New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    G.DrawString(bas219, font, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 7), sf3)
                Else
                    G.DrawString(bas219, font4, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 7), sf3)
                End If

                y = y + 7
            End If
            If bas220 <> "" Then
                Dim font As Font = New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    G.DrawString(bas220, font, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 7), sf3)
                Else
                    G.DrawString(bas220, font4, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 7), sf3)
                End If
                y = y + 7
            End If
            If bas221 <> "" Then
                Dim font As Font = New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    G.DrawString(bas221, font, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 7), sf3)
                Else
                    G.DrawString(bas221, font4, Brushes.Black, New System.Drawing.RectangleF(2.5, y, 70, 7), sf3)
                End If
                y = y + 10
            End If

            ' Header and footer fields are read from this last row only, so if the rows of one
            ' bill disagree on a bill-level column, the last row's value is the one printed.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            ' Val keeps only the leading numeric part of bill83, so "12" prints as 12 and a value
            ' with no leading digits prints as 0.
            str = Val(data_row21.Item("bill83"))
            Dim str2 As String = "Order  " & str & "   " & "طلب"
            Dim fontord As Font = New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfor As StringFormat = New StringFormat
            sfor.Alignment = StringAlignment.Center
            With G
                ' The 0.25 pen is a quarter millimetre wide under the millimetre page unit. The
                ' frame is 8 mm tall while the text layout box is 10 mm, and y then moves 10 mm,
                ' so the next block starts under both.
                G.DrawRectangle(New Pen(Color.Black, 0.25), New Rectangle(2, y, 65, 8))
                G.DrawString(str2, fontord, Brushes.Black, New System.Drawing.RectangleF(2, y, 65, 10), sfor)
            End With

            y = y + 10
            ' An empty or "1" bas583 turns on the order-type icon, 21 by 17 mm at 25 mm from the
            ' left. Each order type is matched in its Arabic or its English spelling. Dine-in
            ' orders pick PictureBox4 for the families section and PictureBox3 for every other
            ' section. y moves 17 mm even when bill84 matches none of the four types, which then
            ' leaves a blank band.
            If bas583 = "" Or bas583 = "1" Then
                If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then
                    G.DrawImage(PictureBox5.Image, 25, y, 21, 17)
                ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then
                    G.DrawImage(PictureBox6.Image, 25, y, 21, 17)
                ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then
                    G.DrawImage(PictureBox7.Image, 25, y, 21, 17)
                ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                    If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then
                        G.DrawImage(PictureBox4.Image, 25, y, 21, 17)
                    ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                        G.DrawImage(PictureBox3.Image, 25, y, 21, 17)
                    Else
                        G.DrawImage(PictureBox3.Image, 25, y, 21, 17)
                    End If
                End If
                y = y + 17
            End If
            ' Delivery and phone orders, in either spelling, get two extra lines: mobile number
            ' and customer name on one 6 mm line, then the address. Other order types skip
            ' straight to the cashier line.
            If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Delivery" Or data_row21.Item("bill84") = "Phone" Then
                str = data_row21.Item("bill58")
                Dim fon5 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sf2 As StringFormat = New StringFormat
                sf2.Alignment = StringAlignment.Center
                ' Val reduces the mobile number to a number, so leading zeros are lost, and one
                ' "0" is put back in front. For example, "0501234567" becomes 501234567 and prints
                ' as 0501234567, and a number stored without a leading zero gains one.
                G.DrawString("0" & Val(str), fon5, Brushes.Black, New System.Drawing.RectangleF(0, y, 27, 8), sf2)


                str = " : الجوال"
                Dim fon4 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr4 As StringFormat = New StringFormat
                sfr4.Alignment = StringAlignment.Far
                ' Values and labels alternate from left to right, each Arabic label to the right
                ' of its value: mobile number in 0 to 27 mm, its label ending at 35 mm, customer
                ' name bill59 ending at 60 mm and its label ending at 70 mm. Far alignment pushes
                ' each text to the right edge of its box.
                G.DrawString(str, fon4, Brushes.Black, New System.Drawing.RectangleF(20, y, 15, 8), sfr4)

                str = data_row21.Item("bill59")
                Dim fon2 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr2 As StringFormat = New StringFormat
                sfr2.Alignment = StringAlignment.Far
                G.DrawString(str, fon2, Brushes.Black, New System.Drawing.RectangleF(30, y, 30, 8), sfr2)

                str = ":العميل"
                Dim fon3 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr3 As StringFormat = New StringFormat
                sfr3.Alignment = StringAlignment.Far
                G.DrawString(str, fon3, Brushes.Black, New System.Drawing.RectangleF(55, y, 15, 8), sfr3)

                y = y + 6
                str = data_row21.Item("bill92")
                Dim len1 As Integer
                ' The address box grows from 12 to 18 mm when bill92 is longer than 70 characters,
                ' so 71 characters get 18 mm and 70 get 12. This gives room for more wrapped
                ' lines, and y advances by the same amount so the cashier line starts below the
                ' address.
                If str.Length > 70 Then
                    len1 = 18
                Else
                    len1 = 12
                End If

                Dim fon1 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr1 As StringFormat = New StringFormat
                sfr1.Alignment = StringAlignment.Far
                G.DrawString(str, fon1, Brushes.Black, New System.Drawing.RectangleF(2, y, 56, len1), sfr1)

                str = ":العنوان"
                Dim fonad As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfradd As StringFormat = New StringFormat
                sfradd.Alignment = StringAlignment.Center
                G.DrawString(str, fonad, Brushes.Black, New System.Drawing.RectangleF(57, y, 15, len1), sfradd)
                y = y + len1

            End If


            ' The cashier shown is the row's bname, which the query has already matched against
            ' user_name, so it is the same user whose rows were loaded.
            str = data_row21.Item("bname")
            Dim fon11 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr11 As StringFormat = New StringFormat
            sfr11.Alignment = StringAlignment.Center
            G.DrawString(str, fon11, Brushes.Black, New System.Drawing.RectangleF(0, y, 30, 6), sfr11)

            str = ":كاشير"
            Dim fon31 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr31 As StringFormat = New StringFormat
            sfr31.Alignment = StringAlignment.Center
            G.DrawString(str, fon31, Brushes.Black, New System.Drawing.RectangleF(23, y, 15, 6), sfr31)


            ' The order type is printed exactly as stored in bill84, in whichever language it was
            ' saved, right-aligned in a 16 mm box against its label.
            str = data_row21.Item("bill84")
            Dim fon112 As Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr112 As StringFormat = New StringFormat
            sfr112.Alignment = StringAlignment.Far
            G.DrawString(str, fon112, Brushes.Black, New System.Drawing.RectangleF(35, y, 16, 6), sfr112)

            str = ":نوع الطلب"
            Dim fon13 As Font = New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr13 As StringFormat = New StringFormat
            sfr13.Alignment = StringAlignment.Center
            G.DrawString(str, fon13, Brushes.Black, New System.Drawing.RectangleF(51, y, 20, 6), sfr13)

            y = y + 6
            ' Either spelling of the dine-in value of bill84 enables the table/section line and
            ' the extra 8 mm.
            If data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then

                ' The table number goes through Val, so a non-numeric bill94 prints as 0. It
                ' shares this line with the section name bill95 and the two Arabic labels.
                str = Val(data_row21.Item("bill94"))
                Dim fon111 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr111 As StringFormat = New StringFormat
                sfr111.Alignment = StringAlignment.Center
                G.DrawString(str, fon111, Brushes.Black, New System.Drawing.RectangleF(0, y, 30, 6), sfr111)

                str = ":الطاولة"

                str = ":الجلسة"
                Dim fon113 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr113 As StringFormat = New StringFormat
                sfr113.Alignment = StringAlignment.Center
                G.DrawString(str, fon113, Brushes.Black, New System.Drawing.RectangleF(24, y, 15, 6), sfr113)

                str = data_row21.Item("bill95")
                Dim fon11y As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr11y As StringFormat = New StringFormat
                sfr11y.Alignment = StringAlignment.Far
                G.DrawString(str, fon11y, Brushes.Black, New System.Drawing.RectangleF(35, y, 16, 6), sfr11y)

                str = ":اسم القسم"
                Dim fon11x As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim sfr11x As StringFormat = New StringFormat
                sfr11x.Alignment = StringAlignment.Center
                G.DrawString(str, fon11x, Brushes.Black, New System.Drawing.RectangleF(50, y, 20, 6), sfr11x)


                ' The dine-in line moves y down its 6 mm height plus a 2 mm gap before the payment
                ' line.
                y = y + 6 + 2
            End If
            ' The payment line prints payway and the bill number with their labels. The bill
            ' number goes through Val, so leading zeros are not printed.
            str = data_row21.Item("payway")

            Dim fon10 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr10 As StringFormat = New StringFormat
            sfr10.Alignment = StringAlignment.Center
            G.DrawString(str, fon10, Brushes.Black, New System.Drawing.RectangleF(5, y, 15, 6), sfr10)

            str = ":الدفع"
            Dim fon20 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr20 As StringFormat = New StringFormat
            sfr20.Alignment = StringAlignment.Center
            G.DrawString(str, fon20, Brushes.Black, New System.Drawing.RectangleF(20, y, 10, 6), sfr20)

            str = Val(data_row21.Item("bnumber"))
            Dim fon30 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr30 As StringFormat = New StringFormat
            sfr30.Alignment = StringAlignment.Center
            G.DrawString(str, fon30, Brushes.Black, New System.Drawing.RectangleF(30, y, 20, 6), sfr30)

            str = ":رقم الفاتورة"
            Dim fon40 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr40 As StringFormat = New StringFormat
            sfr40.Alignment = StringAlignment.Center
            G.DrawString(str, fon40, Brushes.Black, New System.Drawing.RectangleF(51, y, 21, 6), sfr40)

            y = y + 6
            ' The third detail line holds bill4 at the far left, then the date bdate, and on the
            ' right the number of items.
            str = data_row21.Item("bill4")
            Dim fon50 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr50 As StringFormat = New StringFormat
            sfr50.Alignment = StringAlignment.Center
            G.DrawString(str, fon50, Brushes.Black, New System.Drawing.RectangleF(0.5, y, 12, 6), sfr50)

            str = data_row21.Item("bdate")
            Dim fon60 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr60 As StringFormat = New StringFormat
            sfr60.Alignment = StringAlignment.Center
            G.DrawString(str, fon60, Brushes.Black, New System.Drawing.RectangleF(12.5, y, 23, 6), sfr60)

            str = ":التاريخ"
            Dim fon70 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sfr70 As StringFormat = New StringFormat
            sfr70.Alignment = StringAlignment.Center
            G.DrawString(str, fon70, Brushes.Black, New System.Drawing.RectangleF(33.5, y, 11, 6), sfr70)

            ' The item count is the number of bill2 rows loaded, not a sum of quantities. For
            ' example, three rows each with quantity 2 print 3.
            str = kk21 + 1
            Dim fon80 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr80 As StringFormat = New StringFormat
            sfr80.Alignment = StringAlignment.Center
            G.DrawString(str, fon80, Brushes.Black, New System.Drawing.RectangleF(45, y, 10, 6), sfr80)

            str = ":عدد المواد"
            Dim fon90 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr90 As StringFormat = New StringFormat
            sfr90.Alignment = StringAlignment.Center
            G.DrawString(str, fon90, Brushes.Black, New System.Drawing.RectangleF(54, y, 17, 6), sfr90)
            y = y + 6
            ' Three fonts from family bas232 at size bas233 serve the table. Bold underlined font1
            ' is for unboxed headers. Bold font5 is for boxed headers, and also for body cells
            ' when bas234 is "1". Regular font3 is for body cells otherwise. bas233 also feeds the
            ' name-wrap estimate inside the loop.
            Dim font1 As Font = New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim font3 As Font = New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim font5 As Font = New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim sfr As StringFormat = New StringFormat
            sfr.Alignment = StringAlignment.Center
            ' Each loaded row becomes one table line. Here x is the vertical position and y1 the
            ' horizontal one. y1 starts at x1 on every line and grows by each enabled column's
            ' width, so the columns run left to right in a fixed order: v_end, msum, sum3,
            ' discount, ppu, unit, amo, bill2, sum2, the item name and amo1.
            For i As Integer = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(i)

                ' The first line starts at the y reached by the header blocks. Each later line
                ' starts one height plus the previous row's spr lower. For example, with height 5
                ' and a previous spr of 5, the next row starts 10 mm below the previous one.
                If i = 0 Then
                    x = y
                    y1 = x1
                Else
                    y1 = x1
                    x = x + height + spr
                    spr = 0
                End If

                ' Column headers are drawn once, above the first row. Together they take two row
                ' heights whatever the border setting, because x advances by height twice when
                ' they are done.
                If i = 0 Then

                    ' Each header cell appears only when its bas flag is "1" and takes its width
                    ' from that column's width field. In these captions close_lan "1" and "3" give
                    ' the Arabic text and "2" the English text.
                    If bas203 = "1" Then
                        If close_lan = "1" Then
                            str = "صلاحية"
                        ElseIf close_lan = "2" Then
                            str = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            str = "صلاحية"
                        End If
                        width = bas216
                        ' With bas204 = "1" each header cell gets a frame drawn with a pen bas239
                        ' mm wide. Validity, discount, ppu, unit, code and the bas196 and bas194
                        ' cells are framed one height tall. Total, the bas201 column, quantity and
                        ' item name are framed two heights tall and print the Arabic caption above
                        ' the English one, whatever close_lan says.
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))

                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        Else
                            ' Without borders every header is a single line in font1, and its
                            ' caption follows close_lan.
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If

                        ' y1 moves right by the width just used whether or not a frame was drawn,
                        ' so the next header cell and its body cells line up with this column.
                        y1 = y1 + width
                    End If

                    If bas202 = "1" Then
                        If close_lan = "1" Then
                            str = "اجمالي"
                        ElseIf close_lan = "2" Then
                            str = "Total"
                        ElseIf close_lan = "3" Then
                            str = "اجمالي"
                        End If
                        width = bas215
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height * 2))

                            str = "اجمالي"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                            str = "ٍTotal"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1 + height, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)

                        End If

                        y1 = y1 + width
                    End If
                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            str = "افرادي"
                        ElseIf close_lan = "2" Then
                            str = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            str = "افرادي"
                        End If
                        width = bas214
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height * 2))
                            str = "افرادي"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                            str = "ٍPrice"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1 + height, width, height), sfr)

                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)

                        End If
                        y1 = y1 + width
                    End If
                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            str = "خصم"
                        ElseIf close_lan = "2" Then
                            str = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            str = "خصم"
                        End If
                        width = bas213
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If
                        y1 = y1 + width
                    End If

                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            str = "سعر"
                        ElseIf close_lan = "2" Then
                            str = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            str = "سعر"
                        End If
                        width = bas212
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If
                        y1 = y1 + width
                    End If

                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            str = "وحدة"
                        ElseIf close_lan = "2" Then
                            str = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            str = "وحدة"
                        End If
                        width = bas211
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If
                        y1 = y1 + width
                    End If
                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            str = "كمية"
                        ElseIf close_lan = "2" Then
                            str = "ٍQu"
                        ElseIf close_lan = "3" Then
                            str = "كمية"
                        End If
                        width = bas210
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + height))
                            str = "كمية"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                            str = "ٍQu"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1 + height, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)

                        End If
                        y1 = y1 + width
                    End If
                    If bas196 = "1" Then
                        ' The bas196 and bas194 headers take their captions directly from bas182
                        ' and bas180 instead of choosing by close_lan.
                        str = bas182
                        width = bas209
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If
                        y1 = y1 + width
                    End If
                    If bas194 = "1" Then
                        str = bas180
                        width = bas207
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If
                        y1 = y1 + width
                    End If
                    If bas193 = "1" Then
                        If close_lan = "1" Then
                            str = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            str = "Item Name"
                        ElseIf close_lan = "3" Then
                            str = "اسم المادة"
                        End If
                        width = bas206
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height * 2))
                            str = "اسم المادة"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                            str = "Item Name"
                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1 + height, width, height), sfr)
                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)
                        End If

                        y1 = y1 + width
                    End If
                    If bas192 = "1" Then
                        If close_lan = "1" Then
                            str = "الرمز"
                        ElseIf close_lan = "2" Then
                            str = "Code"
                        ElseIf close_lan = "3" Then
                            str = "الرمز"
                        End If
                        width = bas205
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))

                            G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)

                        Else
                            G.DrawString(str, font1, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sfr)

                        End If
                        y1 = y1 + width
                    End If
                    ' After the headers, x moves two heights down to the first data row. wsize
                    ' keeps the summed width of the enabled columns; for example, widths 10, 12
                    ' and 30 give 52. y1 then returns to the left edge for the row.
                    x = x + height + height
                    wsize = y1 - x1
                    y1 = x1
                End If

                ' The wrap estimate scales the character count of the printed name (bill12 for
                ' close_lan "2", otherwise ppu1) by a per-size factor, so the result stands in for
                ' a width in millimetres. A size of 9 or less uses 1.3, above 9 and below 10 uses
                ' 1.6, and from 10 up to but not including 12 uses 1.83. At 12 points or more no
                ' branch matches, and the raw length is used. Assigning the Double back to an
                ' Integer rounds it to the nearest whole number.
                namelen = CStr(If(close_lan = "2", data_row21.Item("bill12"), data_row21.Item("ppu1"))).Length
                If bas233 <= 9 Then
                    namelen = namelen * 1.3
                ElseIf bas233 > 9 And bas233 < 10 Then
                    namelen = namelen * 1.6
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    namelen = namelen * 1.83
                End If

                ' rowsize is compared with bas206, the item-name column width. For example, a
                ' 20-character name at bas233 = 9 gives 26. With bas206 = 20, 26 / 20 = 1.3 rounds
                ' up to 2 lines, so spr = 2 × height − height, which is one extra height.
                rowsize = namelen
                If rowsize > bas206 Then
                    ' The / operator on two Integers yields a Double, so Math.Ceiling still sees
                    ' the fractional part before wmax is stored.
                    wmax = rowsize / bas206
                    wmax = Math.Ceiling(wmax)

                    If wmax > 1 Then
                        spr = wmax * height - height
                    Else
                        spr = 0
                    End If

                Else
                    ' A name estimated to fit keeps the row at a single height, and spr is cleared
                    ' so the next row is not pushed down.
                    wmax = 1
                    spr = 0
                End If


                ' Every body cell is framed and laid out height + spr tall, so all columns of a
                ' wrapped row share one bottom edge. Each text box starts 1 mm below the row top,
                ' as in the headers.
                If bas203 = "1" Then
                    str = data_row21.Item("v_end")
                    width = bas216
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    ' bas234 = "1" prints the body text bold with font5, otherwise regular with
                    ' font3. The same choice is repeated in every column below.
                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)

                    Else

                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)

                    End If

                    y1 = y1 + width
                End If
                If bas202 = "1" Then
                    str = data_row21.Item("msum")
                    width = bas215
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)

                    Else

                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)

                    End If

                    y1 = y1 + width
                End If
                If bas201 = "1" Then
                    str = data_row21.Item("sum3")
                    width = bas214
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else

                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)

                    End If

                    y1 = y1 + width
                End If
                If bas200 = "1" Then
                    str = data_row21.Item("discount")
                    width = bas213
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                If bas199 = "1" Then
                    str = data_row21.Item("ppu")
                    width = bas212
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                ' The unit shown follows close_lan: unite for "1" and "3", and bill27 for "2".
                If bas198 = "1" Then
                    If close_lan = "1" Then
                        str = data_row21.Item("unite")
                    ElseIf close_lan = "2" Then
                        str = data_row21.Item("bill27")
                    ElseIf close_lan = "3" Then
                        str = data_row21.Item("unite")
                    End If
                    width = bas211
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                If bas197 = "1" Then
                    str = data_row21.Item("amo")
                    width = bas210
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                ' The bas196 column prints bill2 and the bas194 column prints sum2. Their headers
                ' come from bas182 and bas180.
                If bas196 = "1" Then
                    str = data_row21.Item("bill2")
                    width = bas209
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                If bas194 = "1" Then
                    str = data_row21.Item("sum2")
                    width = bas207
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                ' The printed name follows close_lan, as the wrap height above does.
                If bas193 = "1" Then
                    If close_lan = "1" Then
                        str = data_row21.Item("ppu1")
                    ElseIf close_lan = "2" Then
                        str = data_row21.Item("bill12")
                    ElseIf close_lan = "3" Then
                        str = data_row21.Item("ppu1")
                    End If
                    width = bas206
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
                If bas192 = "1" Then
                    ' The rightmost column prints amo1 under the code header.
                    str = data_row21.Item("amo1")
                    width = bas205
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height + spr))
                    End If

                    If bas234 = "1" Then
                        G.DrawString(str, font5, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    Else
                        G.DrawString(str, font3, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height + spr), sfr)
                    End If

                    y1 = y1 + width
                End If
            Next
            ' After the loop, x moves past the last row, including that row's wrap height, and the
            ' totals block starts at that position.
            x = x + height + spr
            y1 = x1

            ' The totals block is made of two-cell lines. A value cell as wide as the bas215 and
            ' bas212 columns together is centred with sf, and a label cell filling the rest of
            ' wsize is left-aligned with sf1. For example, widths 12 and 10 with wsize 70 give a
            ' 22 mm value cell and a 48 mm label cell.
            Dim font2 As Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim font21 As Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf1 As StringFormat = New StringFormat
            sf1.Alignment = StringAlignment.Near
            ' data_row21 still holds the last row from the loop. A non-zero ppu5 adds two lines
            ' before the balance: bill1 minus bill3 under the total label, then ppu5 under the
            ' discount label.
            If data_row21.Item("ppu5") <> 0 Then
                ' Val makes the subtraction numeric even when the columns hold text; for example,
                ' 100 and 15 give 85.
                str = Val(data_row21.Item("bill1")) - Val(data_row21.Item("bill3"))
                width = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                End If

                G.DrawString(str, font2, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf)
                y1 = y1 + width
                If close_lan = "1" Or close_lan = "3" Then
                    str = "المجمــــوع"
                ElseIf close_lan = "2" Then
                    str = "Total"
                End If
                width = wsize - width
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                End If
                G.DrawString(str, font2, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf1)
                y1 = x1
                ' Each totals line moves x down exactly one height, because these lines are never
                ' wrapped.
                x = x + height
                str = data_row21.Item("ppu5")
                width = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                End If

                G.DrawString(str, font2, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf)
                y1 = y1 + width
                If close_lan = "1" Or close_lan = "3" Then
                    str = "خصم مقطوع"
                ElseIf close_lan = "2" Then
                    str = "Discount"
                End If
                width = wsize - width
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
                End If
                G.DrawString(str, font2, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf1)
                y1 = x1
                x = x + height
            End If
            ' The last three totals lines always print: price in bold under the balance label,
            ' bill32 under the paid label, and bill33 in bold under the change label. Each one
            ' moves x down one height.
            str = data_row21.Item("price")
            width = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
            End If

            G.DrawString(str, font21, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf)
            y1 = y1 + width
            If close_lan = "1" Or close_lan = "3" Then
                str = "رصيد الفاتورة"
            ElseIf close_lan = "2" Then
                str = "Total"
            End If
            width = wsize - width
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
            End If
            G.DrawString(str, font21, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf1)
            y1 = x1
            x = x + height

            str = data_row21.Item("bill32")
            width = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
            End If

            G.DrawString(str, font2, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf)
            y1 = y1 + width
            If close_lan = "1" Or close_lan = "3" Then
                str = "المــدفــوع"
            ElseIf close_lan = "2" Then
                str = "Paid"
            End If
            width = wsize - width
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
            End If
            G.DrawString(str, font2, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf1)
            y1 = x1
            x = x + height

            str = data_row21.Item("bill33")
            width = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
            End If

            G.DrawString(str, font21, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf)
            y1 = y1 + width
            If close_lan = "1" Or close_lan = "3" Then
                str = "البــــاقـي"
            ElseIf close_lan = "2" Then
                str = "ُExchange"
            End If
            width = wsize - width
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(y1, x, width, height))
            End If
            G.DrawString(str, font21, Brushes.Black, New System.Drawing.RectangleF(y1, x + 1, width, height), sf1)
            y1 = x1
            x = x + height
            ' Up to four footer lines, bas222 to bas225, follow, each skipped when empty. They use
            ' font bas235 at size bas236, bold when bas237 is "1", centred in a 70 mm by 7 mm box,
            ' and each moves x down 10 mm.
            If bas222 <> "" Then
                Dim font As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    G.DrawString(bas222, font, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                Else
                    G.DrawString(bas222, font4, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                End If

                x = x + 10
            End If
            If bas223 <> "" Then
                Dim font As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    G.DrawString(bas223, font, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                Else
                    G.DrawString(bas223, font4, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                End If

                x = x + 10
            End If
            If bas224 <> "" Then
                Dim font As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    G.DrawString(bas224, font, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                Else
                    G.DrawString(bas224, font4, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                End If

                x = x + 10
            End If
            If bas225 <> "" Then
                Dim font As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim font4 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3 As StringFormat = New StringFormat
                sf3.Alignment = StringAlignment.Center
                If bas237 = "1" Then
                    G.DrawString(bas225, font, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                Else
                    G.DrawString(bas225, font4, Brushes.Black, New System.Drawing.RectangleF(0.5, x, 70, 7), sf3)
                End If

                x = x + 10
            End If

        Catch ex As Exception
            ' Any exception, for example a missing column or an image that is Nothing, stops
            ' drawing at that point and shows the message. The handler still returns normally, so
            ' whatever was already drawn stays on the page.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4719")
        End Try
    End Sub
End Class
