' Prints a sales receipt on one page, with every position given in millimetres. The handler loads
' one invoice's rows from table bill2 by invoice number and branch. It draws the logo, the heading
' lines and an invoice header taken from the last fetched row, then an item table. The table's
' columns, widths, row height, borders and label language come from settings such as bas204,
' bas217 and close_lan. Below the table come summary rows for totals, discounts, VAT, paid and
' remaining amounts, then an optional QR image and up to four closing notes. One running y
' coordinate carries the vertical position through every block, so each block must advance y by
' exactly the height it drew, or the next block overlaps it.
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for the single page of the print job. Nothing here sets e.HasMorePages, so the whole
    ''' receipt is drawn on this one page however many items the invoice has. If the query returns
    ''' no rows the page stays blank, because everything after the query sits inside the kk21 &gt;=
    ''' 0 check.
    ''' </summary>
    Public Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim sf As StringFormat
        sf = New StringFormat
        ' This centred format is used for the value cell of each summary row below the item table.
        ' The label cell next to it uses the near-aligned sf29 instead.
        sf.Alignment = StringAlignment.Center
        Dim G As Graphics = e.Graphics
        Dim Count, Px As Integer
        Dim S As String = ""
        ' y is the running vertical position in mm, and Pst is the running horizontal position
        ' across one table row. cc is the width of the cell being drawn. hi is the full table
        ' width, measured once from the header row and reused by every summary row.
        Dim j, y, i, n, cc, Pst, hi As Integer
        ' Page units become millimetres, so every rectangle, image size and y advance below is in
        ' mm. Font sizes stay in points because each Font is built with GraphicsUnit.Point.
        G.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' n is the top margin in mm and j is the left edge of the table. Pst is reset to j at the
        ' start of every table row and summary row.
        n = 1
        j = 0
        ' Px is the base height in mm of each item row, header row and summary row, taken from
        ' bas217. An item row grows by whole multiples of Px when its name is expected to wrap.
        Px = bas217
        ' r holds the extra height of the item row just drawn. It is carried into the next loop
        ' pass to move y down, and it is added once more after the loop for the last row.
        Dim r As Integer = 0
        Dim ss As Integer = 0
        Dim f As Decimal

        ' The query fetches every line of one invoice: bnumber must equal bill_num1, bill40 must
        ' equal the text of ToolStripComboBox1, and only rows with bill31 = 1 are included. Both
        ' values go in as parameters rather than being joined into the SQL text.
        strSQL21 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bill31 = 1"

        data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
        ' If(x, "") passes an empty string when the value is Nothing, so AddWithValue always
        ' receives a string.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", If(ToolStripComboBox1.Text, ""))
        data_set21 = New DataSet
        data_adapter21.Fill(data_set21)
        ' kk21 is the index of the last fetched row. With no rows it is -1 and the whole receipt
        ' is skipped; with three rows it is 2.
        kk21 = data_set21.Tables(0).Rows.Count - 1
        If kk21 >= 0 Then
            ' Count equals the last row index, so the item loop For i = 0 To Count visits each
            ' fetched row exactly once.
            Count = kk21
            y = n
            ' When logooo is 1, the logo from PictureBox8.Image is drawn 35 by 25 mm at x = 15. y
            ' then moves 26 mm, which leaves a 1 mm gap below the image.
            If logooo = 1 Then
                G.DrawImage(PictureBox8.Image, 15, y, 35, 25)
                y = y + 26
            End If
            ' Up to four heading lines follow, each printed only when its text is not empty and
            ' centred in a 70 mm box starting at x = 2.5. The first line uses font family bas226
            ' at size bas227, is bold when bas228 is "1", and advances y by 11 mm.
            If bas218 <> "" Then

                Dim fnt1 As Font = New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As Font = New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center

                If bas228 = "1" Then
                    G.DrawString(bas218, fnt1, Brushes.Black, New RectangleF(2.5, y, 70, 10), sf11)
                Else
                    G.DrawString(bas218, fnt2, Brushes.Black, New RectangleF(2.5, y, 70, 10), sf11)
                End If

                y = y + 11
            End If
            ' The second to fourth heading lines share font bas229 at size bas230 and are bold
            ' when bas231 is "1". The second and third advance y by 7 mm and the fourth by 10 mm,
            ' which leaves extra space before the invoice header.
            If bas219 <> "" Then
                Dim fnt21 As Font = New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt22 As Font = New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    G.DrawString(bas219, fnt21, Brushes.Black, New RectangleF(2.5, y, 70, 7), sf11)
                Else
                    G.DrawString(bas219, fnt22, Brushes.Black, New RectangleF(2.5, y, 70, 7), sf11)
                End If

                y = y + 7
            End If
            If bas220 <> "" Then
                Dim fnt21 As Font = New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt22 As Font = New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    G.DrawString(bas220, fnt21, Brushes.Black, New RectangleF(2.5, y, 70, 7), sf11)
                Else
                    G.DrawString(bas220, fnt22, Brushes.Black, New RectangleF(2.5, y, 70, 7), sf11)
                End If

                y = y + 7
            End If
            If bas221 <> "" Then
                Dim fnt21 As Font = New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt22 As Font = New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center
                If bas231 = "1" Then
                    G.DrawString(bas221, fnt21, Brushes.Black, New RectangleF(2.5, y, 70, 7), sf11)
                Else
                    G.DrawString(bas221, fnt22, Brushes.Black, New RectangleF(2.5, y, 70, 7), sf11)
                End If

                y = y + 10
            End If
            ' Header fields are read from the last fetched row. After the item loop, data_row21
            ' again points at this same row, so the summary section reads its totals from it too.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            S = data_row21.Item("bill40")
            Dim ArialB9 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            Dim Sf17 As New StringFormat
            Sf17.Alignment = StringAlignment.Far
            ' On the first header line, the branch name is right-aligned in the 0 to 24 mm box and
            ' its label is right-aligned in 20 to 38 mm. The invoice number and its label take the
            ' right half, from 40 to 72 mm.
            G.DrawString(S, ArialB9, Brushes.Black, New RectangleF(0, y, 24, 6), Sf17)
            S = ":اسم الفرع"
            Dim Arials12 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf3 As New StringFormat
            sf3.Alignment = StringAlignment.Far
            G.DrawString(S, Arials12, Brushes.Black, New RectangleF(20, y, 18, 6), sf3)

            ' Val turns the stored invoice number into a number before it is printed, so a stored
            ' "00123" prints as 123.
            S = Val(data_row21.Item("bnumber"))
            Dim ArialB91 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            Dim Sf17d As New StringFormat
            Sf17d.Alignment = StringAlignment.Far
            G.DrawString(S, ArialB91, Brushes.Black, New RectangleF(40, y, 19, 6), Sf17d)
            S = ":رقم الفاتورة"
            Dim Arials12d As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf3d As New StringFormat
            sf3d.Alignment = StringAlignment.Far
            G.DrawString(S, Arials12d, Brushes.Black, New RectangleF(54, y, 18, 6), sf3d)

            y = y + 6

            ' The second header line draws centred cells from left to right: bill4, the bill date,
            ' the date label, the item count and its label. All of them are Arial 11 regular and 6
            ' mm high.
            S = data_row21.Item("bill4")
            Dim ArialB912 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Sf17f As New StringFormat
            Sf17f.Alignment = StringAlignment.Center
            G.DrawString(S, ArialB912, Brushes.Black, New RectangleF(0.5, y, 12, 6), Sf17f)

            S = data_row21.Item("bdate")
            Dim ArialB91fe As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Sf17fef As New StringFormat
            Sf17fef.Alignment = StringAlignment.Center
            G.DrawString(S, ArialB91fe, Brushes.Black, New RectangleF(12, y, 23, 6), Sf17fef)

            S = "التاريخ"
            Dim Arials12dee As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf3dfe As New StringFormat
            sf3dfe.Alignment = StringAlignment.Center
            G.DrawString(S, Arials12dee, Brushes.Black, New RectangleF(33.5, y, 11, 6), sf3dfe)

            ' The item count is the number of fetched rows, kk21 + 1, so an invoice with three
            ' rows prints 3.
            S = kk21 + 1
            Dim ArialB91fe3 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Sf17fefc As New StringFormat
            Sf17fefc.Alignment = StringAlignment.Center
            G.DrawString(S, ArialB91fe3, Brushes.Black, New RectangleF(45, y, 10, 6), Sf17fefc)

            S = "عدد البنود"
            Dim Arials12dee3 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf3dfe34 As New StringFormat
            sf3dfe34.Alignment = StringAlignment.Center
            G.DrawString(S, Arials12dee3, Brushes.Black, New RectangleF(54, y, 15, 6), sf3dfe34)

            y = y + 6

            ' The third header line prints bname at 5 to 35 mm followed by its label, then payway
            ' at 50 to 60 mm followed by its label. y then moves 6 mm.
            S = data_row21.Item("bname")
            Dim ArialB91fec As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Sf17fefcd As New StringFormat
            Sf17fefcd.Alignment = StringAlignment.Center
            G.DrawString(S, ArialB91fe3, Brushes.Black, New RectangleF(5, y, 30, 6), Sf17fefcd)
            S = ":المستخدم"
            Dim Arials12deef As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf3dfeef As New StringFormat
            sf3dfeef.Alignment = StringAlignment.Center
            G.DrawString(S, Arials12deef, Brushes.Black, New RectangleF(35, y, 14, 6), sf3dfeef)
            S = data_row21.Item("payway")
            Dim ArialB91fecfv As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim Sf17fefcdfvc As New StringFormat
            Sf17fefcdfvc.Alignment = StringAlignment.Center
            G.DrawString(S, ArialB91fecfv, Brushes.Black, New RectangleF(50, y, 10, 6), Sf17fefcdfvc)

            S = "الدفع"
            Dim Arials12deeffdhb As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim sf3dfeffvc As New StringFormat
            sf3dfeffvc.Alignment = StringAlignment.Center
            G.DrawString(S, Arials12deeffdhb, Brushes.Black, New RectangleF(60, y, 10, 6), sf3dfeffvc)
            y = y + 6
            ' The agent line is printed, and y moved 6 mm, only when the trimmed agent text is not
            ' empty. Comparing a string with > "" is true for any string that is not empty.
            If data_row21.Item("agent").ToString.Trim > "" Then
                S = data_row21.Item("agent")
                Dim ArialB91fecfvh As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim Sf17fefcdfvrc As New StringFormat
                Sf17fefcdfvrc.Alignment = StringAlignment.Center
                G.DrawString(S, ArialB91fe3, Brushes.Black, New RectangleF(5, y, 50, 6), Sf17fefcdfvrc)
                S = ":البائع"
                Dim Arials12deeffdh As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf3dfeffvcf As New StringFormat
                sf3dfeffvcf.Alignment = StringAlignment.Center
                G.DrawString(S, Arials12deef, Brushes.Black, New RectangleF(55, y, 20, 6), sf3dfeffvcf)
                y = y + 6
            End If
            ' The item table fonts all come from bas232 and bas233. font9 is bold and underlined
            ' and is used for headings without borders. font9B is bold and is used for bordered
            ' headings and for cells when bas234 is "1". font9NU is regular and is used for
            ' ordinary cells.
            Dim font9 As New Font(bas232, bas233, FontStyle.Bold + FontStyle.Underline, GraphicsUnit.Point)
            Dim font9NU As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
            Dim font9B As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf19 As New StringFormat
            sf19.Alignment = StringAlignment.Center

            ' Each pass draws one item row, and the first pass also draws the heading row above
            ' it. Columns run left to right from j, each shown only when its flag is "1" and given
            ' the matching width: bas203/bas216, bas202/bas215, bas201/bas214, bas200/bas213,
            ' bas199/bas212, bas198/bas211, bas197/bas210, bas196/bas209, bas194/bas207,
            ' bas193/bas206, bas192/bas205. The heading block and the data block must keep this
            ' same order, or values land under the wrong headings.
            For i = 0 To Count
                data_row21 = data_set21.Tables(0).Rows(i)
                ' The first item row starts at the current y because the heading block below moves
                ' y down itself. Each later row first moves down by Px plus the previous row's
                ' extra height r, and then r is cleared. With Px = 5 and a previous row that
                ' wrapped to two lines (r = 5), the next row starts 10 mm lower.
                If i = 0 Then
                    y = y
                    Pst = j
                Else
                    Pst = j
                    y = y + Px + r
                    r = 0
                End If

                ' The heading row is drawn only once, before the first item. When bas204 is "1",
                ' each heading gets a border drawn with pen width bas239 and bold text; otherwise
                ' the text is bold and underlined with no border. close_lan "2" gives the English
                ' heading, while "1" and "3" give the Arabic one.
                If i = 0 Then
                    If bas203 = "1" Then
                        If close_lan = "1" Then
                            S = "صلاحية"
                        ElseIf close_lan = "2" Then
                            S = "ٍValidity"
                        ElseIf close_lan = "3" Then
                            S = "صلاحية"
                        End If
                        ' cc takes the column's width setting, and Pst then moves right by cc so
                        ' the next enabled column starts at this one's right edge. A disabled
                        ' column takes no space at all, and the rest shift left.
                        cc = bas216
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If
                    If bas202 = "1" Then
                        If close_lan = "1" Then
                            S = "اجمالي"
                        ElseIf close_lan = "2" Then
                            S = "ٍTotal"
                        ElseIf close_lan = "3" Then
                            S = "اجمالي"
                        End If
                        cc = bas215
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If


                        Pst = Pst + cc
                    End If
                    If bas201 = "1" Then
                        If close_lan = "1" Then
                            S = "افرادي"
                        ElseIf close_lan = "2" Then
                            S = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            S = "افرادي"
                        End If
                        cc = bas214
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If


                        Pst = Pst + cc
                    End If
                    If bas200 = "1" Then
                        If close_lan = "1" Then
                            S = "خصم"
                        ElseIf close_lan = "2" Then
                            S = "ٍDiscount"
                        ElseIf close_lan = "3" Then
                            S = "خصم"
                        End If
                        cc = bas213
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If
                    If bas199 = "1" Then
                        If close_lan = "1" Then
                            S = "سعر"
                        ElseIf close_lan = "2" Then
                            S = "ٍPrice"
                        ElseIf close_lan = "3" Then
                            S = "سعر"
                        End If
                        cc = bas212
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If


                        Pst = Pst + cc
                    End If
                    If bas198 = "1" Then
                        If close_lan = "1" Then
                            S = "وحدة"
                        ElseIf close_lan = "2" Then
                            S = "ٍUnit"
                        ElseIf close_lan = "3" Then
                            S = "وحدة"
                        End If
                        cc = bas211
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If
                    If bas197 = "1" Then
                        If close_lan = "1" Then
                            S = "كمية"
                        ElseIf close_lan = "2" Then
                            S = "ٍQuantity"
                        ElseIf close_lan = "3" Then
                            S = "كمية"
                        End If
                        cc = bas210
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If
                    ' These two columns take their headings directly from bas182 and bas180
                    ' instead of choosing one by close_lan.
                    If bas196 = "1" Then
                        S = bas182
                        cc = bas209
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If


                        Pst = Pst + cc
                    End If
                    If bas194 = "1" Then
                        S = bas180
                        cc = bas207
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If
                    If bas193 = "1" Then
                        If close_lan = "1" Then
                            S = "اسم المادة"
                        ElseIf close_lan = "2" Then
                            S = "Item Name"
                        ElseIf close_lan = "3" Then
                            S = "اسم المادة"
                        End If
                        cc = bas206
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If
                    If bas192 = "1" Then
                        If close_lan = "1" Then
                            S = "الرمز"
                        ElseIf close_lan = "2" Then
                            S = "Code"
                        ElseIf close_lan = "3" Then
                            S = "الرمز"
                        End If
                        cc = bas205
                        If bas204 = "1" Then
                            G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                            G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        Else
                            G.DrawString(S, font9, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf19)
                        End If

                        Pst = Pst + cc
                    End If

                    ' After the heading row, y drops by one row height and hi records the sum of
                    ' the enabled column widths. The summary rows later split exactly this width.
                    ' With columns of 10, 12 and 30 mm enabled, hi is 52.
                    y = y + Px
                    hi = Pst - j
                    ' Pst returns to the left edge so the first item row's cells line up under
                    ' their headings.
                    Pst = j
                End If
                ' Estimates the printed width of the item name at 1.8 mm per character of ppu1,
                ' stored as an Integer. A 25-character name gives ss = 45. The estimate uses bill12
                ' when close_lan is "2", because bill12 is printed then.
                If close_lan = "2" Then
                    ss = data_row21.Item("bill12").ToString.Length * 1.8
                Else
                    ss = data_row21.Item("ppu1").ToString.Length * 1.8
                End If
                ' A row only grows when the estimated name width reaches the column width plus 4
                ' mm. f is then the number of lines the name should need, and r adds Px for each
                ' line after the first. With bas206 = 30 and ss = 45, the test passes (45 >= 34),
                ' f = Ceiling(1.5) = 2 and r = Px. An 18-character name gives ss = 32, so r stays
                ' 0. With ss = 108, f = 4 and r = 3 * Px.
                If ss >= bas206 + 4 Then
                    f = Math.Ceiling(ss / bas206)
                    f = Math.Ceiling(f)
                    If f > 1 Then
                        r = (((Px * f) - Px))
                    Else
                        r = 0
                    End If
                Else
                    f = 1
                    r = 0
                End If

                ' Every cell is drawn at height Px + r so all cells in the row match the height
                ' reserved for a wrapped name, and the text sits 1 mm below the row top. Borders
                ' appear only when bas204 is "1", and bas234 = "1" prints the cell text in bold.
                If bas203 = "1" Then
                    ' v_end fills the left-most column, under the Validity heading. Like the other
                    ' values, it is placed using the same flag and width as its heading.
                    S = data_row21.Item("v_end")
                    cc = bas216
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If

                If bas202 = "1" Then
                    ' The cells then follow the heading order: msum under Total, sum3 under the
                    ' first Price heading, discount under Discount, and ppu under the second Price
                    ' heading.
                    S = data_row21.Item("msum")
                    cc = bas215
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                If bas201 = "1" Then
                    S = data_row21.Item("sum3")
                    cc = bas214
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                If bas200 = "1" Then
                    S = data_row21.Item("discount")
                    cc = bas213
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                If bas199 = "1" Then
                    S = data_row21.Item("ppu")
                    cc = bas212
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                ' The unit cell follows close_lan the same way its heading does: unite for "1" and
                ' "3", and bill27 for "2".
                If bas198 = "1" Then
                    If close_lan = "1" Then
                        S = data_row21.Item("unite")
                    ElseIf close_lan = "2" Then
                        S = data_row21.Item("bill27")
                    ElseIf close_lan = "3" Then
                        S = data_row21.Item("unite")
                    End If
                    cc = bas211
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                ' amo fills the Quantity column. bill2 and sum2 fill the two columns whose
                ' headings come from bas182 and bas180.
                If bas197 = "1" Then
                    S = data_row21.Item("amo")
                    cc = bas210
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                If bas196 = "1" Then
                    S = data_row21.Item("bill2")
                    cc = bas209
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                If bas194 = "1" Then
                    S = data_row21.Item("sum2")
                    cc = bas207
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If

                ' The item name is ppu1, or bill12 when close_lan is "2". This is the same text
                ' the width estimate above measured, so the height reserved for wrapping matches
                ' the text actually drawn.
                If bas193 = "1" Then
                    If close_lan = "1" Then
                        S = data_row21.Item("ppu1")
                    ElseIf close_lan = "2" Then
                        S = data_row21.Item("bill12")
                    ElseIf close_lan = "3" Then
                        S = data_row21.Item("ppu1")
                    End If
                    cc = bas206
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If
                ' amo1 goes into the right-most column, under the Code heading.
                If bas192 = "1" Then
                    S = data_row21.Item("amo1")
                    cc = bas205
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px + r))
                    End If
                    If bas234 = "1" Then
                        G.DrawString(S, font9B, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    Else
                        G.DrawString(S, font9NU, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px + r), sf19)
                    End If

                    Pst = Pst + cc
                End If

            Next


            ' The loop never adds the height of the last item row, so it is added here and the
            ' summary starts just below the table.
            y = y + Px + r

            Pst = j

            ' Summary rows use Arial 11 in points: font9n is bold and marks the main amounts, and
            ' font9NN is regular and used for the rest. sf29 places labels at the near edge of
            ' their cell, while values are centred with sf.
            Dim font9NN As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim font9n As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim sf29 As New StringFormat
            sf29.Alignment = StringAlignment.Near

            ' Each summary row has two cells that together span the table width. The value cell is
            ' as wide as the Total and second Price columns together, Val(bas215) + Val(bas212),
            ' and the label cell takes the rest, hi - cc. With hi = 70, bas215 = 15 and bas212 =
            ' 12, the value cell is 27 mm and the label cell 43 mm. These widths apply even when
            ' those two columns are hidden.
            S = Val(data_row21.Item("bill1"))

            cc = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
            End If
            G.DrawString(S, font9n, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

            Pst = Pst + cc
            'الاجمالى-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
            If close_lan = "1" Or close_lan = "3" Then
                S = "المجمــــوع"
            ElseIf close_lan = "2" Then
                S = "Total"
            End If
            ' cc still holds the value cell's width at this point, so the label cell ends exactly
            ' at hi.
            cc = hi - cc

            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
            End If
            G.DrawString(S, font9n, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
            ' Every summary row resets Pst to j and moves y down by exactly Px; summary rows never
            ' wrap or grow.
            Pst = j
            y = y + Px
            ' The invoice discount row appears only when bill3 is not zero. Inside it, the
            ' net-after-discount row (bill104) appears only when amo5 or fdiscount is also not
            ' zero.
            If data_row21.Item("bill3") <> 0 Then

                S = data_row21.Item("bill3")

                cc = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

                Pst = Pst + cc
                If close_lan = "1" Or close_lan = "3" Then
                    S = "خصم الفاتورة"
                ElseIf close_lan = "2" Then
                    S = "Invoice Discount"
                End If
                cc = hi - cc

                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
                Pst = j
                y = y + Px

                If data_row21.Item("amo5") <> 0 Or data_row21.Item("fdiscount") <> 0 Then
                    S = data_row21.Item("bill104")

                    cc = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                    End If
                    G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

                    Pst = Pst + cc
                    If close_lan = "1" Or close_lan = "3" Then
                        S = "الصافي بعد الخصم"
                    ElseIf close_lan = "2" Then
                        S = "Total Net After Discount"
                    End If
                    cc = hi - cc

                    If bas204 = "1" Then
                        G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                    End If
                    G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
                    Pst = j
                    y = y + Px
                End If
            End If

            ' When amo5 is not zero, two rows follow: amo5 with a VAT label, then bill105 as the
            ' total after VAT. Both values are passed through Val before printing.
            If data_row21.Item("amo5") <> 0 Then
                S = Val(data_row21.Item("amo5"))

                cc = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

                Pst = Pst + cc
                'ضريبة القيمة المضافة-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
                If close_lan = "1" Or close_lan = "3" Then
                    ' The VAT rate in the label depends on the date in DateTimePicker1, formatted
                    ' as yyyy/MM/dd. The date is compared with the limits bas719, bas722 and
                    ' bas725 in turn, and the first limit it does not exceed picks rate bas654,
                    ' bas720 or bas723. The condition on the last branch holds for any value, so a
                    ' date past all three limits uses bas726. English output shows only VAT, with
                    ' no rate.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        S = "%ضريبة القيمة المضافة " & bas654
                    ElseIf datese_vat <= bas722 Then
                        S = "%ضريبة القيمة المضافة " & bas720
                    ElseIf datese_vat <= bas725 Then
                        S = "%ضريبة القيمة المضافة " & bas723
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        S = "%ضريبة القيمة المضافة " & bas726
                    End If
                ElseIf close_lan = "2" Then
                    S = "VAT"
                End If

                cc = hi - cc

                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
                Pst = j
                y = y + Px

                ' The total after VAT sits directly below the VAT row and uses the same split
                ' between value cell and label cell.
                S = Val(data_row21.Item("bill105"))

                cc = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

                Pst = Pst + cc
                'المجموع بعد الضريبة-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
                If close_lan = "1" Or close_lan = "3" Then
                    S = "المجموع بعد الضريبة"
                ElseIf close_lan = "2" Then
                    S = "Total After VAT"
                End If
                cc = hi - cc

                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
                Pst = j
                y = y + Px
            End If

            ' The flat discount row appears whenever fdiscount is not zero, whatever bill3 and
            ' amo5 hold.
            If data_row21.Item("fdiscount") <> 0 Then
                S = data_row21.Item("fdiscount")

                cc = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

                Pst = Pst + cc
                'خصم مقطوع-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
                If close_lan = "1" Or close_lan = "3" Then
                    S = "خصم مقطوع"
                ElseIf close_lan = "2" Then
                    S = "Discount"
                End If
                cc = hi - cc

                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
                Pst = j
                y = y + Px

            End If
            ' The final total, price in bold, is printed when at least one of amo5, fdiscount or
            ' bill3 is not zero. When all three are zero, the receipt goes straight from the Total
            ' row to the paid row.
            If Not (data_row21.Item("amo5") = 0 And data_row21.Item("fdiscount") = 0 And data_row21.Item("bill3") = 0) Then
                S = data_row21.Item("price")

                cc = Val(bas215) + Val(bas212)
                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9n, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

                Pst = Pst + cc
                'المجموع النهائي-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
                If close_lan = "1" Or close_lan = "3" Then
                    S = "المجموع النهائي"
                ElseIf close_lan = "2" Then
                    S = "Final Total"
                End If
                cc = hi - cc

                If bas204 = "1" Then
                    G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
                End If
                G.DrawString(S, font9n, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
                Pst = j
                y = y + Px

            End If
            'المدفـــوع--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            S = data_row21.Item("bill32")

            ' The paid row (bill32) and the remaining row (bill33) print for every invoice,
            ' whatever the discount and VAT fields hold. The remaining amount is bold, like the
            ' main totals.
            cc = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
            End If
            G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

            Pst = Pst + cc
            If close_lan = "1" Or close_lan = "3" Then
                S = "المــدفــوع"
            ElseIf close_lan = "2" Then
                S = "Paid"
            End If
            cc = hi - cc

            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
            End If
            G.DrawString(S, font9NN, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
            Pst = j
            y = y + Px
            'الباقى------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            S = data_row21.Item("bill33")

            cc = Val(bas215) + Val(bas212)
            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
            End If
            G.DrawString(S, font9n, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf)

            Pst = Pst + cc
            If close_lan = "1" Or close_lan = "3" Then
                S = "البــــاقـي"
            ElseIf close_lan = "2" Then
                S = "ُExchange"
            End If
            cc = hi - cc

            If bas204 = "1" Then
                G.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(Pst, y, cc, Px))
            End If
            G.DrawString(S, font9n, Brushes.Black, New RectangleF(Pst, y + 1, cc, Px), sf29)
            Pst = j
            y = y + Px

            ' QR----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            If bas764 <> 2 Then
                Dim Q As Integer
                If Val(bas774) = 0 Then
                    bas774 = "50"
                    Q = 50
                Else
                    Q = Val(bas774)
                End If
                ' The square is centred on x = 36 mm. Q = 50 puts its left edge at 11 mm. Q = 45
                ' gives 13.5, which assignment to the Integer Pst rounds to the even value 14.
                Pst = 36 - ((Q / 2))
                G.DrawImage(PictureBox9.Image, Pst, y + 1, Q, Q)
                ' y moves past the image and the 1 mm gap drawn above it.
                y = y + Q + 1
            End If

            ' كلمة شكر'--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
            If bas222 <> "" Then
                Dim Dig As Integer

                If bas222.Length > 180 Then
                    Dig = 56
                Else
                    If bas222.Length > 85 Then
                        Dig = 28
                    Else
                        If bas222.Length > 45 Then
                            Dig = 14
                        Else
                            Dig = 7
                        End If
                    End If
                End If


                Dim fnt1 As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas222, fnt1, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                Else
                    G.DrawString(bas222, fnt2, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                End If
                ' The advance after each note matches its box height.
                If bas222.Length > 180 Then
                    y = y + 56
                ElseIf bas222.Length > 85 Then
                    y = y + 28
                Else
                    If bas222.Length > 45 Then
                        y = y + 14
                    Else
                        y = y + 7
                    End If
                End If

            End If
            ' The second note uses the same length bands and font as the first, and its box starts
            ' where the first note's box ended.
            If bas223 <> "" Then
                Dim Dig As Integer

                If bas223.Length > 180 Then
                    Dig = 56
                Else
                    If bas223.Length > 85 Then
                        Dig = 28
                    Else
                        If bas223.Length > 45 Then
                            Dig = 14
                        Else
                            Dig = 7
                        End If
                    End If
                End If

                Dim fnt1 As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas223, fnt1, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                Else
                    G.DrawString(bas223, fnt2, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                End If
                If bas223.Length > 180 Then
                    y = y + 56
                ElseIf bas223.Length > 85 Then
                    y = y + 28
                Else
                    If bas223.Length > 45 Then
                        y = y + 14
                    Else
                        y = y + 7
                    End If
                End If

            End If

            ' The third note follows the same sizing rule, and it starts below whichever of the
            ' earlier notes were printed.
            If bas224 <> "" Then
                Dim Dig As Integer

                If bas224.Length > 180 Then
                    Dig = 56
                Else
                    If bas224.Length > 85 Then
                        Dig = 28
                    Else
                        If bas224.Length > 45 Then
                            Dig = 14
                        Else
                            Dig = 7
                        End If
                    End If
                End If

                Dim fnt1 As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas224, fnt1, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                Else
                    G.DrawString(bas224, fnt2, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                End If
                If bas224.Length > 180 Then
                    y = y + 56
                ElseIf bas224.Length > 85 Then
                    y = y + 28
                Else
                    If bas224.Length > 45 Then
                        y = y + 14
                    Else
                        y = y + 7
                    End If
                End If

            End If
            ' The fourth note uses the same bands again. An empty note takes no space, so later
            ' notes move up.
            If bas225 <> "" Then
                Dim Dig As Integer

                If bas225.Length > 180 Then
                    Dig = 56
                Else
                    If bas225.Length > 85 Then
                        Dig = 28
                    Else
                        If bas225.Length > 45 Then
                            Dig = 14
                        Else
                            Dig = 7
                        End If
                    End If
                End If

                Dim fnt1 As Font = New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                Dim fnt2 As Font = New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                Dim sf11 As StringFormat = New StringFormat()
                sf11.Alignment = StringAlignment.Center

                If bas237 = "1" Then
                    G.DrawString(bas225, fnt1, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                Else
                    G.DrawString(bas225, fnt2, Brushes.Black, New RectangleF(0.5, y, 70, Dig), sf11)
                End If
                If bas225.Length > 180 Then
                    y = y + 56
                ElseIf bas225.Length > 85 Then
                    y = y + 28
                    ' Return ends the handler here. Nothing follows the note blocks, so this has
                    ' the same effect as falling through, but any drawing placed after this block
                    ' would be skipped when the last note is 46 to 180 characters long.
                    Return
                Else
                    If bas225.Length > 45 Then
                        y = y + 14
                        Return
                    Else
                        y = y + 7
                    End If
                End If
            End If

        End If
    End Sub

End Class
