' Prints an order slip for either an open table or a saved bill on a single page, since
' HasMorePages is never set. The PrintPage handler queries drarador47 or bill2 according to
' opeen_table, draws header blocks from the last returned row, then draws one bordered table row
' per returned item. All coordinates are millimetres, and long1 is the running vertical position
' that each block advances after drawing. Layout switches, fonts and widths come from bas-prefixed
' variables declared outside this method, and the query results stay in variables (data_set21,
' data_row21, kk21) that also live outside it. When the query returns no rows, nothing is drawn.
Imports System.Data.SqlClient

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' long1 is the vertical cursor and x1 the horizontal cursor, both in millimetres. range1 is
    ''' the height of one text line in the item table. sp is the extra height that a wrapped item
    ''' name needs.
    ''' </summary>
    Private Sub PrintDocument8_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument8.PrintPage

        Dim stringformat23 As New StringFormat()

        stringformat23.Alignment = StringAlignment.Center

        Dim long1, hait1 As Integer
        Dim x1 As Integer = 1
        Dim y1 As Integer = 0


        Dim Name_ As String
        Dim wi1 As Integer
        Dim kk6 As Integer

        Dim range1, sp As Integer

        Dim graphic As System.Drawing.Graphics = e.Graphics
        ' Setting the unit to millimetres makes every Rectangle and RectangleF below a physical
        ' size on the paper, for example 65 x 8 mm for the title box.
        graphic.PageUnit = GraphicsUnit.Millimeter

        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        long1 = 1
        hait1 = 0
        ' bas217 sets the height of each text line in the item table. Each item row and the table
        ' header are two lines tall, so 2 * range1 plus any sp.
        range1 = bas217
        ' Open tables are read from drarador47 and saved bills from bill2. For bill2 only rows with
        ' bill31 = 2 are returned.
        If opeen_table = "open" Then
            strSQL21 = "select * from drarador47 where taa33 = @taa33 and taa24 = @taa24 and taa15 = @taa15 and taa25 = @taa25"
        Else
            strSQL21 = "select * from bill2 where bnumber = @bnumber and bill80 = @bill80 and bill31 = 2 and bill40=@bill40 "
        End If
        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
        If opeen_table = "open" Then
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa33", ToolStripComboBox1.Text.Trim)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa24", Label42.Text)
            ' If() falls back to an empty string when depr_i1 is Nothing, so the parameter always
            ' receives a string value.
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa15", If(depr_i1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@taa25", If(order_t1, ""))
        Else
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill80", If(depr_i1, ""))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
        End If
        data_set21 = New DataSet
        data_adapter21.Fill(data_set21)
        ' kk21 is the index of the last row, so it is -1 when the query matches nothing, and then
        ' the whole drawing block is skipped. One row per item is expected, so kk21 + 1 is printed
        ' later as the item count.
        kk21 = data_set21.Tables(0).Rows.Count - 1

        If kk21 >= 0 Then

            ' The order-level fields are read from the last returned row. With no ORDER BY, which
            ' row that is depends on the order the database returns.
            data_row21 = data_set21.Tables(0).Rows(kk21)
            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa23")
            Else
                ' Val keeps only the leading number and Name_ is a String, so a bill83 value of
                ' "0012" prints as "12".
                Name_ = Val(data_row21.Item("bill83"))
            End If
            Dim x9 As String = "Order  " & Name_ & "   " & "طلب"
            Dim myfont_old As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_old As New StringFormat()


            stringformat_old.Alignment = StringAlignment.Center

            ' The border is 8 mm tall but the text box below is 10 mm, so the 18 pt title sits
            ' slightly past the frame. long1 then moves down 10 mm.
            graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, 0.25), New Rectangle(2, long1, 65, 8))

            graphic.DrawString(x9, myfont_old, Brushes.Black, New RectangleF(2, long1, 65, 10), stringformat_old)

            long1 = long1 + 10

            If opeen_table = "open" Then
                ' An order-type icon (21 x 17 mm, at x = 25) is drawn only when bas583 is empty or
                ' "1". Otherwise no icon is drawn and no vertical space is reserved.
                If bas583 = "" Or bas583 = "1" Then

                    ' Each order type is matched in its Arabic or English spelling, and each type
                    ' picks one of the PictureBox images.
                    If data_row21.Item("taa22") = "توصيل" Or data_row21.Item("taa22") = "Delivery" Then


                        graphic.DrawImage(PictureBox5.Image, 25, long1, 21, 17)

                    ElseIf data_row21.Item("taa22") = "سفري" Or data_row21.Item("taa22") = "Take away" Then

                        graphic.DrawImage(PictureBox6.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("taa22") = "هاتف" Or data_row21.Item("taa22") = "Phone" Then

                        graphic.DrawImage(PictureBox7.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("taa22") = "محلي افراد" Or data_row21.Item("taa22") = "Singles section" Then

                        ' This reads the seating column bill95 from a drarador47 row, so the
                        ' open-table query must also return a bill95 column.
                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then

                            graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)

                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)

                        Else
                            ' A seating value that matches neither the Arabic nor the English
                            ' spelling falls back to the same image as the single-seating case.
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)


                        End If
                    ElseIf data_row21.Item("taa22") = "محلي عوائل" Or data_row21.Item("taa22") = "Family section" Then

                        graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("taa22") = "طاولة" Or data_row21.Item("taa22") = "Table" Then

                        graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)
                    End If

                    ' The 17 mm is added whenever icons are enabled, even if no branch matched and
                    ' no image was drawn.
                    long1 = long1 + 17
                End If

            Else
                If bas583 = "" Or bas583 = "1" Then

                    ' Saved bills take the order type from bill84. Unlike the open-table branch,
                    ' this chain has no table case, so such a bill reserves the space but draws no
                    ' icon.
                    If data_row21.Item("bill84") = "توصيل" Or data_row21.Item("bill84") = "Delivery" Then


                        graphic.DrawImage(PictureBox5.Image, 25, long1, 21, 17)

                    ElseIf data_row21.Item("bill84") = "سفري" Or data_row21.Item("bill84") = "Take away" Then

                        graphic.DrawImage(PictureBox6.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("bill84") = "هاتف" Or data_row21.Item("bill84") = "Phone" Then

                        graphic.DrawImage(PictureBox7.Image, 25, long1, 21, 17)
                    ElseIf data_row21.Item("bill84") = "محلي افراد" Or data_row21.Item("bill84") = "Singles section" Then

                        If data_row21.Item("bill95") = "العوائل" Or data_row21.Item("bill95") = "Families" Then

                            graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)

                        ElseIf data_row21.Item("bill95") = "الافراد" Or data_row21.Item("bill95") = "Single" Then
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)

                        Else
                            graphic.DrawImage(PictureBox3.Image, 25, long1, 21, 17)


                        End If
                    ElseIf data_row21.Item("bill84") = "محلي عوائل" Or data_row21.Item("bill84") = "Family section" Then

                        graphic.DrawImage(PictureBox4.Image, 25, long1, 21, 17)
                    End If

                    long1 = long1 + 17
                End If
            End If

            Dim x7 As String = " # " & depr_i1 & " # "
            Dim myfont_DD As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_DD As New StringFormat()
            stringformat_DD.Alignment = StringAlignment.Center
            graphic.DrawString(x7, myfont_DD, Brushes.Black, New RectangleF(2, long1, 70, 12), stringformat_DD)
            ' When depr_i2 differs from depr_i1, it is printed on a second 12 mm line. The extra
            ' 12 here plus the 12 below move long1 down 24 mm in total.
            If depr_i2 <> depr_i1 Then
                x7 = " # " & depr_i2 & " # "
                Dim myfont_DD2 As New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_DD2 As New StringFormat()
                stringformat_DD2.Alignment = StringAlignment.Center
                graphic.DrawString(x7, myfont_DD2, Brushes.Black, New RectangleF(2, long1 + 12, 70, 12), stringformat_DD2)
                long1 = long1 + 12
            End If

            long1 = long1 + 12

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa32")
            Else

                Name_ = data_row21.Item("bname")
            End If

            Dim myfont_jka24 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka24 As New StringFormat()


            stringformat_jka24.Alignment = StringAlignment.Center


            ' The row is laid out right to left: the Arabic label sits at the right and its value
            ' to its left. Here the name is in the 0-30 mm box and the label at 22-37 mm.
            graphic.DrawString(Name_, myfont_jka24, Brushes.Black, New RectangleF(0, long1, 30, 6), stringformat_jka24)

            Name_ = ":كاشير"

            Dim myfont_jka26 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka26 As New StringFormat()

            stringformat_jka26.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26, Brushes.Black, New RectangleF(22, long1, 15, 6), stringformat_jka26)

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa22")
            Else
                Name_ = data_row21.Item("bill84")
            End If

            Dim myfont_jka27 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka27 As New StringFormat()

            ' Far alignment right-aligns the order type inside 35-54 mm so that it ends next to
            ' its label at 51 mm.
            stringformat_jka27.Alignment = StringAlignment.Far

            graphic.DrawString(Name_, myfont_jka27, Brushes.Black, New RectangleF(35, long1, 19, 6), stringformat_jka27)

            Name_ = ":نوع الطلب"

            Dim myfont_jka28 As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka28 As New StringFormat()

            stringformat_jka28.Alignment = StringAlignment.Center

            graphic.DrawString(Name_, myfont_jka28, Brushes.Black, New RectangleF(51, long1, 20, 6), stringformat_jka28)

            long1 = long1 + 6

            ' Open tables print the table number and section. Saved bills print seating only when
            ' bill84 is the dine-in value, in Arabic or English; no other order type prints this
            ' row or advances long1.
            If opeen_table = "open" Then
                ' Val turns the table number into a plain number, so a value like "07" prints as
                ' "7".
                Name_ = Val(data_row21.Item("taa24"))
                Dim myfont_jka24A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka24A As New StringFormat()


                stringformat_jka24A.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka24A, Brushes.Black, New RectangleF(0, long1, 30, 6), stringformat_jka24A)

                Name_ = ":الطاولة"

                Dim myfont_jka26A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka26A As New StringFormat()

                stringformat_jka26A.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka26A, Brushes.Black, New RectangleF(24, long1, 15, 6), stringformat_jka26A)

                Name_ = data_row21.Item("taa15")

                Dim myfont_jka27A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka27A As New StringFormat()

                stringformat_jka27A.Alignment = StringAlignment.Far

                graphic.DrawString(Name_, myfont_jka27A, Brushes.Black, New RectangleF(35, long1, 16, 6), stringformat_jka27A)

                Name_ = ":اسم القسم"

                Dim myfont_jka28A As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka28A As New StringFormat()

                stringformat_jka28A.Alignment = StringAlignment.Center

                graphic.DrawString(Name_, myfont_jka28A, Brushes.Black, New RectangleF(50, long1, 20, 6), stringformat_jka28A)

                ' This row adds 6 mm for the text plus a 2 mm gap before the bill-number row.
                long1 = long1 + 6 + 2

            ElseIf data_row21.Item("bill84") = "محلي" Or data_row21.Item("bill84") = "Dine in" Then
                ' For dine-in bills, the left box shows bill94 as a number, and the seating value
                ' bill95 is printed in place of the section name.
                Name_ = Val(data_row21.Item("bill94"))
                Dim myfont_jka24B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka24B As New StringFormat()


                stringformat_jka24B.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka24B, Brushes.Black, New RectangleF(0, long1, 30, 6), stringformat_jka24B)

                Name_ = ":الطاولة"

                ' The second assignment replaces the first, so the label drawn is the one from
                ' this line.
                Name_ = ":الجلسة"

                Dim myfont_jka26B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka26B As New StringFormat()

                stringformat_jka26B.Alignment = StringAlignment.Center


                graphic.DrawString(Name_, myfont_jka26B, Brushes.Black, New RectangleF(24, long1, 15, 6), stringformat_jka26B)

                Name_ = data_row21.Item("bill95")

                Dim myfont_jka27B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka27B As New StringFormat()

                stringformat_jka27B.Alignment = StringAlignment.Far

                graphic.DrawString(Name_, myfont_jka27B, Brushes.Black, New RectangleF(35, long1, 16, 6), stringformat_jka27B)

                Name_ = ":اسم القسم"

                Dim myfont_jka28B As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim stringformat_jka28B As New StringFormat()

                stringformat_jka28B.Alignment = StringAlignment.Center

                graphic.DrawString(Name_, myfont_jka28B, Brushes.Black, New RectangleF(50, long1, 20, 6), stringformat_jka28B)

                long1 = long1 + 6 + 2
            End If

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa23")
            Else

                ' Saved bills print bnumber through Val, while open tables print taa23 as stored.
                Name_ = Val(data_row21.Item("bnumber"))
            End If

            Dim myfont_jka25 As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka25 As New StringFormat()


            stringformat_jka25.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka25, Brushes.Black, New RectangleF(35, long1, 20, 6), stringformat_jka25)

            Name_ = ":رقم الفاتورة"

            Dim myfont_jka26C As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka26C As New StringFormat()

            stringformat_jka26C.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26C, Brushes.Black, New RectangleF(51, long1, 21, 6), stringformat_jka26C)

            long1 = long1 + 6



            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa27")
            Else
                Name_ = data_row21.Item("bill4")
            End If

            Dim myfont_jka24C As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka24C As New StringFormat()


            stringformat_jka24C.Alignment = StringAlignment.Center


            ' The date row splits across the width: taa27/bill4 at 0.5-12.5 mm, the date value at
            ' 12.5-35.5 mm, its label, then the item count at 47-54 mm.
            graphic.DrawString(Name_, myfont_jka24C, Brushes.Black, New RectangleF(0.5, long1, 12, 6), stringformat_jka24C)

            If opeen_table = "open" Then
                Name_ = data_row21.Item("taa26")
            Else
                Name_ = data_row21.Item("bdate")
            End If

            Dim myfont_jka32C As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka32C As New StringFormat()


            stringformat_jka32C.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka32C, Brushes.Black, New RectangleF(12.5, long1, 23, 6), stringformat_jka32C)

            Name_ = ":التاريخ"

            Dim myfont_jka26D As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
            Dim stringformat_jka26D As New StringFormat()

            stringformat_jka26D.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26D, Brushes.Black, New RectangleF(33.5, long1, 11, 6), stringformat_jka26D)

            ' kk21 + 1 is the number of rows the query returned. For example, 4 rows give kk21 = 3
            ' and the slip shows 4.
            Name_ = kk21 + 1


            Dim myfont_jka24D As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka24D As New StringFormat()


            stringformat_jka24D.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka24D, Brushes.Black, New RectangleF(47, long1, 7, 6), stringformat_jka24D)

            Name_ = ":عدد المواد"

            Dim myfont_jka26E As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            Dim stringformat_jka26E As New StringFormat()

            stringformat_jka26E.Alignment = StringAlignment.Center


            graphic.DrawString(Name_, myfont_jka26E, Brushes.Black, New RectangleF(54, long1, 17, 6), stringformat_jka26E)

            long1 = long1 + 6


            ' Item-table fonts use the face bas232 and the size bas233. The underlined bold font
            ' is used for the header only when borders are off.
            Dim myfont_jka33 As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

            Dim myfont_jka34 As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)

            Dim myfont_jka34D As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)

            Dim stringformat_jka35 As New StringFormat()

            stringformat_jka35.Alignment = StringAlignment.Center

            ' Each pass draws one item row. On the first pass, the two-line column header is drawn
            ' first, and the row is then placed below it.
            For mat_row = 0 To kk21

                data_row21 = data_set21.Tables(0).Rows(mat_row)

                ' The first row starts at the current long1. Later rows first move down by the
                ' previous row's full height, 2 * range1 plus that row's sp, and only then is sp
                ' cleared and recomputed.
                If mat_row = 0 Then
                    long1 = long1
                    x1 = y1


                Else
                    x1 = y1
                    ' Example: with range1 = 5 and a previous row that needed sp = 5, long1 moves
                    ' down 15 mm.
                    long1 = long1 + range1 + range1 + sp
                    sp = 0
                End If

                If mat_row = 0 Then

                    ' bas197 = "1" turns on the quantity column, which is bas210 mm wide and is
                    ' drawn left of the name column. x1 then moves past it.
                    If bas197 = "1" Then


                        hait1 = bas210
                        ' bas204 = "1" draws cell borders with pen width bas239 and uses a plain
                        ' bold header font. Otherwise there are no borders and the header is bold
                        ' and underlined.
                        If bas204 = "1" Then
                            graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1))
                        End If

                        Name_ = "كمية"
                        If bas204 = "1" Then

                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                        Else

                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                        End If

                        Name_ = "ٍQu"
                        If bas204 = "1" Then

                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)
                        Else

                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)
                        End If

                        x1 = x1 + hait1

                    End If


                    If bas193 = "1" Then
                        ' The name column is as wide as Val(bas206) + Val(bas215) + Val(bas214),
                        ' and this same sum sets its width in the header and in every item row.
                        hait1 = Val(bas206) + Val(bas215) + Val(bas214)
                        If bas204 = "1" Then
                            graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1))
                        End If
                        If bas204 = "1" Then
                            Name_ = "اسم المادة"
                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                            Name_ = "Item Name"
                            graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)

                        Else
                            Name_ = "اسم المادة"
                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1), stringformat_jka35)
                            Name_ = "Item Name"
                            graphic.DrawString(Name_, myfont_jka33, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1), stringformat_jka35)


                        End If

                        x1 = x1 + hait1

                    End If

                    ' After the header, long1 moves down two lines and x1 returns to the left edge
                    ' y1, so the first item row starts under the header.
                    long1 = long1 + range1 + range1

                    x1 = y1

                End If

                If opeen_table = "open" Then

                    Name_ = data_row21.Item("taa03")


                Else

                    Name_ = data_row21.Item("ppu1")


                End If
                ' The name's width is estimated at 2 mm per character. This estimate, not a
                ' measured string width, decides how much taller the row grows.
                kk6 = Name_.ToString.Length * 2

                hait1 = Val(bas206) + Val(bas215) + Val(bas214)
                wi1 = kk6
                Dim he_th1 As Decimal
                ' he_th1 is the number of lines the name needs, and sp adds (lines - 1) * range1.
                ' Example: 30 characters give 60 mm; in a 40 mm column, 60 / 40 = 1.5, which
                ' rounds up to 2, so sp = range1.
                If wi1 > hait1 Then

                    he_th1 = wi1 / hait1
                    he_th1 = Math.Ceiling(he_th1)
                    If he_th1 > 1 Then

                        sp = (range1 * he_th1) - range1
                    Else

                        sp = 0
                    End If
                Else

                    ' A name that fits the column keeps the row at its base height of two lines.
                    he_th1 = 1
                    sp = 0
                End If


                If bas197 = "1" Then
                    If opeen_table = "open" Then

                        Name_ = data_row21.Item("taa05")


                    Else

                        Name_ = data_row21.Item("amo")

                    End If
                    hait1 = bas210

                    If bas204 = "1" Then
                        ' The cell border is 2 * range1 + sp tall, so the quantity cell grows with
                        ' the name cell in the same row.
                        graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1 + sp))

                    End If

                    ' bas234 = "1" prints item text in the bold table font, and otherwise in the
                    ' regular one. Both choices use the same boxes.
                    If bas234 = "1" Then

                        ' The quantity text box is range1 + sp tall; the doubled plus sign is a
                        ' unary plus and does not change the value.
                        graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)
                    Else

                        graphic.DrawString(Name_, myfont_jka34, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)
                    End If

                    x1 = x1 + hait1

                End If


                If bas193 = "1" Then
                    hait1 = Val(bas206) + Val(bas215) + Val(bas214)
                    If bas204 = "1" Then
                        graphic.DrawRectangle(New System.Drawing.Pen(System.Drawing.Color.Black, bas239), New Rectangle(x1, long1, hait1, range1 + range1 + sp))

                    End If

                    If bas234 = "1" Then
                        If opeen_table = "open" Then

                            Name_ = data_row21.Item("taa03")


                        Else

                            Name_ = data_row21.Item("ppu1")


                        End If
                        ' The first line of the name cell is taa03/ppu1, and the second line, one
                        ' range1 lower, is taa04/bill12. Both boxes grow by sp so that long names
                        ' can wrap.
                        graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)
                        If opeen_table = "open" Then

                            Name_ = data_row21.Item("taa04")


                        Else

                            Name_ = data_row21.Item("bill12")


                        End If
                        graphic.DrawString(Name_, myfont_jka34D, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1 + +sp), stringformat_jka35)
                    Else
                        ' Like the bold path, this path reads the open-table or saved-bill columns
                        ' according to the mode.
                        Name_ = If(opeen_table = "open", data_row21.Item("taa03"), data_row21.Item("ppu1"))


                        graphic.DrawString(Name_, myfont_jka34, Brushes.Black, New RectangleF(x1, long1 + 1, hait1, range1 + +sp), stringformat_jka35)

                        Name_ = If(opeen_table = "open", data_row21.Item("taa04"), data_row21.Item("bill12"))


                        graphic.DrawString(Name_, myfont_jka34, Brushes.Black, New RectangleF(x1, long1 + 1 + range1, hait1, range1 + +sp), stringformat_jka35)
                    End If

                    x1 = x1 + hait1

                End If

            Next

            ' After the loop, long1 moves down by range1 plus the last row's sp, and x1 goes back
            ' to the left edge y1.
            long1 = long1 + range1 + sp
            x1 = y1

            Dim myfont_jka4E As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)


            Dim myfont_jka5E As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)


            Dim stringformat_jka0E As New StringFormat()

            stringformat_jka0E.Alignment = StringAlignment.Near

        End If

    End Sub
End Class
