' Prints a narrow receipt-style invoice for one saved bill whenever PrintDocument11 prints a page,
' laid out in millimetres on a strip about 72 mm wide. The handler fetches the bill's item rows
' from bill2 and then draws from top to bottom, pushing a running vertical offset down after each
' block: logo and header texts, invoice details, a column header row, one grid row per item, a
' totals block chosen by the bas flags, paid and remaining amounts, an image and up to four footer
' texts. Column visibility, widths, fonts, borders and the print language come from the bas
' settings and close_lan, read again on every print. The details and totals blocks read
' invoice-level fields from the last fetched row, which the item loop also leaves in data_row21
' when it ends.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Management
Imports System.Environment
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole receipt in a single call. e.HasMorePages is never set, so printing stops
    ''' after this page, and anything positioned below the printable height is not printed. An empty
    ''' query result still produces one page, left blank.
    ''' </summary>
    Public Sub PrintDocument11_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument11.PrintPage

        Dim str As String
        ' Roles of the locals: l is the top of the next block, n the left edge of the next cell, i
        ' the height of one grid line, j the width of the current column, w the extra height a
        ' wrapped item name needs, and lqty the extra height of the two discount lines in the
        ' current row.
        Dim i, j, k, l, n, o, w, lqty As Integer
        ' vpl is set once, while the header row is drawn, to the right edge of the last enabled
        ' column. The totals block splits that width into an amount cell and a label cell, using
        ' vpr for the cell being drawn.
        Dim vpl, vpr As Integer
        lqty = 0
        Dim count_char As Integer
        ' Estimated number of lines the item name will wrap onto; it only feeds the calculation of
        ' w.
        Dim multiplerows As Decimal
        ' Running total of discount-line heights over all rows. After the loop only its sign
        ' matters: above zero means at least one row printed discount lines.
        Dim lcounttt As Integer
        ' Height of the band given to the footer text currently being drawn.
        Dim hg71 As Integer
        Dim Centerformat1 As New StringFormat With
        {
            .Alignment = StringAlignment.Center
        }
        Dim Leftformat1 As New StringFormat With
        {
            .Alignment = StringAlignment.Near
        }
        Dim graphicsObj As Graphics = e.Graphics
        ' With millimetres as the page unit, every position and size below is a length on paper.
        ' The Font objects are created with GraphicsUnit.Point, so their sizes stay in points
        ' whatever the page unit is.
        graphicsObj.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' o is the top margin and k the left edge that every grid row and totals line restarts
        ' from; with k = 0 the column widths add up from the left edge of the paper.
        o = 1
        k = 0
        ' Every header cell, item line and totals line is bas217 millimetres tall. Wrapped names
        ' and discount lines add whole multiples of it, so this one value sets the vertical rhythm
        ' of the grid.
        i = bas217

        ' Only lines whose bill number, bill40 text and user all match, and whose bill31 flag is
        ' 1, are printed. The three values are passed as parameters and are not pasted into the
        ' SQL text.
        strSQL21 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bname = @bname and bill31 = 1"


        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", bill_num1)
        ' bill40 is matched against whatever text ToolStripComboBox1 holds when the page is
        ' printed, so changing that box before printing selects a different set of rows.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", user_name)
        ' A new DataSet is filled on every print, so the receipt always shows the rows as they are
        ' stored at that moment.
        data_set21 = New DataSet
        data_adapter21.Fill(data_set21)
        ' kk21 is the index of the last row, which makes it -1 when nothing matched; in that case
        ' the whole body below is skipped. Example: three matching lines give kk21 = 2.
        kk21 = data_set21.Tables(0).Rows.Count - 1
        If kk21 >= 0 Then

            l = o

            ' DrawImage stretches the logo into a fixed 35 x 25 mm box at x = 15, whatever the
            ' image's own proportions, and the next block starts 1 mm below that box.
            If logooo = 1 Then
                graphicsObj.DrawImage(PictureBox8.Image, 15, l, 35, 25)
                l += 25 + 1
            End If

            ' Each of the four header texts is drawn only when non-empty, centred in a 70 mm wide
            ' box at x = 2.5 with a fixed band height; text that does not fit the band is clipped
            ' by the layout rectangle. This first text takes its font family from bas226, its size
            ' from bas227 and its bold flag from bas228, and uses 10 mm plus a 1 mm gap.
            If bas218 <> "" Then
                ' Both the bold and the regular font are built here, and the flag only picks which
                ' one is drawn. CSng needs bas227 to hold a number.
                Dim PrintFonth1 As New System.Drawing.Font(bas226, CSng(bas227), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonth2 As New System.Drawing.Font(bas226, CSng(bas227), FontStyle.Regular, GraphicsUnit.Point)
                Dim Centerformat0 As New StringFormat With
                {
                    .Alignment = StringAlignment.Center
                }

                If bas228 = "1" Then
                    graphicsObj.DrawString(bas218, PrintFonth1, Brushes.Black, New RectangleF(2.5, l, 70, 10), Centerformat0)
                Else
                    graphicsObj.DrawString(bas218, PrintFonth2, Brushes.Black, New RectangleF(2.5, l, 70, 10), Centerformat0)
                End If
                l = l + 10 + 1
            End If
            ' The second, third and fourth header texts share bas229 for the font family, bas230
            ' for the size and bas231 for bold. The second and third take 7 mm each with no gap
            ' between them.
            If bas219 <> "" Then
                Dim PrintFonth1 As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonth2 As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Regular, GraphicsUnit.Point)
                Dim Centerformat0 As New StringFormat With
                {
                    .Alignment = StringAlignment.Center
                }

                If bas231 = "1" Then
                    graphicsObj.DrawString(bas219, PrintFonth1, Brushes.Black, New RectangleF(2.5, l, 70, 7), Centerformat0)
                Else
                    graphicsObj.DrawString(bas219, PrintFonth2, Brushes.Black, New RectangleF(2.5, l, 70, 7), Centerformat0)
                End If

                l = l + 7
            End If
            If bas220 <> "" Then
                Dim PrintFonth1 As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonth2 As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Regular, GraphicsUnit.Point)
                Dim Centerformat0 As New StringFormat With
                {
                    .Alignment = StringAlignment.Center
                }

                If bas231 = "1" Then
                    graphicsObj.DrawString(bas220, PrintFonth1, Brushes.Black, New RectangleF(2.5, l, 70, 7), Centerformat0)
                Else
                    graphicsObj.DrawString(bas220, PrintFonth2, Brushes.Black, New RectangleF(2.5, l, 70, 7), Centerformat0)
                End If

                l = l + 7
            End If
            If bas221 <> "" Then
                Dim PrintFonth1 As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonth2 As New System.Drawing.Font(bas229, CSng(bas230), FontStyle.Regular, GraphicsUnit.Point)
                Dim Centerformat0 As New StringFormat With
                {
                    .Alignment = StringAlignment.Center
                }

                If bas231 = "1" Then
                    graphicsObj.DrawString(bas221, PrintFonth1, Brushes.Black, New RectangleF(2.5, l, 70, 7), Centerformat0)
                Else
                    graphicsObj.DrawString(bas221, PrintFonth2, Brushes.Black, New RectangleF(2.5, l, 70, 7), Centerformat0)
                End If

                ' The fourth header text advances 10 mm instead of 7, which leaves 3 mm of space
                ' above the invoice details.
                l = l + 5 + 5
            End If
            ' Invoice-level fields (branch, number, dates, user, payment, agent) are read from the
            ' last matching row, index kk21.
            data_row21 = data_set21.Tables(0).Rows(kk21)


            ' The details band is three 6 mm lines of right-to-left pairs, with each value drawn
            ' in a box to the left of its Arabic label. Here bill40 sits right-aligned in x 0–24,
            ' next to the branch-name label in x 20–38.
            str = data_row21("bill40")
            ' All detail fonts are fixed 10 or 11 pt Arial and ignore the bas font settings used
            ' for the header and the grid.
            Dim FontHead0 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

            Dim Rightformat111 As New StringFormat With
            {
                .Alignment = StringAlignment.Far
            }
            graphicsObj.DrawString(str, FontHead0, Brushes.Black, New RectangleF(0, l, 24, 6), Rightformat111)

            str = ":اسم الفرع"
            Dim FontHead2 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

            Dim Rightformat1111 As New StringFormat With
            {
                .Alignment = StringAlignment.Far
            }
            graphicsObj.DrawString(str, FontHead2, Brushes.Black, New RectangleF(20, l, 18, 6), Rightformat1111)

            ' Val turns the stored bill number into a number before it becomes text, so leading
            ' zeros and everything from the first non-numeric character on are dropped: "0042"
            ' prints as 42 and "12A" as 12.
            str = Val(data_row21("bnumber"))
            Dim FontHead3 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

            Dim Rightformat1112 As New StringFormat
            Rightformat1112.Alignment = StringAlignment.Far
            graphicsObj.DrawString(str, FontHead3, Brushes.Black, New RectangleF(40, l, 19, 6), Rightformat1112)

            str = ":رقم الفاتورة"
            Dim FontHead4 As New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

            Dim Rightformat1113 As New StringFormat
            Rightformat1113.Alignment = StringAlignment.Far
            graphicsObj.DrawString(str, FontHead4, Brushes.Black, New RectangleF(54, l, 18, 6), Rightformat1113)

            ' Second details line: bill4, the bill date from bdate, the date label and the item
            ' count, each centred in its own box.
            l = l + 6
            str = data_row21("bill4")

            Dim FontHead12 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Centerformat112 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            graphicsObj.DrawString(str, FontHead12, Brushes.Black, New RectangleF(0.5, l, 12, 6), Centerformat112)
            str = data_row21("bdate")

            Dim FontHead13 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Centerformat113 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            graphicsObj.DrawString(str, FontHead13, Brushes.Black, New RectangleF(12, l, 23, 6), Centerformat113)

            str = "التاريخ"

            Dim FontHead14 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Centerformat114 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            graphicsObj.DrawString(str, FontHead14, Brushes.Black, New RectangleF(33.5, l, 11, 6), Centerformat114)

            ' The item count is the number of fetched rows, not a sum of quantities. Example:
            ' three matching lines give kk21 = 2, so 3 is printed.
            str = (kk21 + 1)


            Dim FontHead5 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Centerformat11 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            graphicsObj.DrawString(str, FontHead5, Brushes.Black, New RectangleF(45, l, 10, 6), Centerformat11)
            str = "عدد المواد"

            Dim Centerformat2 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            graphicsObj.DrawString(str, FontHead5, Brushes.Black, New RectangleF(54, l, 15, 6), Centerformat2)

            ' Third details line: the user name from bname and the payment method from payway,
            ' each beside its label.
            l = l + 6

            str = data_row21("bname")
            Dim FontHead1 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            Dim Centerformat3 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            ' The user name is drawn with FontHead5, the same 11 pt regular font as the item
            ' count.
            graphicsObj.DrawString(str, FontHead5, Brushes.Black, New RectangleF(5, l, 30, 6), Centerformat3)
            str = ":المستخدم"
            Dim Centerformat4 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            Dim FontHead6 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)

            graphicsObj.DrawString(str, FontHead6, Brushes.Black, New RectangleF(35, l, 14, 6), Centerformat4)

            str = data_row21("payway")
            Dim Centerformat5 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            Dim FontHead7 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            graphicsObj.DrawString(str, FontHead7, Brushes.Black, New RectangleF(50, l, 10, 6), Centerformat5)

            str = "الدفع"
            Dim Centerformat6 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            Dim FontHead8 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            graphicsObj.DrawString(str, FontHead8, Brushes.Black, New RectangleF(60, l, 10, 6), Centerformat6)

            l = l + 6
            ' The seller line is printed only when agent still has characters after trimming,
            ' because an empty string is never greater than the empty string. A value made only of
            ' spaces therefore adds nothing, and the column header follows directly below the user
            ' line.
            If data_row21("agent").ToString.Trim > "" Then
                str = data_row21("agent")
                Dim Centerformat7 As New StringFormat With
                {
                    .Alignment = StringAlignment.Center
                }
                Dim FontHead9 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                graphicsObj.DrawString(str, FontHead5, Brushes.Black, New RectangleF(5, l, 50, 6), Centerformat7)
                str = ":البائع"

                Dim Centerformat8 As New StringFormat With
                {
                    .Alignment = StringAlignment.Center
                }

                graphicsObj.DrawString(str, FontHead1, Brushes.Black, New RectangleF(55, l, 20, 6), Centerformat8)

                l = l + 6
            End If

            ' Grid fonts come from bas232 and bas233. fontprint9, bold and underlined, is used for
            ' header cells without borders. fontprint11, bold, is used for header cells inside
            ' borders, for every item cell when bas234 = "1", and for the discount lines.
            ' fontprint10, regular, is used for the other item cells.
            Dim fontprint9 As New System.Drawing.Font(bas232, CSng(bas233), FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
            Dim fontprint10 As New System.Drawing.Font(bas232, CSng(bas233), FontStyle.Regular, GraphicsUnit.Point)
            Dim fontprint11 As New System.Drawing.Font(bas232, CSng(bas233), FontStyle.Bold, GraphicsUnit.Point)
            Dim Centerformat9 As New StringFormat With
            {
                .Alignment = StringAlignment.Center
            }
            ' Every row restarts at n = k and is drawn left to right in a fixed column order:
            ' validity, total, price, unit, quantity, the bas196 column, the bas194 column, name
            ' and code. A column appears only when its bas flag equals "1", and a missing column
            ' leaves no gap.
            n = k
            ' Rows are drawn in the order the query returned them. When the loop ends, data_row21
            ' holds the last row, and the totals block below reads from it.
            For cc = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(cc)


                ' The first row stays at the current offset. Each later row moves down by the
                ' previous row's full height, i + w + lqty, using the w and lqty left from that
                ' row before they are recomputed below. Example: with i = 5, a previous row with a
                ' wrapped name (w = 5) and discount lines (lqty = 10) moves the next row down 20
                ' mm.
                If cc = 0 Then
                    l = l
                    n = k
                Else

                    n = k

                    l = l + i + w + lqty
                    w = 0

                End If

                ' Data of Item


                If cc = 0 Then
                    ' The header row is drawn once, just above the first item, with the same
                    ' widths and order as the item cells so the columns line up. Its labels are
                    ' Arabic for close_lan "1" or "3" and English for "2"; for any other value str
                    ' is not reassigned and the cell repeats whatever text str last held.
                    If bas203 = "1" Then


                        If close_lan = "1" Then
                            str = "صلاحية"
                        ElseIf close_lan = "2" Then
                            str = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            str = "صلاحية"
                        End If
                        ' j is the width of this column, and n moves right by j after the cell, so
                        ' the next enabled column starts where this one ends.
                        j = bas216
                        If bas204 = "1" Then
                            ' With bas204 = "1" each header cell gets a rectangle drawn with a pen
                            ' of width bas239 and a bold label. Without it no borders are drawn
                            ' and the label is bold and underlined instead. Text boxes start at l
                            ' + 1, so labels sit 1 mm below the top of the border.
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))


                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If

                    If bas202 = "1" Then


                        If close_lan = "1" Then
                            str = "اجمالي"
                        ElseIf close_lan = "2" Then
                            str = "ٍTotal"
                        ElseIf close_lan = "3" Then
                            str = "اجمالي"
                        End If
                        j = bas215
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))


                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If

                    If bas199 = "1" Then

                        If close_lan = "1" Then
                            str = "سعر"
                        ElseIf close_lan = "2" Then
                            str = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            str = "سعر"
                        End If
                        j = bas212
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))


                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If



                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            str = "وحدة"
                        ElseIf close_lan = "2" Then
                            str = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            str = "وحدة"
                        End If
                        j = bas211
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))


                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If

                    If bas197 = "1" Then

                        If close_lan = "1" Then
                            str = "كمية"
                        ElseIf close_lan = "2" Then
                            str = "ٍQuantity"
                        ElseIf close_lan = "3" Then
                            str = "كمية"
                        End If
                        j = bas210
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))

                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If


                    If bas196 = "1" Then
                        ' The bas196 and bas194 columns take their header text straight from
                        ' bas182 and bas180, the same text in every language, unlike the other
                        ' columns.
                        str = bas182
                        j = bas209
                        If bas204 = "1" Then

                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))
                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        Else
                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If
                    If bas194 = "1" Then

                        str = bas180
                        j = bas207
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))
                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        Else
                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If
                        n = n + j
                    End If


                    If bas193 = "1" Then


                        If close_lan = "1" Then
                            ' The name column header, whose width bas206 is also the width used
                            ' below to estimate how many lines a long item name wraps onto.
                            str = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            str = "Item Name"
                        ElseIf close_lan = "3" Then
                            str = "اسم المادة"
                        End If
                        j = bas206
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))


                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If

                        n = n + j
                    End If

                    If bas192 = "1" Then

                        If close_lan = "1" Then
                            str = "الرمز"
                        ElseIf close_lan = "2" Then
                            str = "Code"
                        ElseIf close_lan = "3" Then
                            str = "الرمز"
                        End If
                        j = bas205
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i))

                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)

                        Else

                            graphicsObj.DrawString(str, fontprint9, Brushes.Black, New RectangleF(n, l + 1, j, i), Centerformat9)
                        End If

                        n = n + j
                    End If

                    ' After the header the grid moves down one line height. vpl records the right
                    ' edge of the last enabled column, which with k = 0 is also the full grid
                    ' width; the totals block relies on it. Example: widths 15, 12, 10, 25 and 10
                    ' give vpl = 72.
                    l = l + i
                    vpl = n
                    vpr = n - k
                    n = k


                End If

                ' The wrapped height of the item name is estimated from its character count:
                ' length x 1.8, rounded into an Integer, is compared with the name column width
                ' bas206. Example: a 20-character name gives 36; with bas206 = 30 the threshold is
                ' 34, so multiplerows = Ceiling(36 / 30) = 2 and w = 2i − i = i, one extra line.
                count_char = CStr(data_row21("ppu1")).ToString.Length * 1.8


                ' Estimates below bas206 + 4 keep the row to one line (w = 0), even when they
                ' already exceed bas206 itself. This test uses ppu1 whichever name column is
                ' printed.
                If count_char >= bas206 + 4 Then
                    multiplerows = Math.Ceiling(count_char / bas206)
                    multiplerows = Math.Ceiling(multiplerows)
                    If multiplerows > 1 Then
                        w = (i * multiplerows) - i
                    Else
                        w = 0
                    End If
                Else
                    multiplerows = 1
                    w = 0

                End If


                ' When bas170 = "1" and the item has a positive discount, lqty reserves two more
                ' line heights for the discount lines drawn under the price and name. Otherwise
                ' lqty starts at 0 for this row.
                If bas170 = "1" And (Val(data_row21("discount"))) > 0 Then
                    lqty = i * 2
                    ' lcounttt keeps growing over all rows; after the loop only whether it is
                    ' above zero is tested.
                    lcounttt = lcounttt + lqty
                Else
                    lqty = 0
                End If


                ' Item cells reuse the header widths. Text boxes are i + w tall so a wrapped value
                ' can spread over w extra millimetres, while plain borders are i + w + lqty tall
                ' so they also enclose the discount lines.
                If bas203 = "1" Then 'Validity
                    ' The validity column prints v_end as stored.
                    str = data_row21("v_end")
                    j = bas216
                    If bas204 = "1" Then

                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))


                    End If


                    ' bas234 = "1" prints item values in bold; otherwise in the regular grid font.
                    If bas234 = "1" Then
                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    Else

                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If
                    n = n + j

                End If

                If bas202 = "1" Then 'Total
                    j = bas215
                    If bas204 = "1" Then

                        If Val(data_row21("discount")) > 0 Then
                            ' Whenever the item's discount is above zero, this border spans three
                            ' lines plus w, which already covers the discount lines. The total,
                            ' price, quantity and name cells use this taller form.
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + (i * 2) + w))
                        Else
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                        End If
                    End If
                    ' With bas191 = "1" the total column shows bill99. For a discounted item it
                    ' moves down to the third line, l + 2i + w, so it lines up with the final unit
                    ' price in the price column.
                    If bas191 = "1" Then
                        str = data_row21("bill99")

                        If Val(data_row21("discount")) > 0 Then
                            str = Val(data_row21("bill99"))

                            If bas234 = "1" Then

                                graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Centerformat9)
                            Else
                                graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Centerformat9)

                            End If

                        Else
                            If bas234 = "1" Then
                                graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                            Else
                                graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)

                            End If
                        End If
                    Else

                        ' Without bas191 the total column shows msum. It moves down to the third
                        ' line only when bas170 = "1" as well, matching the three-line price cell
                        ' drawn in that case.
                        str = data_row21("msum")


                        If bas170 = "1" And (Val(data_row21("discount"))) > 0 Then
                            If bas234 = "1" Then

                                graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Centerformat9)
                            Else
                                graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Centerformat9)

                            End If
                        Else
                            If bas234 = "1" Then
                                graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                            Else
                                graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)

                            End If

                        End If

                    End If
                    n = n + j

                End If

                If bas199 = "1" Then 'price
                    ' The price column uses width bas212. Together with the total column width
                    ' bas215, it also sets the width of the amount cells in the totals block.
                    j = bas212
                    If bas204 = "1" Then

                        If Val(data_row21("discount")) > 0 Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + (i * 2) + w))
                        Else
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                        End If
                    End If
                    ' With bas191 = "1" and a discount, the price cell becomes three lines: the
                    ' price before discount, the discount, then bill98. The first line is bill113,
                    ' or bill98 + discount when bill113 is empty. Example: bill98 = 90, discount =
                    ' 10 and no bill113 print 100, 10 and 90.
                    If bas191 = "1" Then
                        str = data_row21("bill98")

                        If Val(data_row21("discount")) > 0 Then
                            str = Val(data_row21("bill113"))
                            If data_row21("bill113") = "" Then
                                str = Val(data_row21("bill98")) + Val(data_row21("discount"))
                            End If


                            ' The three discount lines are always drawn in the bold fontprint11,
                            ' whatever bas234 says.
                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                            str = Val(data_row21("discount"))

                            ' The second and third lines start at l + i + w and l + 2i + w, below
                            ' the full height of a wrapped name, so they never overlap the first
                            ' line.
                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + i + w, j, i + w), Centerformat9)


                            str = Val(data_row21("bill98"))

                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Centerformat9)

                        Else
                            If bas234 = "1" Then
                                graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                            Else
                                graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)

                            End If
                        End If


                    Else

                        ' Without bas191, a discounted row follows the same three-line pattern
                        ' only when bas170 = "1", printing bill113, discount and sum3. Any other
                        ' row prints the single value ppu.
                        If bas170 = "1" And (Val(data_row21("discount"))) > 0 Then

                            str = Val(data_row21("bill113"))

                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)

                            str = Val(data_row21("discount"))
                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + i + w, j, i + w), Centerformat9)


                            str = Val(data_row21("sum3"))

                            graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Centerformat9)
                        Else

                            str = data_row21("ppu")

                            If bas234 = "1" Then
                                graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                            Else
                                graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)

                            End If
                        End If
                    End If
                    n = n + j
                End If

                ' The unit text follows the language: unite for close_lan "1" or "3", bill27 for
                ' "2".
                If bas198 = "1" Then 'Unit
                    If close_lan = "1" Then
                        str = data_row21("unite")
                    ElseIf close_lan = "2" Then
                        str = data_row21("bill27")
                    ElseIf close_lan = "3" Then
                        str = data_row21("unite")
                    End If
                    j = bas211
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                    End If


                    If bas234 = "1" Then
                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    Else
                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If

                    n = n + j

                End If

                If bas197 = "1" Then 'qty
                    ' The quantity comes from amo, printed as stored.
                    str = data_row21("amo")
                    j = bas210
                    If bas204 = "1" Then
                        If Val(data_row21("discount")) > 0 Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + (i * 2) + w))
                        Else
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                        End If
                    End If
                    If bas234 = "1" Then
                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    Else
                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If
                    n = n + j
                End If

                If bas196 = "1" Then
                    ' The bas196 column prints bill2 and the bas194 column prints sum2, both as
                    ' stored.
                    str = data_row21("bill2")
                    j = bas209
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                    End If
                    If bas234 = "1" Then
                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    Else
                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If
                    n = n + j
                End If
                If bas194 = "1" Then
                    str = data_row21("sum2")
                    j = bas207
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                    End If
                    If bas234 = "1" Then
                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    Else
                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If
                    n = n + j
                End If

                ' The item name is ppu1 in Arabic mode and bill12 in English mode. It is the only
                ' cell expected to wrap, but its text box uses the same i + w height as all the
                ' others.
                If bas193 = "1" Then
                    If close_lan = "1" Then
                        str = data_row21("ppu1")
                    ElseIf close_lan = "2" Then
                        str = data_row21("bill12")
                    ElseIf close_lan = "3" Then
                        str = data_row21("ppu1")
                    End If
                    j = bas206
                    If bas204 = "1" Then
                        If Val(data_row21("discount")) > 0 Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + (i * 2) + w))
                        Else
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                        End If
                    End If


                    If bas234 = "1" Then

                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)


                    Else
                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If

                    ' For a discounted item the name cell also carries two left-aligned Arabic
                    ' captions on its second and third lines. They label the discount and
                    ' unit-price lines printed at those heights in the price and total columns of
                    ' the same row.
                    If (Val(data_row21("discount"))) > 0 Then

                        graphicsObj.DrawString("الخصم", fontprint11, Brushes.Black, New RectangleF(n, l + i + w, j, i + w), Leftformat1)

                        graphicsObj.DrawString("الافرادي", fontprint11, Brushes.Black, New RectangleF(n, l + (i * 2) + w, j, i + w), Leftformat1)

                        ' When lqty does not already hold the two discount lines, they are added
                        ' to it here, so the code column and the next row's start allow for them.
                        If lqty = 0 Then
                            lqty = i * 2
                            lcounttt = lcounttt + lqty
                        End If

                    End If
                    n = n + j
                End If

                If bas192 = "1" Then
                    ' The code column shows amo1. It is the last column, so after it n equals vpl.
                    str = data_row21("amo1")
                    j = bas205
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, j, i + w + lqty))
                    End If
                    If bas234 = "1" Then
                        graphicsObj.DrawString(str, fontprint11, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    Else
                        graphicsObj.DrawString(str, fontprint10, Brushes.Black, New RectangleF(n, l + 1, j, i + w), Centerformat9)
                    End If
                    n = n + j

                End If

            Next

            ' After the last item the offset moves below that row. It moves a fixed three line
            ' heights when any row had discount lines; otherwise it moves i + w, since lcounttt is
            ' zero on that branch. Example: i = 5 moves 15 mm in the first case even if the last
            ' row had a wrapped name.
            If lcounttt > 0 Then
                l = l + (i * 3)
            Else
                l = l + i + w + lcounttt

            End If
            ' Each totals line is a two-cell row across the grid width vpl: the amount sits in a
            ' left cell as wide as the total and price columns together, bas215 + bas212, and the
            ' label fills the rest. Example: bas215 = 15, bas212 = 12 and vpl = 72 put the amount
            ' in x 0–27 and the label in x 27–72.
            n = k
            Dim PrintFont13 As New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim PrintFont12 As New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim formmat1 As New StringFormat
            formmat1.Alignment = StringAlignment.Near
            ' Two totals layouts exist. bas191 = "1" prints a total and a VAT line, then, when
            ' fdiscount is positive, the lump discount and a second total. Otherwise the block
            ' below chooses between an invoice-discount breakdown and a net total with fees.
            If bas191 = "1" Then

                ' bill105 is rounded to two decimals with "N2" and then turned back into a number,
                ' so the printed text has neither group separators nor trailing zeros. Example:
                ' 1234.567 becomes "1,234.57", then 1234.57.
                str = CDbl(Format(Val(data_row21("bill105")), "N2"))

                vpr = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                End If


                graphicsObj.DrawString(str, PrintFont12, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)


                n = n + vpr

                str = "المجمــــوع"

                ' The label width is the grid width minus the amount width just set in vpr, so the
                ' assignment of vpr must stay before this line.
                vpr = vpl - vpr
                If bas204 = "1" Then
                    graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                End If
                graphicsObj.DrawString(str, PrintFont12, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                n = k
                l = l + i


                ' amo5 is printed against the VAT label.
                str = Val(data_row21("amo5"))

                vpr = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                End If

                graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)


                n = n + vpr

                If close_lan = "1" Or close_lan = "3" Then

                    ' datese_vat is the date in DateTimePicker1, not the bill's bdate, formatted
                    ' as yyyy/MM/dd and compared with the thresholds as text. That order matches
                    ' date order as long as the thresholds use the same zero-padded format. The
                    ' first threshold not earlier than the date picks the rate added to the label:
                    ' up to bas719 it is bas654, up to bas722 bas720, up to bas725 bas723.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")


                    If datese_vat <= bas719 Then
                        str = "%ضريبة القيمة المضافة " & bas654
                    ElseIf datese_vat <= bas722 Then
                        str = "%ضريبة القيمة المضافة " & bas720
                    ElseIf datese_vat <= bas725 Then
                        str = "%ضريبة القيمة المضافة " & bas723
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        str = "%ضريبة القيمة المضافة " & bas726
                    End If


                ElseIf close_lan = "2" Then
                    ' The English label is plain "VAT", without a rate.
                    str = "VAT"
                End If


                vpr = vpl - vpr
                If bas204 = "1" Then
                    graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                End If
                graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                n = k
                l = l + i


                ' A positive fdiscount adds a lump-discount line, then a second total line showing
                ' price.
                If data_row21("fdiscount") > 0 Then

                    str = data_row21("fdiscount")

                    vpr = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)

                    n = n + vpr

                    str = "خصم مقطوع"

                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)

                    n = k
                    l = l + i


                    ' price is printed under the same total label used above, as the amount left
                    ' after the lump discount.
                    str = Val(data_row21("price"))

                    vpr = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)

                    n = n + vpr

                    str = "المجمــــوع"
                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                    n = k
                    l = l + i


                End If
            Else


                ' A non-zero ppu5 selects the fuller layout. It prints gross bill1, invoice
                ' discount bill3, their difference as the net, a VAT line when bas653 = "1", and
                ' then fdiscount as the lump discount, even when that value is zero.
                If data_row21("ppu5") <> 0 Then

                    str = Val(data_row21("bill1"))
                    vpr = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                    n = n + vpr
                    str = "المجمــــوع"
                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)

                    n = k
                    l = l + i

                    ' bill3 is printed as stored, without Val, while the net below is computed
                    ' from Val of both fields.
                    str = data_row21("bill3")
                    vpr = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)

                    n = n + vpr

                    str = "خصم الفاتورة"

                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                    n = k
                    l = l + i


                    ' The net is computed here rather than read from the row. Example: bill1 = 250
                    ' and bill3 = 20 print 230.
                    str = Val(data_row21("bill1")) - Val(data_row21("bill3"))
                    vpr = Val(bas215) + Val(bas212)

                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If


                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                    n = n + vpr


                    str = "الصـــافـي"
                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)

                    n = k
                    l = l + i


                    If bas653 = "1" Then
                        str = Val(data_row21("amo5"))
                        vpr = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                        End If

                        graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                        n = n + vpr
                        If close_lan = "1" Or close_lan = "3" Then

                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")


                            If datese_vat <= bas719 Then
                                str = "%ضريبة القيمة المضافة " & bas654
                            ElseIf datese_vat <= bas722 Then
                                str = "%ضريبة القيمة المضافة " & bas720
                            ElseIf datese_vat <= bas725 Then
                                str = "%ضريبة القيمة المضافة " & bas723
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                str = "%ضريبة القيمة المضافة " & bas726
                            End If

                        ElseIf close_lan = "2" Then
                            str = "VAT"
                        End If

                        vpr = vpl - vpr
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                        End If
                        graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                        n = k
                        l = l + i

                    End If
                    ' Unlike the bas191 layout, the lump discount line is drawn here whatever the
                    ' fdiscount value is.
                    str = data_row21("fdiscount")

                    vpr = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                    n = n + vpr

                    str = "خصم مقطوع"
                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)

                    n = k
                    l = l + i
                ElseIf bas653 = "1" Then


                    ' This branch runs when ppu5 is zero and bas653 = "1". It prints the net bill1
                    ' − bill3 under the total label without showing the discount, then an optional
                    ' tobacco-fee line and the VAT line. When ppu5 is zero and bas653 is not "1",
                    ' no lines are added before the balance.
                    str = Val(data_row21("bill1")) - Val(data_row21("bill3"))

                    vpr = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If


                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                    n = n + vpr

                    str = "المجمــــوع"
                    vpr = vpl - vpr
                    If bas204 = "1" Then
                        graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                    End If
                    graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                    n = k
                    l = l + i

                    If bas653 = "1" Then
                        ' bas618 = 1 adds the tobacco-fee line, with bill112 as the amount and
                        ' bas619 appended to the label as the rate. The label is Arabic or English
                        ' according to close_lan.
                        If bas618 = 1 Then
                            str = Val(data_row21("bill112"))
                            vpr = Val(bas215) + Val(bas212)
                            If bas204 = "1" Then
                                graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                            End If

                            graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                            n = n + vpr
                            If close_lan = "1" Or close_lan = "3" Then
                                str = "% رسوم مبيعات التبغ " & bas619

                            ElseIf close_lan = "2" Then
                                str = "Tobacco Sales Fee % " & bas619
                            End If

                            vpr = vpl - vpr
                            If bas204 = "1" Then
                                graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                            End If
                            graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                            n = k
                            l = l + i

                        End If

                        ' The VAT line here uses amo5 and the same date-based rate choice as the
                        ' other layouts.
                        str = Val(data_row21("amo5"))
                        vpr = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                        End If

                        graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                        n = n + vpr
                        If close_lan = "1" Or close_lan = "3" Then

                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")


                            If datese_vat <= bas719 Then
                                str = "%ضريبة القيمة المضافة " & bas654
                            ElseIf datese_vat <= bas722 Then
                                str = "%ضريبة القيمة المضافة " & bas720
                            ElseIf datese_vat <= bas725 Then
                                str = "%ضريبة القيمة المضافة " & bas723
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                str = "%ضريبة القيمة المضافة " & bas726
                            End If

                        ElseIf close_lan = "2" Then
                            str = "VAT"
                        End If

                        vpr = vpl - vpr
                        If bas204 = "1" Then
                            graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                        End If
                        graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                        n = k
                        l = l + i
                    End If
                End If

                ' Both non-bas191 paths end with the invoice balance from price, drawn in the bold
                ' PrintFont12.
                str = data_row21("price")

                vpr = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                End If
                graphicsObj.DrawString(str, PrintFont12, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
                n = n + vpr


                str = "رصيد الفاتورة"
                vpr = vpl - vpr
                If bas204 = "1" Then
                    graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
                End If
                graphicsObj.DrawString(str, PrintFont12, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


                n = k
                l = l + i


            End If
            ' The paid amount bill32 and the remaining amount bill33 are printed under every
            ' totals layout, with the remaining amount in bold.
            str = data_row21("bill32")
            vpr = Val(bas215) + Val(bas212)

            If bas204 = "1" Then
                graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
            End If
            graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
            n = n + vpr


            str = "المــدفــوع"
            vpr = vpl - vpr
            If bas204 = "1" Then
                graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
            End If
            graphicsObj.DrawString(str, PrintFont13, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


            n = k
            l = l + i
            str = data_row21("bill33")
            vpr = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
            End If
            graphicsObj.DrawString(str, PrintFont12, Brushes.Black, New RectangleF(n, l + 1, vpr, i), Centerformat1)
            n = n + vpr


            str = "البــــاقـي"
            vpr = vpl - vpr
            If bas204 = "1" Then
                graphicsObj.DrawRectangle(New Pen(Color.Black, CSng(bas239)), New Rectangle(n, l, vpr, i))
            End If
            graphicsObj.DrawString(str, PrintFont12, Brushes.Black, New RectangleF(n, l + 1, vpr, i), formmat1)


            n = k
            l = l + i
            ' Unless bas764 equals 2, PictureBox9's image is drawn as a square whose side is
            ' bas774 mm, centred on x = 36. A zero or non-numeric bas774 is replaced by 50, and
            ' that value is written back to the setting. Example: a side of 50 gives a left edge
            ' of 36 − 25 = 11, so the image spans 11–61 mm.
            If bas764 <> 2 Then

                Dim aag, bbg As Integer
                If Val(bas774) = 0 Then
                    bas774 = 50 : aag = 50
                Else
                    aag = Val(bas774)
                End If
                ' aag / 2 is a floating-point division, and storing the result in an Integer
                ' rounds halves to even. Example: a side of 45 gives 36 − 22.5 = 13.5, which
                ' becomes 14.
                bbg = 36 - (aag / 2)
                graphicsObj.DrawImage(PictureBox9.Image, bbg, l + 1, aag, aag)

                ' The next block starts 1 mm below the image, matching the 1 mm offset at which it
                ' was drawn.
                l = l + aag + 1
            End If

            ' The four footer texts, bas222 to bas225, each get a band whose height grows with
            ' character count: 56 mm above 180 characters, 28 mm above 85, 14 mm above 45,
            ' otherwise 7 mm. Text wraps within the 70 mm width and is clipped below the band.
            ' Example: a 100-character text gets 28 mm, and the next text starts 28 mm lower.
            If bas222 <> "" Then
                If bas222.Length > 180 Then
                    hg71 = 56
                ElseIf bas222.Length > 85 Then
                    hg71 = 28
                ElseIf bas222.Length > 45 Then
                    hg71 = 14
                Else
                    hg71 = 7

                End If
                ' All four footer texts share the font family bas235 and size bas236, with bas237
                ' = "1" choosing bold.
                Dim PrintFonttt1 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonttt2 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)

                Dim Centerformatt2 As New StringFormat With
                  {
                    .Alignment = StringAlignment.Center
                  }
                If bas237 = "1" Then
                    graphicsObj.DrawString(bas222, PrintFonttt1, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                Else
                    graphicsObj.DrawString(bas222, PrintFonttt2, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                End If
                ' The advance repeats the length thresholds used for the band height, so the two
                ' chains must change together or later texts will overlap or leave gaps.
                If bas222.Length > 180 Then
                    l = l + 56
                ElseIf bas222.Length > 85 Then
                    l = l + 28
                ElseIf bas222.Length > 45 Then
                    l = l + 14
                Else
                    l = l + 7

                End If

            End If


            ' Same band sizes, fonts and advance as the first footer text, placed directly below
            ' whatever was drawn last.
            If bas223 <> "" Then
                If bas223.Length > 180 Then
                    hg71 = 56
                ElseIf bas223.Length > 85 Then
                    hg71 = 28
                ElseIf bas223.Length > 45 Then
                    hg71 = 14
                Else
                    hg71 = 7

                End If
                Dim PrintFonttt1 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonttt2 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)

                Dim Centerformatt2 As New StringFormat With
                  {
                    .Alignment = StringAlignment.Center
                  }
                If bas237 = "1" Then
                    graphicsObj.DrawString(bas223, PrintFonttt1, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                Else
                    graphicsObj.DrawString(bas223, PrintFonttt2, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                End If
                If bas223.Length > 180 Then
                    l = l + 56
                ElseIf bas223.Length > 85 Then
                    l = l + 28
                ElseIf bas223.Length > 45 Then
                    l = l + 14
                Else
                    l = l + 7

                End If

            End If

            ' Same band sizes, fonts and advance as the earlier footer texts.
            If bas224 <> "" Then
                If bas224.Length > 180 Then
                    hg71 = 56
                ElseIf bas224.Length > 85 Then
                    hg71 = 28
                ElseIf bas224.Length > 45 Then
                    hg71 = 14
                Else
                    hg71 = 7

                End If
                Dim PrintFonttt1 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonttt2 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)

                Dim Centerformatt2 As New StringFormat With
                  {
                    .Alignment = StringAlignment.Center
                  }
                If bas237 = "1" Then
                    graphicsObj.DrawString(bas224, PrintFonttt1, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                Else
                    graphicsObj.DrawString(bas224, PrintFonttt2, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                End If
                If bas224.Length > 180 Then
                    l = l + 56
                ElseIf bas224.Length > 85 Then
                    l = l + 28
                ElseIf bas224.Length > 45 Then
                    l = l + 14
                Else
                    l = l + 7

                End If

            End If
            ' The last footer text. The offset left after it is not used, because nothing else is
            ' drawn on the page.
            If bas225 <> "" Then

                If bas225.Length > 180 Then
                    hg71 = 56
                ElseIf bas225.Length > 85 Then
                    hg71 = 28
                ElseIf bas225.Length > 45 Then
                    hg71 = 14
                Else
                    hg71 = 7

                End If
                Dim PrintFonttt1 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Bold, GraphicsUnit.Point)
                Dim PrintFonttt2 As New System.Drawing.Font(bas235, CSng(bas236), FontStyle.Regular, GraphicsUnit.Point)

                Dim Centerformatt2 As New StringFormat With
                  {
                    .Alignment = StringAlignment.Center
                  }
                If bas237 = "1" Then
                    graphicsObj.DrawString(bas225, PrintFonttt1, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                Else
                    graphicsObj.DrawString(bas225, PrintFonttt2, Brushes.Black, New RectangleF(0.5, l, 70, hg71), Centerformatt2)

                End If
                If bas225.Length > 180 Then
                    l = l + 56
                ElseIf bas225.Length > 85 Then
                    l = l + 28
                ElseIf bas225.Length > 45 Then
                    l = l + 14
                Else
                    l = l + 7

                End If
            End If

        End If


    End Sub
End Class
