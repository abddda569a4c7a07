' Draws a single sales-invoice page in millimetres from the PrintDocument10.PrintPage handler on
' Form37. It reads every row of one invoice from table bill2 into a data set, then moves down the
' page with one running vertical cursor, k. The page holds an optional logo and header lines,
' invoice number, date, item count, seller and payment lines, an item table whose columns can each
' be switched on or off, a block of total rows, and optional footer lines. Column flags, widths,
' fonts, boxes and label language come from the bas### values and close_lan, which are read here
' but not set here, so they must be loaded before printing. Nothing is drawn when the query
' returns no rows, and HasMorePages is never set, so each print job produces one page.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports System.Runtime.CompilerServices
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call runs the query again and rebuilds the whole layout from the top. It overwrites
    ''' strSQL21, data_adapter21, data_set21, kk21 and data_row21, none of which are declared in
    ''' this method.
    ''' </summary>
    Sub PrintDocument10_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument10.PrintPage

        ' sf centres the value cells of the totals block; mysf3 further down left-aligns the
        ' labels next to them.
        Dim sf As New StringFormat
        ' k is the vertical cursor in millimetres. x is the height of one table line. y is the
        ' extra height the item-name cell gets when its ppu1 text is expected to wrap. a is the
        ' total table width measured from the heading row. i is the table's left edge.
        Dim k, x, y, i, a, y5 As Integer
        Dim val_num, SummHour As String
        Dim wa_num1 As String
        ' w usually holds the width of the column being drawn. During the wrap estimate, w and h
        ' hold the scaled character counts of ppu1 and bill12.
        Dim w, h As Integer
        Dim left_m As Integer
        ' y0 does for bill12 what y does for ppu1, and xxxx is the full height of the current item
        ' row. y and y0 start at 0, so the first item row is not pushed down by any earlier
        ' estimate.
        Dim y0, xxxx As Integer
        ' tt1 and tt2 hold the estimated number of wrapped lines for ppu1 and bill12; Math.Ceiling
        ' rounds them up to whole lines.
        Dim tt1, tt2 As Decimal

        sf.Alignment = StringAlignment.Center
        ' .. Initialize. ...

        With e.Graphics
            ' PageUnit makes every position and size below a millimetre value, while each Font is
            ' built with GraphicsUnit.Point, so font sizes stay in points.
            .PageUnit = GraphicsUnit.Millimeter
        End With
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        '===================================================================================
        y5 = 1
        ' Every row resets left_m to i, and a is measured from i, so the table and the totals
        ' block share the same left edge.
        i = 0


        ' bas217 sets the line height x used by the heading row, by each line inside an item row
        ' and by each total row.
        x = bas217

        ' Only rows whose bnumber and bill40 match the parameters and whose bill31 equals 2 are
        ' returned; every matching row becomes one item line.
        strSQL21 = "select * from bill2 where bnumber = @bnumber and  bill40=@bill40 and bill31 = 2"
        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
        ' Concatenating with "" turns a Nothing value into an empty string and any other value
        ' into text before it is bound to the parameter.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
        ' The bill40 filter comes from the text currently shown in ToolStripComboBox1, so the same
        ' invoice number can return different rows for different selections.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text & "")
        data_set21 = New DataSet
        ' Fill opens the connection itself if it is closed and closes it again afterwards.
        data_adapter21.Fill(data_set21)
        ' kk21 is the index of the last row: 0 for one row and -1 when nothing matched. It serves
        ' as the loop bound and, plus one, as the printed item count.
        kk21 = data_set21.Tables(0).Rows.Count - 1

        ' The whole layout sits inside this check, so an empty result leaves the page blank and no
        ' row is ever read from an empty table.
        If kk21 >= 0 Then

            ' k starts at the 1 mm top margin held in y5.
            k = y5
            ' When logooo is 1, the logo is drawn 35 by 25 mm at 15 mm from the left, and the
            ' cursor moves 26 mm, leaving a 1 mm gap below it.
            If logooo = 1 Then
                e.Graphics.DrawImage(PictureBox8.Image, 15, k, 35, 25)
                k = k + 26
            End If

            ' The first header line, bas218, uses its own font face and size (bas226, bas227) and
            ' is bold only when bas228 is "1". It is centred in a 70 mm box starting at 2.5 mm,
            ' and the cursor moves a fixed 11 mm however the text wraps.
            If bas218 <> "" Then

                Dim myfont3k As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfhk As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfck As New StringFormat
                sfck.Alignment = StringAlignment.Center

                If bas228 = "1" Then
                    e.Graphics.DrawString(bas218, myfont3k, Brushes.Black, New RectangleF(2.5, k, 70, 10), sfck)
                Else
                    e.Graphics.DrawString(bas218, myfnotfhk, Brushes.Black, New RectangleF(2.5, k, 70, 10), sfck)
                End If
                k = k + 11

            End If

            ' Header lines bas219, bas220 and bas221 share font bas229 at size bas230 and the bold
            ' flag bas231. An empty line is skipped without using any space; the others advance 7,
            ' 7 and 10 mm, and the last step leaves an extra gap before the invoice number.
            If bas219 <> "" Then

                Dim myfont3h As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas231 = "1" Then
                    e.Graphics.DrawString(bas219, myfont3h, Brushes.Black, New RectangleF(2.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas219, myfnotfh, Brushes.Black, New RectangleF(2.5, k, 70, 7), sfch)
                End If
                k = k + 7

            End If

            If bas220 <> "" Then

                Dim myfont3h As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas231 = "1" Then
                    e.Graphics.DrawString(bas220, myfont3h, Brushes.Black, New RectangleF(2.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas220, myfnotfh, Brushes.Black, New RectangleF(2.5, k, 70, 7), sfch)
                End If
                k = k + 7

            End If

            If bas221 <> "" Then

                Dim myfont3h As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas231 = "1" Then
                    e.Graphics.DrawString(bas221, myfont3h, Brushes.Black, New RectangleF(2.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas221, myfnotfh, Brushes.Black, New RectangleF(2.5, k, 70, 7), sfch)
                End If
                k = k + 10

            End If

            ' The header fields come from the last returned row. The loop later overwrites
            ' data_row21 and ends on that same last row, which then feeds the totals block.
            data_row21 = data_set21.Tables(0).Rows(kk21)

            ' .. Print Invoice Number  ...

            val_num = Val(data_row21.Item("bnumber"))


            ' Val parses bnumber as a number, so stored text such as "00123" prints as 123. The
            ' number is centred in a 30 mm box at 15 mm, with its Arabic label to the right at 37
            ' mm.
            Dim myfontt As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf1 As New StringFormat
            sf1.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfontt, Brushes.Black, New RectangleF(15, k, 30, 6), sf1)

            val_num = ":رقم الفاتورة"


            Dim myfontt3 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf4 As New StringFormat
            sf4.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfontt3, Brushes.Black, New RectangleF(37, k, 26, 6), sf4)


            ' Each of the three header rows takes 6 mm.
            k = k + 6

            ' print date 
            val_num = data_row21.Item("bill4")
            Dim myfonttt As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf17 As New StringFormat
            sf17.Alignment = StringAlignment.Center
            ' This row holds bill4 in a narrow 12 mm box at the far left, bdate from 12.5 mm, and
            ' the date label from 33.5 mm.
            e.Graphics.DrawString(val_num, myfonttt, Brushes.Black, New RectangleF(0.5, k, 12, 6), sf17)


            val_num = data_row21.Item("bdate")
            Dim myfonttt1 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf16 As New StringFormat
            sf16.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfonttt1, Brushes.Black, New RectangleF(12.5, k, 23, 6), sf16)

            val_num = "التاريخ"
            Dim myfonttt4 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf44 As New StringFormat
            sf44.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfonttt4, Brushes.Black, New RectangleF(33.5, k, 11, 6), sf44)


            ' kk21 + 1 gives the number of returned rows, for example 3 when kk21 is 2. The
            ' Integer is converted to text as it is assigned to val_num.
            val_num = kk21 + 1
            Dim myfontt2 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf2 As New StringFormat
            sf2.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfontt2, Brushes.Black, New RectangleF(45, k, 10, 6), sf2)

            val_num = "عدد المواد"
            Dim myfontt1 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf5 As New StringFormat
            sf5.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfontt1, Brushes.Black, New RectangleF(54, k, 15, 6), sf5)

            k = k + 6

            ' The third header row holds the seller name bname at 5 mm with its label at 35 mm,
            ' then payway at 50 mm with its label at 60 mm.
            val_num = data_row21.Item("bname")
            Dim myfont4 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf8 As New StringFormat
            sf8.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfontt2, Brushes.Black, New RectangleF(5, k, 30, 6), sf8)

            val_num = "البائع"
            Dim myfonttt7 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf7 As New StringFormat
            sf7.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfonttt7, Brushes.Black, New RectangleF(35, k, 10, 6), sf7)

            val_num = data_row21.Item("payway")
            Dim myfont5 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf9 As New StringFormat
            sf9.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfont5, Brushes.Black, New RectangleF(50, k, 10, 6), sf9)

            val_num = "الدفع"
            Dim myfont6 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf10 As New StringFormat
            sf10.Alignment = StringAlignment.Center
            e.Graphics.DrawString(val_num, myfont6, Brushes.Black, New RectangleF(60, k, 10, 6), sf10)

            k = k + 6

            ' The table font bas232 at size bas233 comes in three styles. Bold underlined is for
            ' headings without boxes, bold is for boxed headings and for cells when bas234 is "1",
            ' and regular is for all other cells.
            Dim myddfs As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim myddfs1 As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)


            Dim myddfs3 As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)

            ' mysf centres every heading and item cell horizontally inside its column box.
            Dim mysf As New StringFormat
            mysf.Alignment = StringAlignment.Center

            ' Each pass draws one item row. Columns run left to right in a fixed order: v_end,
            ' msum, sum3, discount, ppu, unit, amo, bill2, sum2, and then the item-name text. A
            ' column appears only when its flag (bas203 down to bas193) is "1", and each one moves
            ' left_m right by its width.
            For m2 = 0 To kk21
                data_row21 = data_set21.Tables(0).Rows(m2)

                ' The first item row starts right where the header ended, at the k left by the
                ' heading row below.
                If m2 = 0 Then


                    k = k
                    left_m = i
                Else


                    left_m = i
                    ' Later rows first move k down by the previous row's height: three or two
                    ' lines (bas192), plus the y and y0 left over from that row's wrap estimate.
                    ' Both are then cleared so the new row is estimated from scratch. Example:
                    ' with x = 5, bas192 = 1, y = 5 and y0 = 0, k moves 20 mm.
                    If bas192 = 1 Then
                        k = k + ((x * 3) + y + y0)

                    Else
                        k = k + ((x * 2) + y + y0)

                    End If
                    y = 0
                    y0 = 0
                End If

                ' The heading row is drawn only once, above the first item row and at the same k.
                ' The cursor then moves down x, so the first item row sits directly beneath it.
                If m2 = 0 Then

                    ' When bas204 is "1", each heading cell gets a box drawn with pen width bas239
                    ' and bold text; otherwise the text is bold and underlined with no box.
                    ' close_lan values 1 and 3 select the Arabic label and 2 selects the English
                    ' one; any other value leaves val_num unchanged.
                    If bas203 = "1" Then

                        If close_lan = "1" Then
                            val_num = "صلاحية"

                        ElseIf close_lan = "2" Then
                            val_num = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            val_num = "صلاحية"
                        End If

                        ' Each heading cell takes its width from the same bas21x setting that its
                        ' item cells use below, so heading and body columns line up.
                        w = bas216

                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))

                            ' The text rectangle starts 1 mm below the box top and keeps the box
                            ' height, so the label sits slightly lower inside its cell.
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        End If
                        ' left_m builds up across the enabled columns, so turning any column off
                        ' shifts every column after it to the left.
                        left_m = left_m + w
                    End If


                    If bas202 = "1" Then
                        If close_lan = "1" Then
                            val_num = "اجمالي"
                        ElseIf close_lan = "2" Then
                            val_num = "ٍTotal"
                        ElseIf close_lan = "3" Then
                            val_num = "اجمالي"
                        End If

                        w = bas215

                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If

                        left_m = left_m + w
                    End If

                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            val_num = "افرادي"
                        ElseIf close_lan = "2" Then
                            val_num = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            val_num = "افرادي"
                        End If

                        w = bas214


                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If
                        left_m = left_m + w
                    End If


                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            val_num = "خصم"
                        ElseIf close_lan = "2" Then
                            val_num = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            val_num = "خصم"
                        End If

                        w = bas213

                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If

                        left_m = left_m + w
                    End If


                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            val_num = "سعر"
                        ElseIf close_lan = "2" Then

                            val_num = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            val_num = "سعر"
                        End If

                        w = bas212
                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If

                        left_m = left_m + w
                    End If


                    If bas198 = "1" Then
                        If close_lan = "1" Then

                            val_num = "وحدة"
                        ElseIf close_lan = "2" Then

                            val_num = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            val_num = "وحدة"
                        End If

                        w = bas211

                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If

                        left_m = left_m + w
                    End If

                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            val_num = "كمية"

                        ElseIf close_lan = "2" Then

                            val_num = "ٍQuantity"
                        ElseIf close_lan = "3" Then
                            val_num = "كمية"
                        End If

                        w = bas210

                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If
                        left_m = left_m + w
                    End If


                    ' The bas196 and bas194 headings print the text held in bas182 and bas180
                    ' instead of a fixed label chosen by language.
                    If bas196 = "1" Then
                        val_num = bas182
                        w = bas209


                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If
                        left_m = left_m + w
                    End If

                    If bas194 = "1" Then
                        val_num = bas180

                        w = bas207


                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)


                        Else
                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If
                        left_m = left_m + w
                    End If

                    If bas193 = "1" Then

                        If close_lan = "1" Then
                            val_num = "اسم المادة"

                        ElseIf close_lan = "2" Then

                            val_num = "Item Name"

                        ElseIf close_lan = "3" Then
                            val_num = "اسم المادة"
                        End If

                        w = bas206
                        If bas204 = "1" Then
                            e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        Else

                            e.Graphics.DrawString(val_num, myddfs, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf)

                        End If

                        left_m = left_m + w
                    End If

                    ' After the heading row, a = left_m - i is the total width of the enabled
                    ' columns, and the totals rows use it as their full width. Example: enabled
                    ' widths of 12, 15 and 30 give a = 57. left_m then returns to the left edge.
                    k = k + x

                    a = left_m - i
                    left_m = i
                End If


                ' ppu1 and bill12 are the first two text lines of the item-name cell. Their
                ' character counts are used to estimate how many lines each will wrap to.
                SummHour = data_row21.Item("ppu1")
                wa_num1 = data_row21.Item("bill12")

                w = SummHour.ToString.Length
                h = wa_num1.ToString.Length
                ' The character counts are scaled by factors picked from the table font size
                ' bas233. Up to 9 uses 1.4 and 2; above 9 and below 10 uses 1.6 and 2.1; from 10
                ' to below 12 uses 1.83 and 2.5; 12 and above keeps the raw counts. Storing the
                ' result back into an Integer rounds it. Example: 25 characters at size 10 become
                ' 45.75, which rounds to 46.
                If bas233 <= 9 Then


                    w = w * 1.4
                    h = h * 2
                ElseIf bas233 > 9 And bas233 < 10 Then
                    w = w * 1.6
                    h = h * 2.1
                ElseIf bas233 >= 10 And bas233 < 12 Then

                    w = w * 1.83
                    h = h * 2.5

                End If

                ' If scaled ppu1 is wider than the name column bas206, the line count is the
                ' rounded-up ratio, and y adds one line height for every line beyond the first.
                ' Example: 46 against 30 gives 1.53, rounded up to 2, so with x = 5, y = 5. At 30
                ' or less, y stays 0.
                Dim sumgrid21 As Integer = w
                If sumgrid21 > bas206 Then
                    tt1 = (sumgrid21 / bas206)
                    tt1 = Math.Ceiling(tt1)
                    If tt1 > 1 Then
                        y = (x * tt1) - x
                    Else
                        y = 0
                    End If

                Else
                    tt1 = 1
                    y = 0
                End If

                ' The same estimate for bill12 produces y0, the extra height for the second line
                ' of the name cell.
                Dim sumgrid22 As Integer = h
                If sumgrid22 > bas206 Then
                    tt2 = (sumgrid22 / bas206)
                    tt2 = Math.Ceiling(tt2)
                    If tt2 > 1 Then
                        y0 = (x * tt2) - x
                    Else
                        y0 = 0
                    End If

                Else
                    tt2 = 1
                    y0 = 0
                End If


                ' xxxx is the full row height: three lines when bas192 is "1", otherwise two, plus
                ' y and y0. Example: x = 5, three lines, y = 5 and y0 = 0 give 20 mm.
                If bas192 = "1" Then
                    xxxx = (x * 3) + y + y0
                Else

                    xxxx = (x * 2) + y + y0
                End If


                ' Each item cell uses the same flag and width as its heading, in the same order.
                ' Its box spans the full row height xxxx so all borders in the row line up, while
                ' its text is limited to the first line, height x + y, starting 1 mm below the
                ' top.
                If bas203 = "1" Then


                    val_num = data_row21.Item("v_end")

                    w = bas216

                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    ' bas234 set to "1" prints the item cells in bold; any other value uses the
                    ' regular style.
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If

                If bas202 = "1" Then
                    val_num = data_row21.Item("msum")

                    w = bas215


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If


                If bas201 = "1" Then
                    val_num = data_row21.Item("sum3")

                    w = bas214


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If

                If bas200 = "1" Then
                    val_num = data_row21.Item("discount")

                    w = bas213


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If


                If bas199 = "1" Then
                    val_num = data_row21.Item("ppu")

                    w = bas212


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If

                ' The unit text comes from unite when close_lan is 1 or 3 and from bill27 when it
                ' is 2.
                If bas198 = "1" Then
                    If close_lan = "1" Then

                        val_num = data_row21.Item("unite")


                    ElseIf close_lan = "2" Then

                        val_num = data_row21.Item("bill27")


                    ElseIf close_lan = "3" Then

                        val_num = data_row21.Item("unite")

                    End If

                    w = bas211


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)


                    End If
                    left_m = left_m + w

                End If

                If bas197 = "1" Then


                    val_num = data_row21.Item("amo")

                    w = bas210


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If


                ' bill2 fills the column headed by bas182, and sum2 fills the one headed by
                ' bas180.
                If bas196 = "1" Then
                    val_num = data_row21.Item("bill2")

                    w = bas209

                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If

                If bas194 = "1" Then
                    val_num = data_row21.Item("sum2")

                    w = bas207


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)
                    Else
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k + 1, w, x + y), mysf)

                    End If
                    left_m = left_m + w

                End If

                ' The name cell stacks its lines. ppu1 starts at k with height x + y; bill12
                ' starts at k - 1 + x + y with height x + y0; when bas192 is "1", amo1 adds a
                ' third line at k - 1 + 2x + y + y0. The heights y and y0 are the same extras
                ' included in xxxx, so the stacked text fits inside the box.
                If bas193 = "1" Then

                    w = bas206
                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, xxxx))
                    End If
                    If bas234 = "1" Then
                        val_num = data_row21.Item("ppu1")
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k, w, x + y), mysf)
                        val_num = data_row21.Item("bill12")
                        e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k - 1 + x + y, w, x + y0), mysf)

                        If bas192 = "1" Then
                            val_num = data_row21.Item("amo1")
                            e.Graphics.DrawString(val_num, myddfs3, Brushes.Black, New RectangleF(left_m, k - 1 + x + y + x + y0, w, x), mysf)
                        End If
                    Else

                        val_num = data_row21.Item("ppu1")
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k, w, x + y), mysf)


                        val_num = data_row21.Item("bill12")
                        e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k - 1 + x + y, w, x + y0), mysf)


                        If bas192 = "1" Then
                            val_num = data_row21.Item("amo1")
                            e.Graphics.DrawString(val_num, myddfs1, Brushes.Black, New RectangleF(left_m, k - 1 + x + y + x + y0, w, x), mysf)
                        End If


                    End If

                    left_m = left_m + w

                End If

            Next
            ' The loop moves k only at the start of the next row, so the last row's height is
            ' added here; without it the totals would print over the last item row.
            k = k + xxxx

            ' Each total row has two cells. A value cell of width Val(bas215) + Val(bas212) sits
            ' at the left edge with centred text, and a label cell fills the rest of the width a
            ' with left-aligned text. Example: a = 57, bas215 = 12 and bas212 = 10 give cells of
            ' 22 and 35 mm.
            left_m = i

            Dim myddfs4 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim myddfs5 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)


            Dim mysf3 As New StringFormat
            mysf3.Alignment = StringAlignment.Near


            ' bill1, like every total below, is read from the last item row, which data_row21
            ' still holds after the loop; it prints in bold.
            val_num = Val(data_row21.Item("bill1"))

            w = Val(bas215) + Val(bas212)


            If bas204 = "1" Then
                e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
            End If

            e.Graphics.DrawString(val_num, myddfs5, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

            left_m = left_m + w
            ' Total labels are Arabic when close_lan is 1 or 3 and English when it is 2; any other
            ' value leaves val_num holding the number just printed.
            If close_lan = "1" Or close_lan = "3" Then
                val_num = "المجمــــوع"
            ElseIf close_lan = "2" Then
                val_num = "Total"
            End If
            w = a - w


            If bas204 = "1" Then
                e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
            End If
            e.Graphics.DrawString(val_num, myddfs5, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

            left_m = i

            k = k + x

            ' The invoice-discount row appears only when bill3 is not zero. Inside it, the
            ' net-after-discount row (bill104) appears only when amo5 or fdiscount is also
            ' non-zero.
            If data_row21.Item("bill3") <> 0 Then

                val_num = data_row21.Item("bill3")
                w = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If

                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

                left_m = left_m + w
                If close_lan = "1" Or close_lan = "3" Then
                    val_num = "خصم الفاتورة"
                ElseIf close_lan = "2" Then
                    val_num = "Invoice Discount"
                End If
                w = a - w


                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If
                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

                left_m = i

                k = k + x

                If Not (data_row21.Item("amo5") = 0 And data_row21.Item("fdiscount") = 0) Then

                    val_num = data_row21.Item("bill104")
                    w = Val(bas215) + Val(bas212)

                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                    End If

                    e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

                    left_m = left_m + w
                    If close_lan = "1" Or close_lan = "3" Then
                        val_num = "الصافي بعد الخصم"
                    ElseIf close_lan = "2" Then
                        val_num = "Total Net After Discount"
                    End If
                    w = a - w


                    If bas204 = "1" Then
                        e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                    End If
                    e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

                    left_m = i

                    k = k + x
                End If
            End If

            ' When amo5 is not zero, two rows follow: the VAT amount and the total after VAT from
            ' bill105.
            If data_row21.Item("amo5") <> 0 Then

                val_num = Val(data_row21.Item("amo5"))

                w = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If

                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

                left_m = left_m + w
                If close_lan = "1" Or close_lan = "3" Then

                    ' The DateTimePicker1 value is formatted as yyyy/MM/dd text and compared as a
                    ' string with bas719, bas722 and bas725, which orders dates correctly only
                    ' while those thresholds use the same zero-padded layout. The first threshold
                    ' at or after the date picks the rate bas654, bas720 or bas723; later dates
                    ' reach the last branch, whose condition holds for any value, and use bas726.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If (datese_vat <= bas719) Then
                        val_num = "%ضريبة القيمة المضافة " & bas654
                    ElseIf (datese_vat <= bas722) Then
                        val_num = "%ضريبة القيمة المضافة " & bas720
                    ElseIf (datese_vat <= bas725) Then
                        val_num = "%ضريبة القيمة المضافة " & bas723
                    ElseIf (datese_vat <> bas728) Or (datese_vat = bas728) Then
                        val_num = "%ضريبة القيمة المضافة " & bas726
                    End If
                ElseIf close_lan = "2" Then
                    ' The English label is plain "VAT" and does not show a rate.
                    val_num = "VAT"

                End If

                w = a - w


                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If
                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

                left_m = i

                k = k + x

                ' Val turns bill105 into a number before it is printed, which drops leading zeros
                ' as with the invoice number.
                val_num = Val(data_row21.Item("bill105"))


                w = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If

                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

                left_m = left_m + w
                If close_lan = "1" Or close_lan = "3" Then
                    val_num = "المجموع بعد الضريبة"
                ElseIf close_lan = "2" Then
                    val_num = "Total After VAT"
                End If

                w = a - w


                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If
                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

                left_m = i

                k = k + x

            End If

            ' The flat-discount row appears only when fdiscount is not zero, and it comes after
            ' the VAT rows.
            If data_row21.Item("fdiscount") <> 0 Then

                val_num = data_row21.Item("fdiscount")
                w = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If

                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

                left_m = left_m + w
                If close_lan = "1" Or close_lan = "3" Then
                    val_num = "خصم مقطوع"
                ElseIf close_lan = "2" Then
                    val_num = "Discount"
                End If
                w = a - w


                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If
                e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

                left_m = i

                k = k + x
            End If

            ' The bold final-total row (price) appears when at least one of amo5, fdiscount or
            ' bill3 is not zero. When all three are zero, the table goes straight from the bill1
            ' row to the paid and remainder rows.
            If Not (data_row21.Item("amo5") = 0 And data_row21.Item("fdiscount") = 0 And data_row21.Item("bill3") = 0) Then

                val_num = data_row21.Item("price")
                w = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If

                e.Graphics.DrawString(val_num, myddfs5, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

                left_m = left_m + w
                If close_lan = "1" Or close_lan = "3" Then
                    val_num = "المجموع النهائي"
                ElseIf close_lan = "2" Then
                    val_num = "Final Total"
                End If
                w = a - w


                If bas204 = "1" Then
                    e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
                End If
                e.Graphics.DrawString(val_num, myddfs5, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

                left_m = i

                k = k + x
            End If



            ' The paid amount bill32 and the remainder bill33 always print, in that order, with
            ' the remainder in bold.
            val_num = data_row21.Item("bill32")
            w = Val(bas215) + Val(bas212)

            If bas204 = "1" Then
                e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
            End If

            e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

            left_m = left_m + w
            If close_lan = "1" Or close_lan = "3" Then
                val_num = "المــدفــوع"
            ElseIf close_lan = "2" Then
                val_num = "Paid"
            End If
            w = a - w


            If bas204 = "1" Then
                e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
            End If
            e.Graphics.DrawString(val_num, myddfs4, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

            left_m = i

            k = k + x

            val_num = data_row21.Item("bill33")
            w = Val(bas215) + Val(bas212)

            If bas204 = "1" Then
                e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
            End If

            e.Graphics.DrawString(val_num, myddfs5, Brushes.Black, New RectangleF(left_m, k + 1, w, x), sf)

            left_m = left_m + w
            If close_lan = "1" Or close_lan = "3" Then
                val_num = "البــــاقـي"
            ElseIf close_lan = "2" Then
                val_num = "ُExchange"
            End If
            w = a - w


            If bas204 = "1" Then
                e.Graphics.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(left_m, k, w, x))
            End If
            e.Graphics.DrawString(val_num, myddfs5, Brushes.Black, New RectangleF(left_m, k + 1, w, x), mysf3)

            left_m = i

            k = k + x

            '-------------------------------------------------
            If bas222 <> "" Then

                ' Footer lines bas222 to bas225 share font bas235 at size bas236 and are bold when
                ' bas237 is "1". Each is a centred 70 mm box starting at 0.5 mm and 7 mm tall.
                ' Empty lines are skipped, and because the footer follows the table, its position
                ' depends on the row count and the wrap heights.
                Dim myfont3h As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    e.Graphics.DrawString(bas222, myfont3h, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas222, myfnotfh, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                End If
                k = k + 7

            End If
            If bas223 <> "" Then

                Dim myfont3h As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    e.Graphics.DrawString(bas223, myfont3h, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas223, myfnotfh, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                End If
                k = k + 7

            End If
            If bas224 <> "" Then

                Dim myfont3h As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    e.Graphics.DrawString(bas224, myfont3h, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas224, myfnotfh, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                End If
                k = k + 7

            End If
            If bas225 <> "" Then

                Dim myfont3h As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim myfnotfh As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sfch As New StringFormat
                sfch.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    e.Graphics.DrawString(bas225, myfont3h, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                Else
                    e.Graphics.DrawString(bas225, myfnotfh, Brushes.Black, New RectangleF(0.5, k, 70, 7), sfch)
                End If
                k = k + 7

            End If

        End If
    End Sub


End Class
