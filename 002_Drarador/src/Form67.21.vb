' Prints one sales invoice as a narrow receipt from the PrintPage handler of PrintDocument10,
' reading the invoice lines from SQL Server by invoice number and branch. The handler draws in
' millimetres and keeps two running vertical cursors. amin carries the logo, header lines and
' invoice details down to the item table, and y then carries the table, the totals rows and the
' footer lines. Column visibility, widths, fonts, borders and the header and footer texts all come
' from values this handler reads but never sets. Before printing, bill_num1, ToolStripComboBox1
' and DateTimePicker1 must hold the invoice number, the branch and the date used to pick the VAT
' rate.
Imports System.Drawing.Printing
Imports zxing
Imports zxing.QrCode
Imports System.Data.SqlClient
Imports System.IO.Ports
Partial Public Class Form67
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the whole receipt in one pass: logo and header lines, invoice details, the item table,
    ''' totals, then footer lines. HasMorePages is never set, so everything must fit on one page.
    ''' </summary>
    Public Sub PrintDocument10_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument10.PrintPage

        ' g is never assigned, so every row starts at the left edge with p = 0. y1 and V keep
        ' their values from one loop pass to the next.
        Dim g, p, font_height1, amin, y1, V, row_height As Integer
        ' font_height is a Double so that a fractional setting such as 4.5 survives. Every sum
        ' that mixes it with the Integer positions is rounded back to a whole millimetre when
        ' stored in y, row_height, y1, V or a Rectangle.
        Dim font_height As Double
        ' String_printer is reused for every piece of text drawn. It is assigned DataRow values
        ' and numbers directly, which relies on implicit conversion with Option Strict Off.
        Dim String_printer As String

        ' sf centres text and is used only for the value cells of the totals rows. Their label
        ' cells use sf7_ instead.
        Dim sf As New StringFormat With {.Alignment = StringAlignment.Center}
        Dim g3 As Graphics

        ' g3 refers to the same Graphics object as e.Graphics, so a setting made through either
        ' name applies to both.
        g3 = e.Graphics
        ' All coordinates and sizes below are in millimetres, matching a receipt about 70 mm wide.
        g3.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' y = 1 gives the 1 mm top margin of the header block. It is copied into amin below and
        ' becomes the table cursor only at the first item row.
        Dim y As Integer = 1
        ' x also serves as the row index. The For loop starts from its current value, so x must
        ' still be 0 when the loop begins, or the first rows would be skipped.
        Dim x As Integer = 0
        ' font_height (bas217) is the height of one text line in millimetres and the unit for all
        ' table and totals rows.
        font_height = bas217

        ' Only invoice lines with bill31 = 1 for the branch chosen in ToolStripComboBox1 are
        ' printed.
        strSQL21 = "select * from bill2 where bnumber = @bnumber and  bill40=@bill40 and bill31 = 1"

        ' The query text is fixed and both values travel as parameters, so the invoice number and
        ' the branch name are never spliced into the SQL.
        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
        ' Appending "" passes the invoice number as a string parameter.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1 & "")
        ' The branch filter compares with the combo box text exactly as shown. A text that matches
        ' no stored bill40 returns no rows, and the page stays blank.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
        ' A new DataSet for each print keeps rows from an earlier print from mixing in. Fill puts
        ' the single result set in Tables(0), and any database error it raises is not caught
        ' inside this handler.
        data_set21 = New DataSet
        data_adapter21.Fill(data_set21)
        ' kk21 is the index of the last matching row. With no rows it is -1 and the whole page is
        ' left blank.
        kk21 = data_set21.Tables(0).Rows.Count - 1

        ' Every drawing step sits inside this test, the header and footer included, so an invoice
        ' with no printable lines produces an empty page.
        If kk21 >= 0 Then

            ' amin is the vertical cursor for the part above the table. Each block draws at amin
            ' and then moves it down by that block's own height.
            amin = y
            ' The logo is scaled into a 35 x 25 mm box, and the next line starts 1 mm below it.
            If logooo = 1 Then
                ' The logo box spans 15 to 50 mm across. PictureBox8 must hold an image whenever
                ' logooo is 1, because DrawImage needs a non-null image.
                g3.DrawImage(PictureBox8.Image, 15, amin, 35, 25)
                amin = amin + 26
            End If

            ' Each header line prints only when its text is non-empty, so unused lines take no
            ' space.
            If bas218 <> "" Then
                ' The first header line has its own font family bas226, point size bas227 and bold
                ' switch bas228. Both the bold and the regular font are built, and one of them is
                ' chosen below.
                Dim drawFont6 As New Font(bas226, bas227, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont5 As New Font(bas226, bas227, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf4 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas228 = "1" Then
                    ' This box is 10 mm tall, 3 mm taller than the later header lines, so a larger
                    ' first line fits. Text that wraps past the box height is clipped, because
                    ' DrawString clips to its layout rectangle by default.
                    g3.DrawString(bas218, drawFont6, Brushes.Black, New RectangleF(2.5, amin, 70, 10), sf4)

                Else
                    g3.DrawString(bas218, drawFont5, Brushes.Black, New RectangleF(2.5, amin, 70, 10), sf4)

                End If
                ' 11 mm is the 10 mm box plus a 1 mm gap.
                amin = amin + 11

            End If

            ' Header lines two to four share one font family (bas229), size (bas230) and bold
            ' switch (bas231), so they cannot be styled apart.
            If bas219 <> "" Then
                Dim drawFont3 As New Font(bas229, bas230, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont4 As New Font(bas229, bas230, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf2 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas231 = "1" Then
                    g3.DrawString(bas219, drawFont3, Brushes.Black, New RectangleF(2.5, amin, 70, 7), sf2)

                Else
                    g3.DrawString(bas219, drawFont4, Brushes.Black, New RectangleF(2.5, amin, 70, 7), sf2)

                End If
                ' The middle header lines advance exactly their 7 mm box height, with no gap
                ' between them.
                amin = amin + 7

            End If
            If bas220 <> "" Then
                Dim drawFont3 As New Font(bas229, bas230, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont4 As New Font(bas229, bas230, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf2 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas231 = "1" Then
                    g3.DrawString(bas220, drawFont3, Brushes.Black, New RectangleF(2.5, amin, 70, 7), sf2)

                Else
                    g3.DrawString(bas220, drawFont4, Brushes.Black, New RectangleF(2.5, amin, 70, 7), sf2)

                End If
                amin = amin + 7

            End If
            ' Example: with the logo and all four header lines set, the invoice details start at 1
            ' + 26 + 11 + 7 + 7 + 10 = 62 mm.
            If bas221 <> "" Then
                Dim drawFont3 As New Font(bas229, bas230, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont4 As New Font(bas229, bas230, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf2 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas231 = "1" Then
                    g3.DrawString(bas221, drawFont3, Brushes.Black, New RectangleF(2.5, amin, 70, 7), sf2)

                Else
                    g3.DrawString(bas221, drawFont4, Brushes.Black, New RectangleF(2.5, amin, 70, 7), sf2)

                End If
                ' The last header line leaves 3 mm below its 7 mm box before the invoice details.
                amin = amin + 10

            End If
            ' Invoice-level fields are read from the last line, on the expectation that every line
            ' of the invoice carries the same values.
            data_row21 = data_set21.Tables(0).Rows(kk21)

            ' Because of the query filter, bill40 equals the branch chosen in the combo box, so
            ' this prints that branch name as stored in the row.
            String_printer = data_row21.Item("bill40")
            Dim drawFont As New Font("Arial", 10, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim sf1 As New StringFormat With {.Alignment = StringAlignment.Far}
            ' Far alignment pushes the value to the right edge of its 0–24 mm box, next to its
            ' label. The label box begins at 20 mm, so the two boxes overlap by 4 mm.
            g3.DrawString(String_printer, drawFont, Brushes.Black, New RectangleF(0, amin, 24, 6), sf1)

            String_printer = ":اسم الفرع"
            Dim drawFont_ As New Font("Arial", 10, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim sf1_ As New StringFormat With {.Alignment = StringAlignment.Far}
            g3.DrawString(String_printer, drawFont_, Brushes.Black, New RectangleF(20, amin, 18, 6), sf1_)

            ' Val prints the number without leading zeros or trailing text, so "0012" prints as
            ' 12.
            String_printer = Val(data_row21.Item("bnumber"))
            Dim drawFont1 As New Font("Arial", 10, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim sf3 As New StringFormat
            sf3.Alignment = StringAlignment.Far
            ' The invoice number box runs 40–59 mm and its label 54–72 mm, mirroring the branch
            ' pair on the right half of the same line.
            g3.DrawString(String_printer, drawFont1, Brushes.Black, New RectangleF(40, amin, 19, 6), sf3)

            String_printer = ":رقم الفاتورة"
            Dim drawFont_1 As New Font("Arial", 10, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim sf_ As New StringFormat
            sf_.Alignment = StringAlignment.Far
            g3.DrawString(String_printer, drawFont_1, Brushes.Black, New RectangleF(54, amin, 18, 6), sf_)

            ' Each line of invoice details is 6 mm high, the height of its boxes.
            amin = amin + 6

            String_printer = data_row21.Item("bill4")
            Dim drawFont8 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf8 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' bill4 goes in the narrow 12 mm box at the left end of the second details line, so a
            ' long value wraps or is clipped.
            g3.DrawString(String_printer, drawFont8, Brushes.Black, New RectangleF(0.5, amin, 12, 6), sf8)

            ' The date is printed in whatever text form the stored value converts to. Its 23 mm
            ' box may wrap or clip a long form.
            String_printer = data_row21.Item("bdate")
            Dim drawFont9 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf9 As New StringFormat With {.Alignment = StringAlignment.Center}
            g3.DrawString(String_printer, drawFont9, Brushes.Black, New RectangleF(12.5, amin, 23, 6), sf9)

            String_printer = "التاريخ"
            Dim drawFont10 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf10 As New StringFormat With {.Alignment = StringAlignment.Center}
            g3.DrawString(String_printer, drawFont10, Brushes.Black, New RectangleF(33.5, amin, 11, 6), sf10)

            ' The item count is the number of lines the query returned.
            String_printer = kk21 + 1
            Dim drawFont11 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf11 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' Example: four returned lines give kk21 = 3, so 4 is printed.
            g3.DrawString(String_printer, drawFont11, Brushes.Black, New RectangleF(45, amin, 10, 6), sf11)

            String_printer = "عدد المواد"
            Dim drawFont12 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf12 As New StringFormat With {.Alignment = StringAlignment.Center}
            g3.DrawString(String_printer, drawFont12, Brushes.Black, New RectangleF(54, amin, 15, 6), sf12)

            amin = amin + 6

            String_printer = data_row21.Item("bname")
            Dim drawFont13 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf13 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' The bname value takes the 5–35 mm box, and its label sits right of it at 35–45 mm.
            g3.DrawString(String_printer, drawFont11, Brushes.Black, New RectangleF(5, amin, 30, 6), sf13)

            String_printer = "البائع"
            Dim drawFont14 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf14 As New StringFormat With {.Alignment = StringAlignment.Center}
            g3.DrawString(String_printer, drawFont14, Brushes.Black, New RectangleF(35, amin, 10, 6), sf14)


            String_printer = data_row21.Item("payway")
            Dim drawFont15 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf15 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' The payway value sits in a 10 mm box beside its label on the same line, so a long
            ' value wraps or is clipped.
            g3.DrawString(String_printer, drawFont15, Brushes.Black, New RectangleF(50, amin, 10, 6), sf15)

            String_printer = "الدفع"
            Dim drawFont16 As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim sf16 As New StringFormat With {.Alignment = StringAlignment.Center}
            g3.DrawString(String_printer, drawFont16, Brushes.Black, New RectangleF(60, amin, 10, 6), sf16)

            ' amin now marks the top of the item table. It is handed to y when the first row is
            ' drawn.
            amin = amin + 6

            ' drawFont88, bold and underlined, marks headers when cells have no borders. drawFont7
            ' is used for boxed headers and, when bas234 is "1", for bold body text.
            Dim drawFont88 As New Font(bas232, bas233, System.Drawing.FontStyle.Bold Or FontStyle.Underline, System.Drawing.GraphicsUnit.Point)
            ' drawFont2 is the regular body font. All three table fonts share family bas232 and
            ' size bas233, and bas233 also chooses the wrap factors below.
            Dim drawFont2 As New Font(bas232, bas233, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim drawFont7 As New Font(bas232, bas233, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

            ' sf7 centres the text of every table header and data cell.
            Dim sf7 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' kk21 is read once when the loop starts, and each pass draws one invoice line.
            For x = x To kk21
                data_row21 = data_set21.Tables(0).Rows(x)
                ' y1 and V still hold the wrap heights of the previous row here, because this pass
                ' computes them further down. The advance below therefore moves past the row
                ' already drawn, not the current one.
                If x = 0 Then
                    ' The first row's y is the table top. The header is drawn at that position,
                    ' and y then moves down one line before the row's own cells.
                    y = amin
                    p = g
                Else
                    ' p restarts at the left edge for every row.
                    p = g
                    If bas192 = 1 Then
                        ' Example: with font_height 5 and a three-line name cell the step is 15
                        ' mm, plus any y1 and V carried over from the previous row.
                        y = y + font_height * 3 + y1 + V
                    Else
                        y = y + font_height * 2 + y1 + V
                    End If

                    y1 = 0
                    V = 0
                End If
                ' Column headers are drawn once, above the first item, in the same order and
                ' widths as the data cells below. Adding or moving a column must change both lists
                ' alike, or the headers will not line up.
                If x = 0 Then
                    ' The switches from bas203 down to bas193 decide which columns exist. Left to
                    ' right, the English headings run Validity, Total, Price, Discount, Price,
                    ' Unit, QTTY, the bas182 column, the bas180 column and Item Name last.
                    If bas203 = "1" Then
                        ' close_lan "1" and "3" both give Arabic headings, and "2" gives English.
                        If close_lan = "1" Then
                            String_printer = "صلاحية"
                        ElseIf close_lan = "2" Then
                            String_printer = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            String_printer = "صلاحية"
                        End If
                        ' Here font_height1 holds a column width in millimetres, not a height.
                        ' Each column reads its own width setting.
                        font_height1 = bas216
                        If bas204 = "1" Then
                            ' Rectangle takes whole numbers, so a fractional font_height is
                            ' rounded for the border but not for the RectangleF text area. For
                            ' example, 4.5 gives a 4 mm box around a 4.5 mm text area.
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            ' Header text starts 1 mm below the cell top, and every header cell is
                            ' one font_height tall.
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            ' Without borders the header is set apart by the bold, underlined font
                            ' instead of a box. Cell positions and widths stay the same.
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        ' Moving p right by the width places the next enabled column directly
                        ' after this one. A disabled column takes no space.
                        p = p + font_height1
                    End If

                    If bas202 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "اجمالي"
                        ElseIf close_lan = "2" Then
                            String_printer = "ٍTotal"
                        ElseIf close_lan = "3" Then
                            String_printer = "اجمالي"
                        End If
                        ' Example: with only the validity column (12 mm) before it, the total
                        ' heading starts at p = 12 and ends at 12 + bas215.
                        font_height1 = bas215
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "افرادي"
                        ElseIf close_lan = "2" Then
                            ' Under English, both this column and the next price column are headed
                            ' "Price".
                            String_printer = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            String_printer = "افرادي"
                        End If
                        font_height1 = bas214
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "خصم"
                        ElseIf close_lan = "2" Then
                            String_printer = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            String_printer = "خصم"
                        End If
                        font_height1 = bas213
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "سعر"
                        ElseIf close_lan = "2" Then
                            String_printer = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            String_printer = "سعر"
                        End If
                        font_height1 = bas212
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "وحدة"
                        ElseIf close_lan = "2" Then
                            String_printer = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            String_printer = "وحدة"
                        End If
                        font_height1 = bas211
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "كمية"
                        ElseIf close_lan = "2" Then
                            String_printer = "QTTY"
                        ElseIf close_lan = "3" Then
                            String_printer = "كمية"
                        End If
                        font_height1 = bas210
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    If bas196 = "1" Then
                        ' This column's heading is the configured text in bas182, with no language
                        ' switch. The same holds for bas180 below.
                        String_printer = bas182
                        font_height1 = bas209
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If


                    If bas194 = "1" Then
                        String_printer = bas180
                        font_height1 = bas207
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If

                    ' The item name column always comes last, and its width bas206 is also the
                    ' divisor of the wrap estimate below.
                    If bas193 = "1" Then
                        If close_lan = "1" Then
                            String_printer = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            String_printer = "Item Name"
                        ElseIf close_lan = "3" Then
                            String_printer = "اسم المادة"
                        End If
                        font_height1 = bas206
                        If bas204 = "1" Then
                            g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height))
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        Else
                            g3.DrawString(String_printer, drawFont88, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7)
                        End If
                        p = p + font_height1
                    End If
                    ' Data rows start one header height below the header.
                    y = y + font_height
                    ' Header cells were laid from p = g, so p - g is the summed width of every
                    ' enabled column. From here on amin holds the table width, and every totals
                    ' row splits it into a value cell and a label cell. Example: with only the
                    ' total (15), price (12) and name (30) columns on, amin becomes 57.
                    amin = p - g
                    p = g
                End If
                ' Estimates how many lines ppu1 and bill12 wrap onto in the name column. The
                ' character count is scaled by a per-size factor to an approximate width in
                ' millimetres, then compared with the column width bas206.
                String_printer = data_row21.Item("ppu1")

                ' bill12 is the second text in the name cell. Its length sets V, just as ppu1's
                ' length sets y1.
                Dim strHello As String = data_row21.Item("bill12")
                ' Length counts characters, not rendered width, so the line estimate is only
                ' approximate.
                Dim count As Integer = String_printer.ToString.Length
                Dim count_ As Integer = strHello.ToString.Length

                ' Example: 10 characters at size 9 give 10 * 1.4 = 14 for ppu1 and 10 * 2 = 20 for
                ' bill12. Sizes of 12 and above match no branch and keep the raw counts.
                If bas233 <= 9 Then
                    ' Storing the Double product in an Integer rounds it, so 7 * 1.4 = 9.8 becomes
                    ' 10.
                    count = count * 1.4
                    count_ = count_ * 2

                ElseIf bas233 > 9 And bas233 < 10 Then
                    ' This branch is reached only by fractional sizes strictly between 9 and 10,
                    ' such as 9.5.
                    count = count * 1.6
                    count_ = count_ * 2.1
                ElseIf bas233 >= 10 And bas233 < 12 Then
                    count = count * 1.83
                    count_ = count_ * 2.5

                End If

                Dim a As Integer = count
                ' A scaled width exactly equal to the column width still counts as one line, with
                ' no extra height.
                If a > bas206 Then

                    Dim b As Decimal
                    ' Example: 30 characters at size 9 give 30 * 1.4 = 42. With bas206 = 30, 42 /
                    ' 30 rounds up to 2 lines, so y1 = font_height * 2 - font_height, one extra
                    ' line.
                    b = a / bas206
                    b = Math.Ceiling(b)
                    If b > 1 Then
                        ' y1 is an Integer, so a fractional font_height is rounded. With 4.5 and b
                        ' = 3, 13.5 - 4.5 = 9.
                        y1 = (font_height * b) - font_height
                    Else
                        y1 = 0
                    End If
                Else
                    y1 = 0
                End If
                ' c carries the scaled bill12 width for the same comparison against the name
                ' column.
                Dim c As Integer = count_


                If c > bas206 Then

                    Dim d As Decimal
                    ' Example: 20 characters at size 10 give 20 * 2.5 = 50. With bas206 = 30, 50 /
                    ' 30 = 1.67 rounds up to 2, so V becomes one font_height.
                    d = c / bas206
                    d = Math.Ceiling(d)
                    If d > 1 Then
                        ' V is the same extra height for bill12, worked out from count_ and its
                        ' larger factor.
                        V = (font_height * d) - font_height
                    Else
                        V = 0
                    End If
                Else
                    V = 0
                End If


                ' Every cell box in the row uses this height so the borders line up. Single-value
                ' cells still draw their text only within the first font_height + y1.
                If bas192 = "1" Then
                    ' Example: font_height 5, y1 = 5 and V = 0 give a three-line row of 15 + 5 =
                    ' 20 mm. With font_height 4.5, the 13.5 part makes the row 14 mm before y1 and
                    ' V are added.
                    row_height = font_height * 3 + y1 + V
                Else

                    row_height = font_height * 2 + y1 + V
                End If


                ' Each data cell reads the field under its header: v_end, bill103, sum3, discount,
                ' ppu, unite or bill27, amo, bill2, sum2, and last the name cell.
                If bas203 = "1" Then

                    String_printer = data_row21.Item("v_end")
                    font_height1 = bas216
                    If bas204 = "1" Then
                        ' Borders are drawn only when bas204 is "1", with pen width bas239. The
                        ' box spans the full row_height even though the text box is shorter.
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        ' Without bas234 the regular drawFont2 is used. The text box is
                        ' font_height + y1 tall, so a long value in a narrow column is clipped
                        ' there while its border still spans the whole row.
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If
                If bas202 = "1" Then

                    String_printer = data_row21.Item("bill103")
                    font_height1 = bas215
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If

                If bas201 = "1" Then

                    String_printer = data_row21.Item("sum3")
                    font_height1 = bas214
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If
                If bas200 = "1" Then
                    String_printer = data_row21.Item("discount")
                    font_height1 = bas213
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If
                If bas199 = "1" Then

                    String_printer = data_row21.Item("ppu")
                    font_height1 = bas212
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If

                If bas198 = "1" Then
                    ' Language "2" reads the unit from bill27; the other languages read it from
                    ' unite.
                    If close_lan = "1" Then
                        String_printer = data_row21.Item("unite")

                    ElseIf close_lan = "2" Then
                        ' bill27 is read only when close_lan is "2". Any other language value
                        ' reads unite, or keeps the previous cell's text if it is not "1" or "3".
                        String_printer = data_row21.Item("bill27")

                    ElseIf close_lan = "3" Then
                        String_printer = data_row21.Item("unite")

                    End If

                    font_height1 = bas211
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If

                If bas197 = "1" Then

                    String_printer = data_row21.Item("amo")
                    font_height1 = bas210
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If

                If bas196 = "1" Then

                    ' bill2 fills the column headed by the bas182 text, and sum2 fills the column
                    ' headed by the bas180 text.
                    String_printer = data_row21.Item("bill2")
                    font_height1 = bas209
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then

                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If
                If bas194 = "1" Then
                    String_printer = data_row21.Item("sum2")
                    font_height1 = bas207
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then
                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    Else
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height + y1), sf7)
                    End If
                    p = p + font_height1
                End If
                ' The name cell stacks ppu1, then bill12, then amo1 when bas192 is "1". Each block
                ' starts where the one above ends, grown by its own wrap height, y1 or V.
                If bas193 = "1" Then


                    ' The name cell uses the same width bas206 that the wrap estimate divided by,
                    ' so the estimate and the drawn box agree.
                    font_height1 = bas206
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, row_height))
                    End If
                    If bas234 = "1" Then
                        String_printer = data_row21.Item("ppu1")


                        ' ppu1 starts at the row top itself, 1 mm higher than the text of the
                        ' other cells.
                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y, font_height1, font_height + y1), sf7)
                        String_printer = data_row21.Item("bill12")
                        ' Example: with y = 40, font_height 5 and y1 = 5, bill12 starts at 40 - 1
                        ' + 5 + 5 = 49 mm, in a box 5 + V tall.
                        g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y - 1 + font_height + y1, font_height1, font_height + V), sf7)
                        If bas192 = "1" Then
                            String_printer = data_row21.Item("amo1")
                            ' amo1 starts font_height + V below bill12. With V = 0 that is 54 mm,
                            ' and its box has no wrap allowance.
                            g3.DrawString(String_printer, drawFont7, Brushes.Black, New RectangleF(p, y - 1 + font_height + y1 + font_height + V, font_height1, font_height), sf7)
                        End If
                    Else
                        ' This branch repeats the bold branch with drawFont2, so a change to the
                        ' name cell positions must be made in both branches.
                        String_printer = data_row21.Item("ppu1")

                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y, font_height1, font_height + y1), sf7)
                        String_printer = data_row21.Item("bill12")
                        g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y - 1 + font_height + y1, font_height1, font_height + V), sf7)
                        If bas192 = "1" Then
                            String_printer = data_row21.Item("amo1")
                            g3.DrawString(String_printer, drawFont2, Brushes.Black, New RectangleF(p, y - 1 + font_height + y1 + font_height + V, font_height1, font_height), sf7)
                        End If
                    End If
                    ' After the name column, p is the row's right edge. That edge equals the table
                    ' width held in amin, because data cells use the same widths as the header.
                    p = p + font_height1
                End If



            Next

            ' The loop only advances when the next row starts, so the last row's height is added
            ' here before the totals begin.
            y = y + row_height


            ' After the loop data_row21 is the last row again, the same one the header used, so
            ' the invoice-level fields below are read from it.
            p = g
            ' The totals rows use a fixed Arial 11 font, independent of the table font settings.
            Dim drawFont2_ As New Font("Arial", 11, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
            Dim drawFont7_ As New Font("Arial", 11, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            ' sf7_ aligns each label to the near edge of its label cell, while the values are
            ' centred with sf.
            Dim sf7_ As New StringFormat With {.Alignment = StringAlignment.Near}

            ' Val turns the stored total into a number before printing, so "150.00" prints as 150
            ' and any trailing text is dropped.
            String_printer = Val(data_row21.Item("bill1"))
            ' The value cell spans the widths of the total and price columns whether or not those
            ' columns are shown. Val keeps the sum numeric if the settings are held as text.
            font_height1 = Val(bas215) + Val(bas212)
            ' bas204 also controls the borders of the totals cells, so they match the table style.
            If bas204 = "1" Then
                ' Each totals row is 2 * font_height - 2 tall. The Arabic label sits at the top
                ' and the English one font_height - 2 lower, so with font_height 5 the row is 8 mm
                ' and the offset 3 mm.
                g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
            End If
            ' The total value is bold, as are the final total and the change amount.
            g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

            ' p moves past the value cell, so the label cell sits to its right and ends at the
            ' table's right edge.
            p = p + font_height1
            ' The label cell takes what is left of the table width, e.g. 57 - 27 = 30 mm.
            font_height1 = amin - font_height1
            If bas204 = "1" Then
                g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
            End If

            String_printer = "المجمــــوع"
            ' The Arabic and English labels share one cell and are drawn one under the other, at
            ' offsets 0 and font_height - 2.
            g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)

            String_printer = "Total"
            g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
            p = g
            ' Example: with font_height 5, y moves down 5 + 3 = 8 mm, which matches the box
            ' height.
            y = y + font_height + (font_height - 2)
            ' The net after discount appears here only when there is no VAT amount and no fixed
            ' discount.
            If data_row21.Item("bill3") <> 0 Then
                ' bill3 is printed as stored, without Val, so its own decimal form appears.
                String_printer = data_row21.Item("bill3")
                ' Example: bas215 = 15 and bas212 = 12 make the value cell 27 mm wide in every
                ' totals row.
                font_height1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

                p = p + font_height1
                ' Every totals row splits the same table width amin the same way, so the value and
                ' label cells of all rows line up.
                font_height1 = amin - font_height1
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If

                String_printer = "خصم الفاتورة"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)

                String_printer = "Invoice Discount"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
                p = g
                y = y + font_height + (font_height - 2)
                ' This row sits inside the bill3 test, so it also needs a nonzero bill3. And
                ' evaluates both sides, so both fields are read every time.
                If data_row21.Item("amo5") = 0 And data_row21.Item("fdiscount") = 0 Then

                    ' bill104 is printed as stored, as the amount after the invoice discount.
                    String_printer = data_row21.Item("bill104")
                    font_height1 = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                    End If
                    g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

                    p = p + font_height1
                    font_height1 = amin - font_height1

                    If bas204 = "1" Then
                        g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                    End If

                    String_printer = "الصافي بعد الخصم"
                    g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)

                    String_printer = "Total Net After Discount"
                    g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
                    p = g
                    y = y + font_height + (font_height - 2)
                End If
            End If
            ' Comparing the CStr text with 0 converts it back to a number, so "0.00" counts as
            ' zero and the VAT rows are skipped.
            If CStr(data_row21.Item("amo5")) <> 0 Then

                ' The VAT amount goes in the value cell, while the label cell shows the rate text.
                String_printer = Val(data_row21.Item("amo5"))
                font_height1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

                p = p + font_height1
                font_height1 = amin - font_height1

                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If

                ' The yyyy/MM/dd form is zero-padded and year first, so comparing it as text with
                ' thresholds in the same form follows calendar order. The date comes from
                ' DateTimePicker1, not from the invoice's bdate.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                ' The thresholds are tested in order and the first one not earlier than the date
                ' wins. bas719, bas722 and bas725 must therefore be ascending for each period to
                ' get its own rate; a date after bas725 takes the last rate, bas726.
                If datese_vat <= bas719 Then
                    ' The rate is appended as text after the Arabic label. For example, a rate
                    ' setting of 15 prints the label followed by 15.
                    String_printer = "%ضريبة القيمة المضافة " & bas654
                ElseIf datese_vat <= bas722 Then
                    ' Because each test uses <=, a date equal to bas722 still takes bas720 rather
                    ' than the next rate.
                    String_printer = "%ضريبة القيمة المضافة " & bas720

                ElseIf datese_vat <= bas725 Then
                    String_printer = "%ضريبة القيمة المضافة " & bas723

                Else
                    String_printer = "%ضريبة القيمة المضافة " & bas726
                End If
                ' Only the label cell shows the rate. The VAT row is always followed directly by
                ' the total-after-VAT row.
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)

                String_printer = "VAT"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
                p = g
                y = y + font_height + (font_height - 2)


                ' bill105 goes through Val like the first total, so it prints without trailing
                ' zeros.
                String_printer = Val(data_row21.Item("bill105"))

                font_height1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

                p = p + font_height1
                If close_lan = "1" Or close_lan = "3" Then
                    String_printer = "المجموع بعد الضريبة"
                ElseIf close_lan = "2" Then
                    String_printer = "Total After VAT"
                End If
                font_height1 = amin - font_height1
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If

                ' The label cell always carries both the Arabic and the English text, whatever
                ' close_lan holds.
                String_printer = "المجموع بعد الضريبة"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)

                String_printer = "Total After VAT"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
                p = g
                y = y + font_height + (font_height - 2)
            End If
            ' The fixed discount row prints after any VAT rows and does not depend on bill3 or
            ' amo5.
            If data_row21.Item("fdiscount") <> 0 Then
                String_printer = data_row21.Item("fdiscount")
                font_height1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

                p = p + font_height1
                font_height1 = amin - font_height1
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If

                String_printer = "خصم مقطوع"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)
                String_printer = "Discount"
                g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
                p = g
                y = y + font_height + (font_height - 2)
            End If
            ' The final total row appears only when no invoice discount, VAT or fixed discount was
            ' printed above.
            If data_row21.Item("amo5") = 0 And data_row21.Item("fdiscount") = 0 And data_row21.Item("bill3") = 0 Then

                ' The price field is printed as stored and in bold, as the final amount.
                String_printer = data_row21.Item("price")
                font_height1 = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If
                g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)

                p = p + font_height1
                font_height1 = amin - font_height1

                If bas204 = "1" Then
                    g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
                End If
                String_printer = "المجموع النهائي"
                g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)
                String_printer = "Final Total"
                g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
                p = g
                y = y + font_height + (font_height - 2)

            End If


            ' The paid and change rows are always printed, whatever discounts apply.
            String_printer = data_row21.Item("bill32")
            font_height1 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
            End If
            ' The paid amount is printed in the regular font.
            g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)
            p = p + font_height1
            font_height1 = amin - font_height1

            If bas204 = "1" Then
                g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
            End If
            String_printer = "المــدفــوع"
            g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)
            String_printer = "Paid"
            g3.DrawString(String_printer, drawFont2_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
            p = g
            y = y + font_height + (font_height - 2)

            ' bill33 fills the last totals row and is printed in bold.
            String_printer = data_row21.Item("bill33")
            font_height1 = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
            End If

            g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf)
            p = p + font_height1
            font_height1 = amin - font_height1
            If bas204 = "1" Then
                g3.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(p, y, font_height1, font_height + font_height - 2))
            End If
            String_printer = "البــــاقـي"
            g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1, font_height1, font_height), sf7_)
            String_printer = "Exchange"
            g3.DrawString(String_printer, drawFont7_, Brushes.Black, New RectangleF(p, y + 1 + (font_height - 2), font_height1, font_height), sf7_)
            p = g
            y = y + font_height + (font_height - 2)

            ' Footer lines are centred in a 70 mm box and each takes 7 mm. An empty text is
            ' skipped and leaves no gap.
            If bas222 <> "" Then
                ' All four footer lines share font family bas235, size bas236 and bold switch
                ' bas237.
                Dim drawFont25 As New Font(bas235, bas236, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont26 As New Font(bas235, bas236, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf20 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas237 = "1" Then
                    ' Footer boxes start at 0.5 mm, 2 mm left of the header boxes at 2.5 mm.
                    g3.DrawString(bas222, drawFont25, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf20)

                Else
                    g3.DrawString(bas222, drawFont26, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf20)

                End If
                ' Each footer line advances 7 mm with no gap, the same as its box height.
                y = y + 7

            End If


            ' Each footer line is tested on its own, so any subset of the four can be set and they
            ' stack without blank space.
            If bas223 <> "" Then
                Dim drawFont27 As New Font(bas235, bas236, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont28 As New Font(bas235, bas236, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf21 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas237 = "1" Then
                    g3.DrawString(bas223, drawFont27, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf21)

                Else
                    g3.DrawString(bas223, drawFont28, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf21)

                End If
                y = y + 7

            End If

            If bas224 <> "" Then
                Dim drawFont29 As New Font(bas235, bas236, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont30 As New Font(bas235, bas236, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf22 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas237 = "1" Then
                    g3.DrawString(bas224, drawFont29, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf22)

                Else
                    g3.DrawString(bas224, drawFont30, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf22)

                End If
                y = y + 7

            End If
            If bas225 <> "" Then
                Dim drawFont31 As New Font(bas235, bas236, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim drawFont32 As New Font(bas235, bas236, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
                Dim sf23 As New StringFormat With {.Alignment = StringAlignment.Center}

                If bas237 = "1" Then
                    g3.DrawString(bas225, drawFont31, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf23)

                Else
                    g3.DrawString(bas225, drawFont32, Brushes.Black, New RectangleF(0.5, y, 70, 7), sf23)

                End If
                ' The final y is not read again after this point.
                y = y + 7

            End If


        End If

    End Sub







End Class
