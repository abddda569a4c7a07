' Prints one invoice page on each call of the form's PrintPage handler, placing every field where
' a stored layout row says. Each call refreshes the form for invoice_id1 and spells the TextBox17
' amount as words. It then loads one row of drarador014, whose columns give each field's show
' flag, box, font and alignment, and draws header fields, one page of DataGridView1 item rows and
' footer fields, in that order. The row window and the page counter are carried between calls in
' from_row, to_row and pageNum, and the last row index cr11 decides when HasMorePages is set.
' Several local names are reloaded from new columns partway through, so the order in which the
' blocks are drawn is part of the logic.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Compatibility
Imports QRCoder
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one printed page of the invoice. The framework calls this handler again for each page
    ''' while HasMorePages is set to True. Each call reloads the invoice, rereads the layout row and
    ''' redraws every header and footer field. Only the item rows move on between calls, and they
    ''' are carried in from_row, to_row and pageNum, which live outside this method.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            ' The invoice id is written into the toolbar box and its Leave handler is run with
            ' this page's sender and arguments. This happens on every page, before any form value
            ' below is read.
            ToolStripTextBox1.Text = invoice_id1
            ' The Leave handler is called directly, not through a focus change, so it runs to
            ' completion before the next line. Whatever it writes into TextBox17, the grid or the
            ' header controls is in place before those values are read for this page.
            Call ToolStripTextBox1_Leave(sender, e)

            Dim printFont7 As System.Drawing.Font = New System.Drawing.Font("Arial", "12", System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            Dim center8 As StringFormat = New StringFormat(0, 1)
            Dim tp_value As Single = ("0")
            ' This runs on every page, after the invoice reload above and before TextBox17 and the
            ' item grid are read.
            Call Lap_datagridveiw1()
            Dim s_bil As String
            Dim Rstr1 As String
            Dim cRstr As String
            Dim Num_R As String
            Dim Num_S As String
            ' qto_a holds the length of the trimmed amount text. It is used only to work out how
            ' many characters follow the first dot.
            Dim qto_a As Integer
            Dim used1 As String
            ' TextBox17 holds the amount that is spelled out in words. used1 ends up as the whole
            ' part in words followed by ComboBox3's text. When there is a fraction, it goes on
            ' with the Arabic "و" (and), the fraction in words and bas511.
            s_bil = TextBox17.Text.Trim
            If s_bil.Contains(".") Then
                ' Example: "125.50" has length 6. With the dot at index 3, the fraction length is
                ' 6 - 4 = 2.
                qto_a = s_bil.Length
                ' Contains guarantees that a "." is present, so the loop leaves at the first dot
                ' before J passes the end of the string. The upper bound is never reached.
                For J As Integer = 0 To 10000000
                    ' Each pass compares one character. A text that starts with the dot, such as
                    ' ".75", stops at J = 0 with an empty Num_R, which Val turns into 0, so the
                    ' whole part is spelled as zero.
                    If (s_bil.Substring(J, 1)) = "." Then
                        ' Num_R is everything before the first dot and Rstr1 is everything after
                        ' it. Example: "125.5" gives Num_R "125" and Rstr1 "5".
                        Num_R = s_bil.Substring(0, J)
                        ' When the text ends with the dot, as in "125.", the length passed is 0
                        ' and Rstr1 is empty. It then matches neither length test below, and Val
                        ' of the empty string gives 0 as the fraction.
                        Rstr1 = s_bil.Substring(J + 1, qto_a - (J + 1))
                        ' A two-digit fraction goes through Val to drop a leading zero. Example:
                        ' "05" becomes 5, so it is spelled as five.
                        If Rstr1.Length = 2 Then
                            ' Val returns a Double, which becomes text again on assignment to the
                            ' String Rstr1. So "07" ends up as "7" and "00" as "0".
                            Rstr1 = Val(Rstr1)
                        ElseIf Rstr1.Length = 1 Then
                            ' A single digit is read as tenths and padded with a zero.
                            ' Example: "5" becomes "50", so 125.5 is spelled as 125 and fifty.
                            Rstr1 = Rstr1 + "0"
                        End If

                        ' Val reads only the leading numeric part and always uses "." as the
                        ' decimal point, whatever the culture.
                        cRstr = Get_String_A(Val(Num_R))
                        ' Fractions of three or more digits skip both padding rules and are
                        ' spelled as they stand. Example: "1.125" passes 125 as the fraction part.
                        Num_S = Get_String_A(Val(Rstr1))
                        ' Example: TextBox17 "125.50" gives the words for 125, then ComboBox3's
                        ' text, then " و ", then the words for 50, then bas511.
                        used1 = cRstr + " " + ComboBox3.Text + " و " + Num_S + " " + bas511
                        ' Only the first dot splits the text. Any later characters, including a
                        ' second dot, are already inside Rstr1 when the loop is left.
                        Exit For
                    End If
                Next J
            Else
                ' Without a dot there is no fraction part, and bas511 is not appended. Val of an
                ' empty box is 0, so Get_String_A receives 0.
                used1 = Get_String_A(Val(TextBox17.Text.Trim))
                ' ComboBox3's text follows after one space even when it is empty. Example:
                ' TextBox17 "300" gives the words for 300, a space and ComboBox3's text.
                used1 = used1 + " " + ComboBox3.Text
            End If
            '---------------------------------------
            '        taa11-------------------------------0----------لا يتجاوز 20 حرف كـ اسم الفاتورة
            Dim ar As String = "فاتورة"
            '-------------------
            Dim gDr As System.Drawing.Graphics
            Dim gDr1 As System.Drawing.Graphics
            ' gDr and e.Graphics are one object. Header fields drawn through gDr and item rows
            ' drawn through e.Graphics share one surface, one PageUnit and one origin.
            gDr = e.Graphics

            Dim for_paint As New StringFormat()
            for_paint.FormatFlags = StringFormatFlags.DirectionRightToLeft

            Dim center_paint As New StringFormat()
            center_paint.Alignment = StringAlignment.Center

            Dim left_Paint As New StringFormat()
            left_Paint.Alignment = StringAlignment.Far

            ' From here on, all layout positions and sizes are in millimetres. Font sizes stay in
            ' points because each Font is created with GraphicsUnit.Point. gDr is the same object
            ' as e.Graphics, so both of these lines set one property.
            gDr.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            '-------------------------------------------------------------------------------------
            Dim taa05 As String = "1"
            '----------------
            Dim bill_date1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' In a .NET custom format, "/" is replaced by the current culture's date separator, so
            ' the printed date follows the machine's regional settings. "hh" is the 12-hour clock,
            ' and "tt" prints the culture's AM/PM designator, which is empty in cultures that have
            ' none.
            Dim timer1 As String = Format(DateTimePicker2.Value, "hh:mm tt") '------الساعة

            ' All layout values are kept as String and turned into numbers by implicit conversion
            ' where they are used: in RectangleF, in Font and in the alignment comparisons. A
            ' value that is not numeric raises an InvalidCastException at that point. Outside an
            ' inner Try, that ends the page.
            Dim taa06, taa07, taa08, taa09, taa10, taa11, taa12, taa13, taa14, taa101, taa102 As String
            ' These names follow their role in the blocks below, not the column they read. Several
            ' of them are loaded two or three times from different columns as the page is built,
            ' so a value is only valid between its load and the draw that uses it.
            Dim taa15, taa16, taa17, taa18, taa19, taa20, taa21, taa22, taa23, taa24, taa24a As String
            Dim taa25, taa26, taa27, taa28, taa29, taa30, taa31, taa32, taa33, taa34, taa35 As String
            Dim taa36, taa37, taa38, taa39, taa40, taa41, taa42, taa43, taa44, taa45, taa46 As String
            Dim taa47, taa48, taa49, taa50, taa51, taa52, taa53, taa54, taa55, taa56, taa57 As String
            Dim taa58, taa59, taa60, taa61, taa62, taa63, taa64, taa65, taa66, taa67, taa68 As String
            Dim taa69, taa70, taa71, taa72, taa73, taa74, taa75, taa76, taa77, taa78, taa79 As String
            Dim taa84, taa85, taa86, taa87, taa88, taa89, taa90, taa91, taa92, taa93, taa94 As String
            Dim taa95, taa96, taa99, taa100 As String
            Dim taa102a, taa104a, taa105a, taa108a, taa109a As String
            Dim taa104, taa105, taa106, taa107, taa108, taa109, taa110, taa111, taa112, taa113, taa114, taa115 As String
            Dim taa116, taa117, taa118, taa119, taa120, taa121, taa122, taa123, taa125, taa126, taa127 As String
            Dim taa128, taa129, taa130, taa131, taa132, taa133, taa134, taa135, taa136, taa137, taa138, taa139 As String
            Dim taa140, taa141, taa143, taa144, taa145, taa146, taa147, taa148, taa149, taa150, taa151 As String
            Dim taa152, taa153, taa155, taa156, taa157, taa158, taa159, taa161, taa162, taa163 As String
            Dim taa164, taa165, taa167, taa168, taa169, taa170, taa171, taa173, taa174, taa175 As String
            Dim taa176, taa177, taa178, taa179, taa180, taa181, taa182, taa183, taa184, taa185, taa186, taa187 As String
            Dim taa127a, taa126a, taa125a, taa138a, taa139a, taa140a, taa147a, taa146a, taa145a As String
            Dim taa071, taa072, taa073, taa076, taa077, taa078, taa081, taa082, taa083 As String
            Dim taa086, taa087, taa088, taa091, taa092, taa093 As String
            Dim taa193, taa194, taa195, taa196, taa197, taa199, taa200, taa201, taa202, taa203 As String
            Dim taa204, taa205, taa206, taa207, taa208, taa209, taa210, taa211, taa212, taa213 As String
            Dim taa214, taa215, taa216, taa217, taa218, taa219, taa220, taa221, taa222, taa223, taa224 As String
            Dim taa225, taa226, taa227, taa228, taa229, taa230, taa231, taa232, taa233, taa234, taa235, taa236, taa237 As String
            Dim taa238, taa239, taa240, taa241, taa242, taa243, taa244, taa245, taa246, taa247, taa248, taa249 As String
            Dim taa250, taa251, taa252, taa253, taa254, taa255 As String
            Dim taa280, taa281, taa282, taa283, taa284 As String
            Dim taa331, taa332, taa333, taa334, taa335, taa342, taa343, taa344, taa345, taa346 As String
            ' Each of these groups holds width, height, y and x plus font values for one optional
            ' field. They are filled only inside the inner Try blocks, so a failed read leaves
            ' them at whatever they held before.
            Dim box15_w, box15_h, box15_y, box15_x, box15_font, box15_size, box15_align As String
            Dim box28_w, box28_h, box28_y, box28_x, box28_font, box28_size, box28_align As String
            Dim cbo_w, cbo_h, cbo_y, cbo_x, cbo_font, cbo_size As String
            Dim img_w, img_h, img_y, img_x As Integer
            Dim lbl25_show, lbl25_w, lbl25_h, lbl25_y, lbl25_x As String
            Dim pg_show, pg_w, pg_h, pg_y, pg_x As String
            ' num_show, num_w and num_x describe the printed row-number column, and row_align
            ' holds its alignment code.
            Dim num_show, num_w, num_x, row_align As String
            ' font_name, font_size and align_code are refilled for every field block. A Font and a
            ' StringFormat are built from them right after each load, so the next block can
            ' overwrite them without changing what was already drawn.
            Dim font_name, font_size, extra_type, extra_size, extra_weight, extra_more, align_code As String
            ' p holds the current grid cell as text. pp holds the combined text printed in the
            ' cell shared by columns 1 and 2.
            Dim p, pp As String
            ' t is the item row height in millimetres, pagev1 is the page total shown in the page
            ' text, and totall is the footer sum of Label29 and TextBox17.
            Dim t, pagev1, totall As Decimal
            ' s is the y of the current item row in millimetres. It starts at the layout's
            ' first-row y on each page and moves down by t, or by 2t, after each row.
            Dim s As Single

            '------------------------------------------
            If temp1 = "d" Then
                ' With temp1 = "d", the layout is looked up by taa164 = "1", because taa05 still
                ' holds "1" at this point. Any other temp1 looks it up by taa04 = temp1. Both
                ' queries also filter on the layout name ar and on snnb3. The query runs again on
                ' every PrintPage call, so once per printed page. The adapter opens and closes its
                ' own connection from CSUD.
                strsql12 = "select * from drarador014 where taa164 = @taa164 and taa02= @taa02 and taa05= @taa05 order by serial"
                ' Both branches read the whole row with SELECT * and differ only in the key
                ' column, taa164 or taa04. Every column read outside an inner Try must exist in
                ' drarador014, or the read throws and the page stops.
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' taa05 is used here only as a filter value. Once the row is read, it is
                ' overwritten with that row's first show flag.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", taa05)
                ' Layout rows are selected by this exact text in taa02. Changing the literal needs
                ' matching rows in drarador014, or no layout is found.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", ar)
                ' If(snnb3, "") sends an empty string when snnb3 is Nothing. SqlClient treats a
                ' parameter whose Value is Nothing as not supplied, and the query would fail. The
                ' empty string matches only rows whose taa05 is an empty string, not rows where it
                ' is NULL.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                ' A new DataSet on each call means Tables(0) holds only this query's rows, with
                ' nothing left over from the previous page.
                data_set12 = New DataSet
                ' A failure here, such as an unreachable server, goes straight to the outer Catch
                ' before anything is drawn. HasMorePages then stays False and the job ends.
                data_adapter12.Fill(data_set12)
                ' kk12 is -1 when no row matched.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                strsql12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05 order by serial"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' temp1 is sent as an empty string when it is Nothing, in the same way as snnb3.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", If(temp1, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", ar)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If
            ' If no layout row matched, nothing is drawn. HasMorePages stays False, so the job
            ' ends after this blank page. Every column read outside the inner Try blocks must be
            ' non-NULL: DBNull cannot be converted to these String variables, and the whole page
            ' would fall into the outer Catch.
            If kk12 >= 0 Then
                ' With ORDER BY serial, kk12 points at the last row. When several rows match, the
                ' row with the highest serial is the layout that gets printed.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' From here each local name runs one number below the column it reads: taa05 takes
                ' column taa06, up to taa10, which takes taa11. In this first block those are the
                ' show flag, the text, the width, the height, the y and the x.
                taa05 = data_row12.Item("taa06")
                taa06 = data_row12.Item("taa07")
                taa07 = data_row12.Item("taa08")
                taa08 = data_row12.Item("taa09")
                taa09 = data_row12.Item("taa10")
                taa10 = data_row12.Item("taa11")
                taa101 = data_row12.Item("taa12")  ' جنس الخط لاسم العميل
                taa102 = data_row12.Item("taa13")  ' حجم الخط لاسم العميل 
                '-------------------------
                taa11 = data_row12.Item("taa14")
                taa12 = data_row12.Item("taa15")
                taa13 = data_row12.Item("taa16")
                taa14 = data_row12.Item("taa17")  ' محاذاة لاسم العميل

                ' Every font here is Bold. An unknown family name falls back to the default
                ' sans-serif font rather than failing. A size of zero or below raises an
                ' ArgumentException, which aborts the page when this is outside an inner Try.
                Dim printFont1 As System.Drawing.Font = New System.Drawing.Font(taa101, taa102, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                ' Text drawn into a RectangleF wraps at the box's width. With these default flags,
                ' lines that fall below the box's height are clipped.
                Dim center As StringFormat = New StringFormat()
                ' Header alignment codes: "1" is Far, 2 is Center and 3 is Near. Any other number
                ' leaves the default, Near. The later tests compare numerically, so a code that is
                ' neither "1" nor a number throws.
                If taa14 = "1" Then
                    ' With left-to-right text, Far places the text against the right edge of the
                    ' box. Because codes 2 and 3 are compared as numbers, "02" also centres. " 1"
                    ' fails the text test for "1", converts to 1 and keeps the default alignment.
                    center.Alignment = StringAlignment.Far
                ElseIf taa14 = 2 Then
                    center.Alignment = StringAlignment.Center
                ElseIf taa14 = 3 Then
                    center.Alignment = StringAlignment.Near
                End If

                ' Show flags are compared as text, so only the exact string "1" shows the field.
                ' Values such as " 1" or "01" hide it.
                If taa05 = "1" Then

                    ' This block prints text stored in the layout row itself (column taa07), not a
                    ' value from the form. The row stores width, height, y and x in that order.
                    ' RectangleF takes x, y, width and height, so the fourth and third values come
                    ' first.
                    gDr.DrawString(taa06, printFont1, Brushes.Black, New RectangleF(taa10, taa09, taa07, taa08), center)
                End If

                '------------
                taa15 = data_row12.Item("taa18")
                ' Second header block, columns taa18 to taa28: taa15 show flag, taa16 width, taa17
                ' height, taa18 y and taa19 x. The font name is in taa20, the size in taa21 and
                ' the alignment in taa24a.
                taa16 = data_row12.Item("taa19")
                taa17 = data_row12.Item("taa20")
                taa18 = data_row12.Item("taa21")
                taa19 = data_row12.Item("taa22")
                taa20 = data_row12.Item("taa23")   ' جنس الخط لـ رقم الفاتورة
                '------------------
                taa21 = data_row12.Item("taa24")   ' حجم الخط لـ رقم الفاتورة
                taa22 = data_row12.Item("taa25")
                taa23 = data_row12.Item("taa26")
                taa24 = data_row12.Item("taa27")
                taa24a = data_row12.Item("taa28")   ' محاذاة لـ رقم الفاتورة

                ' Sizes are in points while the box is in millimetres. A size of 12 is 12/72 inch,
                ' about 4.2 mm, which is the scale to compare against taa17 when a number is cut
                ' off at the bottom.
                Dim printFont11 As System.Drawing.Font = New System.Drawing.Font(taa20, taa21, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center4 As StringFormat = New StringFormat()

                If taa24a = "1" Then
                    center4.Alignment = StringAlignment.Far
                ElseIf taa24a = 2 Then
                    center4.Alignment = StringAlignment.Center
                ElseIf taa24a = 3 Then
                    center4.Alignment = StringAlignment.Near
                End If

                If taa15 = "1" Then

                    ' now_number_bill is not assigned in this method, so the number printed is
                    ' whatever that value holds when the page is drawn.
                    gDr.DrawString(now_number_bill, printFont11, Brushes.Black, New RectangleF(taa19, taa18, taa16, taa17), center4)
                End If

                ' Third header block, columns taa29 to taa39: taa25 show flag, taa26 width, taa27
                ' height, taa28 y, taa29 x, taa30 font name, taa31 size and taa35 alignment.
                taa25 = data_row12.Item("taa29")
                taa26 = data_row12.Item("taa30")
                taa27 = data_row12.Item("taa31")
                taa28 = data_row12.Item("taa32")
                taa29 = data_row12.Item("taa33")
                taa30 = data_row12.Item("taa34") ' جنس الخط لـ اسم الفرع
                '--------
                taa31 = data_row12.Item("taa35") ' حجم الخط لـ اسم الفرع
                taa32 = data_row12.Item("taa36")
                taa33 = data_row12.Item("taa37")
                taa34 = data_row12.Item("taa38")


                Dim printFont12 As System.Drawing.Font = New System.Drawing.Font(taa30, taa31, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center4a As StringFormat = New StringFormat()
                ' The alignment is read after the Font is built. Neither depends on the other, so
                ' this order has no effect on the output.
                taa35 = data_row12.Item("taa39") ' محاذاة لـ اسم الفرع

                If taa35 = "1" Then
                    center4a.Alignment = StringAlignment.Far
                ElseIf taa35 = 2 Then
                    center4a.Alignment = StringAlignment.Center
                ElseIf taa35 = 3 Then
                    center4a.Alignment = StringAlignment.Near
                End If

                If taa25 = "1" Then
                    ' close_lan "1" or "3" prints TextBox2, and "2" prints TextBox20. Any other
                    ' value leaves this field off the page even when its show flag is "1".
                    If close_lan = "1" Or close_lan = "3" Then
                        gDr.DrawString(TextBox2.Text.Trim, printFont12, Brushes.Black, New RectangleF(taa29, taa28, taa26, taa27), center4a)
                    ElseIf close_lan = "2" Then
                        gDr.DrawString(TextBox20.Text.Trim, printFont12, Brushes.Black, New RectangleF(taa29, taa28, taa26, taa27), center4a)
                    End If
                End If

                'المركز
                taa36 = data_row12.Item("taa40")
                ' Fourth header block, columns taa40 to taa50: taa36 show flag, taa37 width, taa38
                ' height, taa39 y and taa40 x, with the font in taa41 and taa42 and the alignment
                ' in taa46. It prints TextBox3 trimmed, whatever close_lan holds.
                taa37 = data_row12.Item("taa41")
                taa38 = data_row12.Item("taa42")
                taa39 = data_row12.Item("taa43")
                taa40 = data_row12.Item("taa44")
                taa41 = data_row12.Item("taa45") ' جنس الخط للمركز
                '------------------
                taa42 = data_row12.Item("taa46") ' حجم الخط للمركز
                taa43 = data_row12.Item("taa47")
                taa44 = data_row12.Item("taa48")
                taa45 = data_row12.Item("taa49")

                Dim printFont2 As System.Drawing.Font = New System.Drawing.Font(taa41, taa42, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center41 As StringFormat = New StringFormat()

                taa46 = data_row12.Item("taa50") ' محاذاة للمركز
                If taa46 = "1" Then
                    center41.Alignment = StringAlignment.Far
                ElseIf taa46 = 2 Then
                    center41.Alignment = StringAlignment.Center
                ElseIf taa46 = 3 Then
                    center41.Alignment = StringAlignment.Near
                End If

                If taa36 = "1" Then

                    gDr.DrawString(TextBox3.Text.Trim, printFont2, Brushes.Black, New RectangleF(taa40, taa39, taa37, taa38), center41)
                End If

                ' This Try and the others with an empty Catch make their field optional. A missing
                ' column, a NULL value, a bad number or a font error skips only that field, and
                ' the rest of the page still prints.
                Try
                    Dim taa32d As String
                    taa32d = data_row12.Item("taa417")
                    ' The box15 columns, taa417 to taa427, run in this order: show flag, width,
                    ' height, y, x, font name, size, three values kept in extra_type, extra_size
                    ' and extra_weight, and alignment. The TextBox28 and combo-box blocks below
                    ' use the same eleven-column order.
                    box15_w = data_row12.Item("taa418")
                    box15_h = data_row12.Item("taa419")
                    box15_y = data_row12.Item("taa420")
                    box15_x = data_row12.Item("taa421")
                    box15_font = data_row12.Item("taa422")
                    box15_size = data_row12.Item("taa423")
                    extra_type = data_row12.Item("taa424")
                    extra_size = data_row12.Item("taa425")
                    extra_weight = data_row12.Item("taa426")
                    box15_align = data_row12.Item("taa427")
                    Dim printFont44 As System.Drawing.Font = New System.Drawing.Font(box15_font, box15_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center44 As StringFormat = New StringFormat()
                    If box15_align = "1" Then
                        center44.Alignment = StringAlignment.Far
                    ElseIf box15_align = 2 Then
                        center44.Alignment = StringAlignment.Center
                    ElseIf box15_align = 3 Then
                        center44.Alignment = StringAlignment.Near
                    End If

                    If taa32d = "1" Then
                        ' TextBox15 is trimmed before drawing, so leading or trailing spaces do
                        ' not shift it inside its box.
                        gDr.DrawString(TextBox15.Text.Trim, printFont44, Brushes.Black, New RectangleF(box15_x, box15_y, box15_w, box15_h), center44)
                    End If

                Catch ex As Exception

                End Try

                Try
                    ' TextBox28 uses the same order as the box15 block, read from taa701 to
                    ' taa711. Its own empty Catch keeps a failure here from affecting TextBox15's
                    ' field or the image.
                    Dim tax71 As String
                    tax71 = data_row12.Item("taa701")
                    box28_w = data_row12.Item("taa702")
                    box28_h = data_row12.Item("taa703")
                    box28_y = data_row12.Item("taa704")
                    box28_x = data_row12.Item("taa705")
                    box28_font = data_row12.Item("taa706")
                    box28_size = data_row12.Item("taa707")
                    extra_type = data_row12.Item("taa708")
                    extra_size = data_row12.Item("taa709")
                    extra_weight = data_row12.Item("taa710")
                    box28_align = data_row12.Item("taa711")
                    Dim printFont55 As System.Drawing.Font = New System.Drawing.Font(box28_font, box28_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center55 As StringFormat = New StringFormat()
                    If box28_align = "1" Then
                        center55.Alignment = StringAlignment.Far
                    ElseIf box28_align = 2 Then
                        center55.Alignment = StringAlignment.Center
                    ElseIf box28_align = 3 Then
                        center55.Alignment = StringAlignment.Near
                    End If

                    If tax71 = "1" Then
                        gDr.DrawString(TextBox28.Text.Trim, printFont55, Brushes.Black, New RectangleF(box28_x, box28_y, box28_w, box28_h), center55)
                    End If

                Catch ex As Exception

                End Try

                ' The image block reads only four numbers, taa745 to taa748, with no font or
                ' alignment. A NULL in any of them fails the Integer conversion and skips the
                ' image through the empty Catch.
                Try

                    Dim img_show As Integer
                    ' Val gives 0 for text that does not start with a number, so only a flag that
                    ' reads as 1 shows the image.
                    img_show = Val(data_row12.Item("taa744"))
                    ' These four are Integer, so fractional millimetre values are rounded on
                    ' assignment, with .5 going to the even number.
                    img_w = data_row12.Item("taa745")
                    img_h = data_row12.Item("taa746")
                    img_y = data_row12.Item("taa747")
                    img_x = data_row12.Item("taa748")
                    ' Val accepts surrounding spaces and leading zeros, so "1", " 1" and "01" all
                    ' show the image. The other show flags use a text comparison and would hide
                    ' the last two.
                    If img_show = 1 Then
                        ' DrawImage stretches PictureBox7's image to fill the box, whose sides are
                        ' in millimetres here. An empty picture box makes DrawImage throw, and the
                        ' empty Catch then skips the image.
                        gDr.DrawImage(PictureBox7.Image, img_x, img_y, img_w, img_h)
                    End If

                Catch ex As Exception

                End Try

                Try
                    Dim taa71b As String
                    ' Columns taa437 to taa447 lay out one box whose text depends on close_lan:
                    ' ComboBox19 for "1" or "3", and ComboBox20 for "2".
                    taa71b = data_row12.Item("taa437")
                    cbo_w = data_row12.Item("taa438")
                    cbo_h = data_row12.Item("taa439")
                    cbo_y = data_row12.Item("taa440")
                    cbo_x = data_row12.Item("taa441")
                    cbo_font = data_row12.Item("taa442")
                    cbo_size = data_row12.Item("taa443")
                    extra_type = data_row12.Item("taa444")
                    extra_size = data_row12.Item("taa445")
                    extra_weight = data_row12.Item("taa446")
                    ' The alignment is kept in the local taa39a instead of align_code, and it is
                    ' read before the Font is created. That order is free here because neither
                    ' value depends on the other.
                    Dim taa39a As String = data_row12.Item("taa447")
                    Dim printFont51 As System.Drawing.Font = New System.Drawing.Font(cbo_font, cbo_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center51 As StringFormat = New StringFormat()

                    If taa39a = "1" Then
                        center51.Alignment = StringAlignment.Far
                    ElseIf taa39a = 2 Then
                        center51.Alignment = StringAlignment.Center
                    ElseIf taa39a = 3 Then
                        center51.Alignment = StringAlignment.Near
                    End If

                    If taa71b = "1" Then
                        Dim lang_text As String
                        ' lang_text is only set when close_lan is "1", "2" or "3".
                        If close_lan = "1" Or close_lan = "3" Then
                            lang_text = ComboBox19.Text.Trim
                        ElseIf close_lan = "2" Then
                            lang_text = ComboBox20.Text.Trim
                        End If
                        gDr.DrawString(lang_text, printFont51, Brushes.Black, New RectangleF(cbo_x, cbo_y, cbo_w, cbo_h), center51)
                    End If
                Catch ex As Exception

                End Try

                'محافظة
                taa47 = data_row12.Item("taa51")
                ' Governorate header block, columns taa51 to taa61: taa47 show flag, taa48 width,
                ' taa49 height, taa50 y and taa51 x, with the font in taa52 and taa53 and the
                ' alignment in taa57. Label48's text is drawn without Trim, so its spaces count
                ' when the text is aligned.
                taa48 = data_row12.Item("taa52")
                taa49 = data_row12.Item("taa53")
                taa50 = data_row12.Item("taa54")
                taa51 = data_row12.Item("taa55")
                taa52 = data_row12.Item("taa56") ' جنس الخط  
                '------------------
                taa53 = data_row12.Item("taa57") ' حجم الخط 
                taa54 = data_row12.Item("taa58")
                taa55 = data_row12.Item("taa59")
                taa56 = data_row12.Item("taa60")

                Dim printFont3 As System.Drawing.Font = New System.Drawing.Font(taa52, taa53, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center42 As StringFormat = New StringFormat()

                taa57 = data_row12.Item("taa61") ' محاذاة الخط 
                If taa57 = "1" Then
                    center42.Alignment = StringAlignment.Far
                ElseIf taa57 = 2 Then
                    center42.Alignment = StringAlignment.Center
                ElseIf taa57 = 3 Then
                    center42.Alignment = StringAlignment.Near
                End If

                If taa47 = "1" Then

                    gDr.DrawString(Label48.Text, printFont3, Brushes.Black, New RectangleF(taa51, taa50, taa48, taa49), center42)
                End If

                ' City header block, columns taa62 to taa72, with the same roles shifted by
                ' eleven: taa58 show flag, taa59 width, taa60 height, taa61 y and taa62 x.
                ' ComboBox1's text is drawn as it stands, without Trim.
                taa58 = data_row12.Item("taa62")
                taa59 = data_row12.Item("taa63")
                taa60 = data_row12.Item("taa64")
                taa61 = data_row12.Item("taa65")
                taa62 = data_row12.Item("taa66")
                taa63 = data_row12.Item("taa67") ' جنس الخط المدينة
                '------------------
                taa64 = data_row12.Item("taa68") ' حجم الخط المدينة
                taa65 = data_row12.Item("taa69")
                taa66 = data_row12.Item("taa70")
                taa67 = data_row12.Item("taa71")

                Dim printFont4 As System.Drawing.Font = New System.Drawing.Font(taa63, taa64, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center43 As StringFormat = New StringFormat()

                taa68 = data_row12.Item("taa72") ' محاذاة الخط المدينة
                If taa68 = "1" Then
                    center43.Alignment = StringAlignment.Far
                ElseIf taa68 = 2 Then
                    center43.Alignment = StringAlignment.Center
                ElseIf taa68 = 3 Then
                    center43.Alignment = StringAlignment.Near
                End If

                If taa58 = "1" Then

                    gDr.DrawString(ComboBox1.Text, printFont4, Brushes.Black, New RectangleF(taa62, taa61, taa59, taa60), center43)
                End If


                ' Date header block, columns taa73 to taa83: taa69 show flag, taa70 width, taa71
                ' height, taa72 y and taa73 x. It prints bill_date1, which was formatted from
                ' DateTimePicker1 near the top of this call.
                taa69 = data_row12.Item("taa73")
                taa70 = data_row12.Item("taa74")
                taa71 = data_row12.Item("taa75")
                taa72 = data_row12.Item("taa76")
                taa73 = data_row12.Item("taa77")
                taa74 = data_row12.Item("taa78") ' جنس الخط
                '--------
                taa75 = data_row12.Item("taa79") ' حجم الخط
                taa76 = data_row12.Item("taa80")
                taa77 = data_row12.Item("taa81")
                taa78 = data_row12.Item("taa82")
                Dim printFont5 As System.Drawing.Font = New System.Drawing.Font(taa74, taa75, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center5 As StringFormat = New StringFormat()

                taa79 = data_row12.Item("taa83") ' محاذاة الخط
                If taa79 = "1" Then
                    center5.Alignment = StringAlignment.Far
                ElseIf taa79 = 2 Then
                    center5.Alignment = StringAlignment.Center
                ElseIf taa79 = 3 Then
                    center5.Alignment = StringAlignment.Near
                End If

                If taa69 = "1" Then

                    gDr.DrawString(bill_date1, printFont5, Brushes.Black, New RectangleF(taa73, taa72, taa70, taa71), center5)
                End If
                ' taa102a, taa104a and taa105a are loaded again further down for item column 6, so
                ' this header draw must stay before that reload.
                taa102a = data_row12.Item("taa468")

                ' This block spans eleven consecutive columns, taa468 to taa478. They hold the
                ' show flag, the width in taa104a, the height in taa105a, the y in taa108a and the
                ' x in taa109a, then the font name, the size, three values kept in the extra
                ' variables, and the alignment. ToolStripComboBox2's trimmed text prints in this
                ' box.
                taa104a = data_row12.Item("taa469")
                taa105a = data_row12.Item("taa470")
                taa108a = data_row12.Item("taa471")
                taa109a = data_row12.Item("taa472")
                font_name = data_row12.Item("taa473")
                font_size = data_row12.Item("taa474")

                '--------
                extra_type = data_row12.Item("taa475")
                extra_size = data_row12.Item("taa476")
                extra_weight = data_row12.Item("taa477")
                align_code = data_row12.Item("taa478") ' محاذاة الخط
                Dim print_tax1 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax1 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax1.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax1.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax1.Alignment = StringAlignment.Near
                End If

                If taa102a = "1" Then

                    gDr.DrawString(ToolStripComboBox2.Text.Trim, print_tax1, Brushes.Black, New RectangleF(taa109a, taa108a, taa104a, taa105a), center_tax1)
                End If


                ' taa84 to taa94 are refilled further down for the item columns, so this time
                ' field must be drawn before then.
                taa84 = data_row12.Item("taa84")
                ' Time header block, columns taa84 to taa94, where the names equal the columns:
                ' taa84 show flag, taa85 width, taa86 height, taa87 y and taa88 x, with taa89 and
                ' taa90 the font and taa94 the alignment.
                taa85 = data_row12.Item("taa85")
                taa86 = data_row12.Item("taa86")
                taa87 = data_row12.Item("taa87")
                taa88 = data_row12.Item("taa88")
                taa89 = data_row12.Item("taa89") ' جنس الخط  للتاريخ الساعة
                taa90 = data_row12.Item("taa90") ' حجم الخط  للتاريخ الساعة
                '---------------------
                taa91 = data_row12.Item("taa91")
                taa92 = data_row12.Item("taa92")
                taa93 = data_row12.Item("taa93")
                taa94 = data_row12.Item("taa94")  ' محاذاة  للتاريخ الساعة
                Dim printFont6 As System.Drawing.Font = New System.Drawing.Font(taa89, taa90, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center6 As StringFormat = New StringFormat()


                If taa94 = "1" Then
                    center6.Alignment = StringAlignment.Far
                ElseIf taa94 = 2 Then
                    center6.Alignment = StringAlignment.Center
                ElseIf taa94 = 3 Then
                    center6.Alignment = StringAlignment.Near
                End If

                If taa84 = "1" Then

                    ' timer1 is formatted once near the top of each call. Every page therefore
                    ' prints the picker's value as it was when that page was drawn.
                    gDr.DrawString(timer1, printFont6, Brushes.Black, New RectangleF(taa88, taa87, taa85, taa86), center6)

                End If

                ' This overwrites taa102, the size that was already used to build printFont1.
                ' Because the font is already built, nothing changes now, but moving this block
                ' above that font would.
                taa102 = data_row12.Item("taa480")

                ' Columns taa480 to taa490 lay out TextBox31: taa102 show flag, taa104 width,
                ' taa105 height, taa108 y and taa109 x.
                taa104 = data_row12.Item("taa481")
                taa105 = data_row12.Item("taa482")
                taa108 = data_row12.Item("taa483")
                taa109 = data_row12.Item("taa484")
                font_name = data_row12.Item("taa485")
                font_size = data_row12.Item("taa486")
                '--------
                extra_type = data_row12.Item("taa487")
                extra_size = data_row12.Item("taa488")
                extra_weight = data_row12.Item("taa489")
                align_code = data_row12.Item("taa490") ' محاذاة الخط
                Dim print_tax11 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax11 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax11.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax11.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax11.Alignment = StringAlignment.Near
                End If

                If taa102 = "1" Then

                    gDr.DrawString(TextBox31.Text.Trim, print_tax11, Brushes.Black, New RectangleF(taa109, taa108, taa104, taa105), center_tax11)
                End If

                ' taa115 is the show flag for this field and is then reused for the next one. Each
                ' test reads it right after it is loaded, so the two blocks must keep their order.
                taa115 = data_row12.Item("taa491")

                ' The same names change roles here. taa106 and taa107 are now width and height,
                ' taa104 is the y and taa105 the x. Giving them the previous block's roles would
                ' move and resize TextBox19's box.
                taa106 = data_row12.Item("taa492")
                taa107 = data_row12.Item("taa493")
                taa104 = data_row12.Item("taa494")
                taa105 = data_row12.Item("taa495")
                font_name = data_row12.Item("taa496")
                font_size = data_row12.Item("taa497")
                '--------
                extra_type = data_row12.Item("taa498")
                extra_size = data_row12.Item("taa499")
                extra_weight = data_row12.Item("taa500")
                align_code = data_row12.Item("taa501") ' محاذاة الخط
                Dim print_tax12 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax12 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax12.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax12.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax12.Alignment = StringAlignment.Near
                End If

                If taa115 = "1" Then

                    gDr.DrawString(TextBox19.Text.Trim, print_tax12, Brushes.Black, New RectangleF(taa105, taa104, taa106, taa107), center_tax12)
                End If

                taa115 = data_row12.Item("taa502")

                ' TextBox32's box, read from taa503 to taa506: taa113 width, taa114 height, taa110
                ' y and taa111 x.
                taa113 = data_row12.Item("taa503")
                taa114 = data_row12.Item("taa504")
                taa110 = data_row12.Item("taa505")
                taa111 = data_row12.Item("taa506")
                font_name = data_row12.Item("taa507")
                font_size = data_row12.Item("taa508")
                '--------
                extra_type = data_row12.Item("taa509")
                extra_size = data_row12.Item("taa510")
                extra_weight = data_row12.Item("taa511")
                align_code = data_row12.Item("taa512") ' محاذاة الخط
                Dim print_tax13h As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax13h As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax13h.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax13h.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax13h.Alignment = StringAlignment.Near
                End If

                If taa115 = "1" Then

                    gDr.DrawString(TextBox32.Text.Trim, print_tax13h, Brushes.Black, New RectangleF(taa111, taa110, taa113, taa114), center_tax13h)
                End If

                taa121 = data_row12.Item("taa513")

                ' Label78's box, from taa514 to taa517: taa119 width, taa120 height, taa116 y and
                ' taa117 x. The label's text is drawn untrimmed.
                taa119 = data_row12.Item("taa514")
                taa120 = data_row12.Item("taa515")
                taa116 = data_row12.Item("taa516")
                taa117 = data_row12.Item("taa517")
                font_name = data_row12.Item("taa518")
                font_size = data_row12.Item("taa519")
                '--------
                extra_type = data_row12.Item("taa520")
                extra_size = data_row12.Item("taa521")
                extra_weight = data_row12.Item("taa522")
                align_code = data_row12.Item("taa523") ' محاذاة الخط
                Dim print_tax14h As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax14h As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax14h.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax14h.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax14h.Alignment = StringAlignment.Near
                End If

                If taa121 = "1" Then

                    gDr.DrawString(Label78.Text, print_tax14h, Brushes.Black, New RectangleF(taa117, taa116, taa119, taa120), center_tax14h)
                End If

                taa127 = data_row12.Item("taa524")

                ' Label84's box, from taa525 to taa528: taa125 width, taa126 height, taa122 y and
                ' taa123 x. This text is also drawn untrimmed.
                taa125 = data_row12.Item("taa525")
                taa126 = data_row12.Item("taa526")
                taa122 = data_row12.Item("taa527")
                taa123 = data_row12.Item("taa528")
                font_name = data_row12.Item("taa529")
                font_size = data_row12.Item("taa530")
                '--------
                extra_type = data_row12.Item("taa531")
                extra_size = data_row12.Item("taa532")
                extra_weight = data_row12.Item("taa533")
                align_code = data_row12.Item("taa534") ' محاذاة الخط
                Dim print_tax15h As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax15h As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax15h.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax15h.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax15h.Alignment = StringAlignment.Near
                End If

                If taa127 = "1" Then

                    gDr.DrawString(Label84.Text, print_tax15h, Brushes.Black, New RectangleF(taa123, taa122, taa125, taa126), center_tax15h)
                End If

                taa133 = data_row12.Item("taa535")

                ' TextBox33's box, from taa536 to taa539: taa131 width, taa132 height, taa128 y
                ' and taa129 x.
                taa131 = data_row12.Item("taa536")
                taa132 = data_row12.Item("taa537")
                taa128 = data_row12.Item("taa538")
                taa129 = data_row12.Item("taa539")
                font_name = data_row12.Item("taa540")
                font_size = data_row12.Item("taa541")
                '--------
                extra_type = data_row12.Item("taa542")
                extra_size = data_row12.Item("taa543")
                extra_weight = data_row12.Item("taa544")
                align_code = data_row12.Item("taa545") ' محاذاة الخط
                Dim print_tax16h As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax16h As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax16h.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax16h.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax16h.Alignment = StringAlignment.Near
                End If

                If taa133 = "1" Then

                    gDr.DrawString(TextBox33.Text.Trim, print_tax16h, Brushes.Black, New RectangleF(taa129, taa128, taa131, taa132), center_tax16h)
                End If

                taa139 = data_row12.Item("taa546")

                ' TextBox34's box, from taa547 to taa550: taa137 width, taa138 height, taa134 y
                ' and taa135 x.
                taa137 = data_row12.Item("taa547")
                taa138 = data_row12.Item("taa548")
                taa134 = data_row12.Item("taa549")
                taa135 = data_row12.Item("taa550")
                font_name = data_row12.Item("taa551")
                font_size = data_row12.Item("taa552")
                '--------
                extra_type = data_row12.Item("taa553")
                extra_size = data_row12.Item("taa554")
                extra_weight = data_row12.Item("taa555")
                align_code = data_row12.Item("taa556") ' محاذاة الخط
                Dim print_tax17 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax17 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax17.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax17.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax17.Alignment = StringAlignment.Near
                End If

                If taa139 = "1" Then

                    gDr.DrawString(TextBox34.Text.Trim, print_tax17, Brushes.Black, New RectangleF(taa135, taa134, taa137, taa138), center_tax17)
                End If

                taa145 = data_row12.Item("taa557")

                ' TextBox36's box, from taa558 to taa561: taa143 width, taa144 height, taa140 y
                ' and taa141 x. taa143 to taa145 are reloaded later for item column 21, after this
                ' draw.
                taa143 = data_row12.Item("taa558")
                taa144 = data_row12.Item("taa559")
                taa140 = data_row12.Item("taa560")
                taa141 = data_row12.Item("taa561")
                font_name = data_row12.Item("taa562")
                font_size = data_row12.Item("taa563")
                '--------
                extra_type = data_row12.Item("taa564")
                extra_size = data_row12.Item("taa565")
                extra_weight = data_row12.Item("taa566")
                align_code = data_row12.Item("taa567") ' محاذاة الخط
                Dim print_tax18 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax18 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax18.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax18.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax18.Alignment = StringAlignment.Near
                End If

                If taa145 = "1" Then

                    gDr.DrawString(TextBox36.Text.Trim, print_tax18, Brushes.Black, New RectangleF(taa141, taa140, taa143, taa144), center_tax18)
                End If
                taa151 = data_row12.Item("taa568")

                ' TextBox35's box, from taa569 to taa572: taa149 width, taa150 height, taa146 y
                ' and taa147 x. taa149 and taa150 are later reused as width and x for the slot of
                ' item columns 26 and 27.
                taa149 = data_row12.Item("taa569")
                taa150 = data_row12.Item("taa570")
                taa146 = data_row12.Item("taa571")
                taa147 = data_row12.Item("taa572")
                font_name = data_row12.Item("taa573")
                font_size = data_row12.Item("taa574")
                '--------
                extra_type = data_row12.Item("taa575")
                extra_size = data_row12.Item("taa576")
                extra_weight = data_row12.Item("taa577")
                align_code = data_row12.Item("taa578") ' محاذاة الخط
                Dim print_tax19 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax19 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax19.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax19.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax19.Alignment = StringAlignment.Near
                End If

                If taa151 = "1" Then

                    gDr.DrawString(TextBox35.Text.Trim, print_tax19, Brushes.Black, New RectangleF(taa147, taa146, taa149, taa150), center_tax19)
                End If

                taa157 = data_row12.Item("taa579")

                ' datese4 prints in the box read from taa580 to taa583: taa155 width, taa156
                ' height, taa152 y and taa153 x. datese4 is not assigned in this method.
                taa155 = data_row12.Item("taa580")
                taa156 = data_row12.Item("taa581")
                taa152 = data_row12.Item("taa582")
                taa153 = data_row12.Item("taa583")
                font_name = data_row12.Item("taa584")
                font_size = data_row12.Item("taa585")
                '--------
                extra_type = data_row12.Item("taa586")
                extra_size = data_row12.Item("taa587")
                extra_weight = data_row12.Item("taa588")
                align_code = data_row12.Item("taa589") ' محاذاة الخط
                Dim print_tax110 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax110 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax110.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax110.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax110.Alignment = StringAlignment.Near
                End If

                If taa157 = "1" Then

                    gDr.DrawString(datese4, print_tax110, Brushes.Black, New RectangleF(taa153, taa152, taa155, taa156), center_tax110)
                End If


                taa163 = data_row12.Item("taa590")

                ' tt_time1 prints in the box from taa591 to taa594: taa161 width, taa162 height,
                ' taa158 y and taa159 x. Like datese4, it is not assigned here.
                taa161 = data_row12.Item("taa591")
                taa162 = data_row12.Item("taa592")
                taa158 = data_row12.Item("taa593")
                taa159 = data_row12.Item("taa594")
                font_name = data_row12.Item("taa595")
                font_size = data_row12.Item("taa596")
                '--------
                extra_type = data_row12.Item("taa597")
                extra_size = data_row12.Item("taa598")
                extra_weight = data_row12.Item("taa599")
                align_code = data_row12.Item("taa600") ' محاذاة الخط
                Dim print_tax111 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax111 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax111.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax111.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax111.Alignment = StringAlignment.Near
                End If

                If taa163 = "1" Then

                    gDr.DrawString(tt_time1, print_tax111, Brushes.Black, New RectangleF(taa159, taa158, taa161, taa162), center_tax111)
                End If
                taa169 = data_row12.Item("taa601")

                ' TextBox11's box, from taa602 to taa605: taa167 width, taa168 height, taa164 y
                ' and taa165 x.
                taa167 = data_row12.Item("taa602")
                taa168 = data_row12.Item("taa603")
                taa164 = data_row12.Item("taa604")
                taa165 = data_row12.Item("taa605")
                font_name = data_row12.Item("taa606")
                font_size = data_row12.Item("taa607")
                '--------
                extra_type = data_row12.Item("taa608")
                extra_size = data_row12.Item("taa609")
                extra_weight = data_row12.Item("taa610")
                align_code = data_row12.Item("taa611") ' محاذاة الخط
                Dim print_tax112 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax112 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax112.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax112.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax112.Alignment = StringAlignment.Near
                End If

                If taa169 = "1" Then

                    gDr.DrawString(TextBox11.Text.Trim, print_tax112, Brushes.Black, New RectangleF(taa165, taa164, taa167, taa168), center_tax112)
                End If
                taa175 = data_row12.Item("taa612")

                ' TextBox12's box, from taa613 to taa616: taa173 width, taa174 height, taa170 y
                ' and taa171 x. taa174 and taa175 are reused later by the TextBox6 footer block.
                taa173 = data_row12.Item("taa613")
                taa174 = data_row12.Item("taa614")
                taa170 = data_row12.Item("taa615")
                taa171 = data_row12.Item("taa616")
                font_name = data_row12.Item("taa617")
                font_size = data_row12.Item("taa618")
                '--------
                extra_type = data_row12.Item("taa619")
                extra_size = data_row12.Item("taa620")
                extra_weight = data_row12.Item("taa621")
                align_code = data_row12.Item("taa622") ' محاذاة الخط
                Dim print_tax113 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax113 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax113.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax113.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax113.Alignment = StringAlignment.Near
                End If

                If taa175 = "1" Then

                    gDr.DrawString(TextBox12.Text.Trim, print_tax113, Brushes.Black, New RectangleF(taa171, taa170, taa173, taa174), center_tax113)
                End If

                taa181 = data_row12.Item("taa623")

                ' TextBox13's box, from taa624 to taa627: taa179 width, taa180 height, taa176 y
                ' and taa177 x. taa179 to taa181 are refilled for item column 18 before the row
                ' loop.
                taa179 = data_row12.Item("taa624")
                taa180 = data_row12.Item("taa625")
                taa176 = data_row12.Item("taa626")
                taa177 = data_row12.Item("taa627")
                font_name = data_row12.Item("taa628")
                font_size = data_row12.Item("taa629")
                '--------
                extra_type = data_row12.Item("taa630")
                extra_size = data_row12.Item("taa631")
                extra_weight = data_row12.Item("taa632")
                align_code = data_row12.Item("taa633") ' محاذاة الخط
                Dim print_tax114 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax114 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax114.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax114.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax114.Alignment = StringAlignment.Near
                End If

                If taa181 = "1" Then

                    gDr.DrawString(TextBox13.Text.Trim, print_tax114, Brushes.Black, New RectangleF(taa177, taa176, taa179, taa180), center_tax114)
                End If

                taa187 = data_row12.Item("taa634")

                ' TextBox14's box, from taa635 to taa638: taa185 width, taa186 height, taa182 y
                ' and taa183 x. The same names are filled again for the TextBox17 footer block.
                taa185 = data_row12.Item("taa635")
                taa186 = data_row12.Item("taa636")
                taa182 = data_row12.Item("taa637")
                taa183 = data_row12.Item("taa638")
                font_name = data_row12.Item("taa639")
                font_size = data_row12.Item("taa640")
                '--------
                extra_type = data_row12.Item("taa641")
                extra_size = data_row12.Item("taa642")
                extra_weight = data_row12.Item("taa643")
                align_code = data_row12.Item("taa644") ' محاذاة الخط
                Dim print_tax115 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax115 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax115.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax115.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax115.Alignment = StringAlignment.Near
                End If

                If taa187 = "1" Then

                    gDr.DrawString(TextBox14.Text.Trim, print_tax115, Brushes.Black, New RectangleF(taa183, taa182, taa185, taa186), center_tax115)
                End If

                '''pag 1
                pg_show = data_row12.Item("taa448")

                ' Page-text box, columns taa449 to taa452: pg_w width, pg_h height, pg_y y and
                ' pg_x x. The text itself is built further down, once the paging values are known.
                pg_w = data_row12.Item("taa449")
                pg_h = data_row12.Item("taa450")
                pg_y = data_row12.Item("taa451")
                pg_x = data_row12.Item("taa452")
                font_name = data_row12.Item("taa453")
                font_size = data_row12.Item("taa454")
                '--------
                extra_type = data_row12.Item("taa455")
                extra_size = data_row12.Item("taa456")
                extra_weight = data_row12.Item("taa457")
                align_code = data_row12.Item("taa458") ' محاذاة الخط
                Dim print_tax12a As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax12a As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax12a.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax12a.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax12a.Alignment = StringAlignment.Near
                End If

                ' The row-number column has a show flag, a width and an x only. Its top and height
                ' come from the row loop.
                num_show = data_row12.Item("taa459")

                ' num_w and num_x come from taa460 and taa461. The font comes from taa462 and
                ' taa463, and the alignment code from taa467.
                num_w = data_row12.Item("taa460")
                num_x = data_row12.Item("taa461")
                font_name = data_row12.Item("taa462")
                font_size = data_row12.Item("taa463")
                '--------
                extra_type = data_row12.Item("taa464")
                extra_size = data_row12.Item("taa465")
                extra_weight = data_row12.Item("taa466")
                row_align = data_row12.Item("taa467")
                Dim print_tax13aa As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                ' The flags value 0 adds no StringFormatFlags, so a long number wraps and clips
                ' within its box like the item cells.
                Dim center_tax13aa As StringFormat = New StringFormat(0, 1)
                ' Row numbers use the item-column codes: 1 and 3 align right and 2 centres. Any
                ' other code leaves Near, so the number sits at the left of its box.
                If row_align = "1" Then
                    center_tax13aa.Alignment = StringAlignment.Far
                    center_tax13aa.LineAlignment = StringAlignment.Near
                ElseIf row_align = 2 Then
                    center_tax13aa.Alignment = StringAlignment.Center
                    center_tax13aa.LineAlignment = StringAlignment.Near
                ElseIf row_align = 3 Then
                    center_tax13aa.Alignment = StringAlignment.Far
                    center_tax13aa.LineAlignment = StringAlignment.Near
                End If

                ' Item-column blocks hold only a show flag, a width and an x. This first block
                ' also carries the row height and the first-row y. They reuse the variables taa84
                ' to taa101, so the header fields that used those names must already be drawn by
                ' this point.
                taa84 = data_row12.Item("taa95")

                ' Column 0's slot, taa95 to taa105: taa84 show flag, taa85 width, taa86 row
                ' height, taa87 first-row y and taa88 x, then font, size, extras and alignment.
                ' taa86 and taa87 also become t and s for every column, so they shape the whole
                ' item table.
                taa85 = data_row12.Item("taa96")
                taa86 = data_row12.Item("taa97")
                taa87 = data_row12.Item("taa98")
                taa88 = data_row12.Item("taa99")
                font_name = data_row12.Item("taa100")
                font_size = data_row12.Item("taa101")
                '--------
                extra_type = data_row12.Item("taa102")
                extra_size = data_row12.Item("taa103")
                extra_weight = data_row12.Item("taa104")
                align_code = data_row12.Item("taa105") ' محاذاة الخط
                Dim print_tax13 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                ' With no flags, a long cell wraps onto further lines inside the row height t, and
                ' lines below that height are cut off.
                Dim center_tax13 As StringFormat = New StringFormat(0, 1)
                ' In the item-column formats, codes 1 and 3 both give Far and code 2 gives Center.
                ' A column can therefore only be right-aligned or centred, unlike the header
                ' fields. LineAlignment Near keeps text at the top of the row box, so a two-line
                ' cell starts at the row's y.
                If align_code = "1" Then
                    center_tax13.Alignment = StringAlignment.Far
                    center_tax13.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax13.Alignment = StringAlignment.Center
                    center_tax13.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax13.Alignment = StringAlignment.Far
                    center_tax13.LineAlignment = StringAlignment.Near
                End If

                ' Columns 1 and 2 both draw into this slot, and the End marker reuses it when its
                ' show flag is "1".
                taa89 = data_row12.Item("taa106")

                ' This slot is shared by columns 1 and 2 and spans nine columns, taa106 to taa114:
                ' taa89 show flag, taa90 width and taa91 x, then font, size, extras and alignment.
                ' Row height and y are not stored per slot; every item slot uses t and s.
                taa90 = data_row12.Item("taa107")
                taa91 = data_row12.Item("taa108")
                font_name = data_row12.Item("taa109")
                font_size = data_row12.Item("taa110")
                '--------
                extra_type = data_row12.Item("taa111")
                extra_size = data_row12.Item("taa112")
                extra_weight = data_row12.Item("taa113")
                align_code = data_row12.Item("taa114") ' محاذاة الخط
                ' print_tax14 is also the End marker's font, so changing taa109 or taa110 resizes
                ' that marker too.
                Dim print_tax14 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax14 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax14.Alignment = StringAlignment.Far
                    center_tax14.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax14.Alignment = StringAlignment.Center
                    center_tax14.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax14.Alignment = StringAlignment.Far
                    center_tax14.LineAlignment = StringAlignment.Near
                End If

                ' Column 4's slot, taa115 to taa123: taa94 show flag, taa95 width and taa96 x.
                taa94 = data_row12.Item("taa115")

                taa95 = data_row12.Item("taa116")
                taa96 = data_row12.Item("taa117")
                font_name = data_row12.Item("taa118")
                font_size = data_row12.Item("taa119")
                '--------
                extra_type = data_row12.Item("taa120")
                extra_size = data_row12.Item("taa121")
                extra_weight = data_row12.Item("taa122")
                align_code = data_row12.Item("taa123") ' محاذاة الخط
                Dim print_tax15 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax15 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax15.Alignment = StringAlignment.Far
                    center_tax15.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax15.Alignment = StringAlignment.Center
                    center_tax15.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax15.Alignment = StringAlignment.Far
                    center_tax15.LineAlignment = StringAlignment.Near
                End If

                ' Column 5's slot, taa124 to taa132: taa99 show flag, taa100 width and taa101 x.
                ' taa101 held the customer-name font earlier. printFont1 was already built from
                ' it, so reusing the name here changes nothing above.
                taa99 = data_row12.Item("taa124")

                taa100 = data_row12.Item("taa125")
                taa101 = data_row12.Item("taa126")
                font_name = data_row12.Item("taa127")
                font_size = data_row12.Item("taa128")
                '--------
                extra_type = data_row12.Item("taa129")
                extra_size = data_row12.Item("taa130")
                extra_weight = data_row12.Item("taa131")
                align_code = data_row12.Item("taa132") ' محاذاة الخط
                Dim print_tax16 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax16 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax16.Alignment = StringAlignment.Far
                    center_tax16.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax16.Alignment = StringAlignment.Center
                    center_tax16.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax16.Alignment = StringAlignment.Far
                    center_tax16.LineAlignment = StringAlignment.Near
                End If
                '--------------------------
                taa102a = data_row12.Item("taa353")

                ' Column 6's slot, taa353 to taa361. Here taa104a is the width and taa105a the x.
                ' The header block that gave these names other roles has already been drawn.
                taa104a = data_row12.Item("taa354")
                taa105a = data_row12.Item("taa355")
                font_name = data_row12.Item("taa356")
                font_size = data_row12.Item("taa357")
                '--------
                extra_type = data_row12.Item("taa358")
                extra_size = data_row12.Item("taa359")
                extra_weight = data_row12.Item("taa360")
                align_code = data_row12.Item("taa361") ' محاذاة الخط
                Dim print_tax171 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax171 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax171.Alignment = StringAlignment.Far
                    center_tax171.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax171.Alignment = StringAlignment.Center
                    center_tax171.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax171.Alignment = StringAlignment.Far
                    center_tax171.LineAlignment = StringAlignment.Near
                End If

                taa106 = data_row12.Item("taa362")

                ' Column 8's slot, taa362 to taa370: taa106 show flag, taa107 width and taa108 x.
                taa107 = data_row12.Item("taa363")
                taa108 = data_row12.Item("taa364")
                font_name = data_row12.Item("taa365")
                font_size = data_row12.Item("taa366")
                '--------
                extra_type = data_row12.Item("taa367")
                extra_size = data_row12.Item("taa368")
                extra_weight = data_row12.Item("taa369")
                align_code = data_row12.Item("taa370") ' محاذاة الخط
                Dim print_tax172 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax172 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax172.Alignment = StringAlignment.Far
                    center_tax172.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax172.Alignment = StringAlignment.Center
                    center_tax172.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax172.Alignment = StringAlignment.Far
                    center_tax172.LineAlignment = StringAlignment.Near
                End If

                taa111 = data_row12.Item("taa371")

                ' Column 9's slot, taa371 to taa379: taa111 show flag, taa112 width and taa113 x.
                taa112 = data_row12.Item("taa372")
                taa113 = data_row12.Item("taa373")
                font_name = data_row12.Item("taa374")
                font_size = data_row12.Item("taa375")
                '--------
                extra_type = data_row12.Item("taa376")
                extra_size = data_row12.Item("taa377")
                extra_weight = data_row12.Item("taa378")
                align_code = data_row12.Item("taa379") ' محاذاة الخط
                Dim print_tax173 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax173 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax173.Alignment = StringAlignment.Far
                    center_tax173.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax173.Alignment = StringAlignment.Center
                    center_tax173.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax173.Alignment = StringAlignment.Far
                    center_tax173.LineAlignment = StringAlignment.Near
                End If

                taa116 = data_row12.Item("taa133")

                ' Column 12's slot, taa133 to taa141: taa116 show flag, taa117 width and taa118 x.
                taa117 = data_row12.Item("taa134")
                taa118 = data_row12.Item("taa135")
                font_name = data_row12.Item("taa136")
                font_size = data_row12.Item("taa137")
                '--------
                extra_type = data_row12.Item("taa138")
                extra_size = data_row12.Item("taa139")
                extra_weight = data_row12.Item("taa140")
                align_code = data_row12.Item("taa141") ' محاذاة الخط
                Dim print_tax174 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax174 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax174.Alignment = StringAlignment.Far
                    center_tax174.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax174.Alignment = StringAlignment.Center
                    center_tax174.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax174.Alignment = StringAlignment.Far
                    center_tax174.LineAlignment = StringAlignment.Near
                End If

                taa121 = data_row12.Item("taa142")

                ' Column 13's slot, taa142 to taa150: taa121 show flag, taa122 width and taa123 x.
                taa122 = data_row12.Item("taa143")
                taa123 = data_row12.Item("taa144")
                font_name = data_row12.Item("taa145")
                font_size = data_row12.Item("taa146")
                '--------
                extra_type = data_row12.Item("taa147")
                extra_size = data_row12.Item("taa148")
                extra_weight = data_row12.Item("taa149")
                align_code = data_row12.Item("taa150") ' محاذاة الخط
                Dim print_tax175 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax175 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax175.Alignment = StringAlignment.Far
                    center_tax175.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax175.Alignment = StringAlignment.Center
                    center_tax175.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax175.Alignment = StringAlignment.Far
                    center_tax175.LineAlignment = StringAlignment.Near
                End If

                taa127a = data_row12.Item("taa151")

                ' Slot for columns 14 and 15, taa151 to taa159: taa127a show flag, taa126a width
                ' and taa125a x. Which column fills it depends on bas136 and close_lan in the row
                ' loop.
                taa126a = data_row12.Item("taa152")
                taa125a = data_row12.Item("taa153")
                font_name = data_row12.Item("taa154")
                font_size = data_row12.Item("taa155")
                '--------
                extra_type = data_row12.Item("taa156")
                extra_size = data_row12.Item("taa157")
                extra_weight = data_row12.Item("taa158")
                align_code = data_row12.Item("taa159") ' محاذاة الخط
                Dim print_tax176 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax176 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax176.Alignment = StringAlignment.Far
                    center_tax176.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax176.Alignment = StringAlignment.Center
                    center_tax176.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax176.Alignment = StringAlignment.Far
                    center_tax176.LineAlignment = StringAlignment.Near
                End If

                taa129 = data_row12.Item("taa160")

                ' Column 16's slot, taa160 to taa169: taa129 show flag, taa130 width and taa131 x.
                taa130 = data_row12.Item("taa161")
                taa131 = data_row12.Item("taa162")
                font_name = data_row12.Item("taa163")
                ' The size comes from taa165 and the font name from taa163. taa164 is not read in
                ' this slot; it is the column the "d" branch filters on.
                font_size = data_row12.Item("taa165")
                '--------
                extra_type = data_row12.Item("taa166")
                extra_size = data_row12.Item("taa167")
                extra_weight = data_row12.Item("taa168")
                align_code = data_row12.Item("taa169") ' محاذاة الخط
                Dim print_tax177 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax177 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax177.Alignment = StringAlignment.Far
                    center_tax177.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax177.Alignment = StringAlignment.Center
                    center_tax177.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax177.Alignment = StringAlignment.Far
                    center_tax177.LineAlignment = StringAlignment.Near
                End If

                taa134 = data_row12.Item("taa170")

                ' Column 17's slot, taa170 to taa178: taa134 show flag, taa135 width and taa136 x.
                taa135 = data_row12.Item("taa171")
                taa136 = data_row12.Item("taa172")
                font_name = data_row12.Item("taa173")
                font_size = data_row12.Item("taa174")
                '--------
                extra_type = data_row12.Item("taa175")
                extra_size = data_row12.Item("taa176")
                extra_weight = data_row12.Item("taa177")
                align_code = data_row12.Item("taa178") ' محاذاة الخط
                Dim print_tax178 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax178 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax178.Alignment = StringAlignment.Far
                    center_tax178.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax178.Alignment = StringAlignment.Center
                    center_tax178.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax178.Alignment = StringAlignment.Far
                    center_tax178.LineAlignment = StringAlignment.Near
                End If

                taa179 = data_row12.Item("taa179")

                ' Column 18's slot, taa179 to taa187, where the names equal the columns: taa179
                ' show flag, taa180 width and taa181 x.
                taa180 = data_row12.Item("taa180")
                taa181 = data_row12.Item("taa181")
                font_name = data_row12.Item("taa182")
                font_size = data_row12.Item("taa183")
                '--------
                extra_type = data_row12.Item("taa184")
                extra_size = data_row12.Item("taa185")
                extra_weight = data_row12.Item("taa186")
                align_code = data_row12.Item("taa187") ' محاذاة الخط
                Dim print_tax1712 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax1712 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax1712.Alignment = StringAlignment.Far
                    center_tax1712.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax1712.Alignment = StringAlignment.Center
                    center_tax1712.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax1712.Alignment = StringAlignment.Far
                    center_tax1712.LineAlignment = StringAlignment.Near
                End If

                taa138a = data_row12.Item("taa645")

                ' Column 20's slot, taa645 to taa653: taa138a show flag, taa139a width and taa140a
                ' x.
                taa139a = data_row12.Item("taa646")
                taa140a = data_row12.Item("taa647")
                font_name = data_row12.Item("taa648")
                font_size = data_row12.Item("taa649")
                '--------
                extra_type = data_row12.Item("taa650")
                extra_size = data_row12.Item("taa651")
                extra_weight = data_row12.Item("taa652")
                align_code = data_row12.Item("taa653") ' محاذاة الخط
                Dim print_tax1710 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax1710 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax1710.Alignment = StringAlignment.Far
                    center_tax1710.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax1710.Alignment = StringAlignment.Center
                    center_tax1710.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax1710.Alignment = StringAlignment.Far
                    center_tax1710.LineAlignment = StringAlignment.Near
                End If

                taa143 = data_row12.Item("taa188")

                ' Column 21's slot, taa188 to taa196: taa143 show flag, taa144 width and taa145 x.
                taa144 = data_row12.Item("taa189")
                taa145 = data_row12.Item("taa190")
                font_name = data_row12.Item("taa191")
                font_size = data_row12.Item("taa192")
                '--------
                extra_type = data_row12.Item("taa193")
                extra_size = data_row12.Item("taa194")
                extra_weight = data_row12.Item("taa195")
                align_code = data_row12.Item("taa196") ' محاذاة الخط
                Dim print_tax179 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax179 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax179.Alignment = StringAlignment.Far
                    center_tax179.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax179.Alignment = StringAlignment.Center
                    center_tax179.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax179.Alignment = StringAlignment.Far
                    center_tax179.LineAlignment = StringAlignment.Near
                End If
                'حجم المتاجر
                taa147a = data_row12.Item("taa712")

                ' Column 23's slot, taa712 to taa720: taa147a show flag, taa146a width and taa145a
                ' x. taa145a is separate from taa145, so columns 21 and 23 keep their own x
                ' values.
                taa146a = data_row12.Item("taa713")
                taa145a = data_row12.Item("taa714")
                font_name = data_row12.Item("taa715")
                font_size = data_row12.Item("taa716")
                '--------
                extra_type = data_row12.Item("taa717")
                extra_size = data_row12.Item("taa718")
                extra_weight = data_row12.Item("taa719")
                align_code = data_row12.Item("taa720") ' محاذاة الخط
                Dim print_tax1711 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax1711 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax1711.Alignment = StringAlignment.Far
                    center_tax1711.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax1711.Alignment = StringAlignment.Center
                    center_tax1711.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax1711.Alignment = StringAlignment.Far
                    center_tax1711.LineAlignment = StringAlignment.Near
                End If

                taa148 = data_row12.Item("taa197")

                ' Slot shared by columns 26 and 27, taa197 to taa205: taa148 show flag, taa149
                ' width and taa150 x.
                taa149 = data_row12.Item("taa198")
                taa150 = data_row12.Item("taa199")
                font_name = data_row12.Item("taa200")
                font_size = data_row12.Item("taa201")
                '--------
                extra_type = data_row12.Item("taa202")
                extra_size = data_row12.Item("taa203")
                extra_weight = data_row12.Item("taa204")
                align_code = data_row12.Item("taa205") ' محاذاة الخط
                Dim print_tax180 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax180 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax180.Alignment = StringAlignment.Far
                    center_tax180.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax180.Alignment = StringAlignment.Center
                    center_tax180.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax180.Alignment = StringAlignment.Far
                    center_tax180.LineAlignment = StringAlignment.Near
                End If

                taa071 = data_row12.Item("taa380")

                ' Column 28's slot, taa380 to taa388: taa071 show flag, taa072 width and taa073 x.
                taa072 = data_row12.Item("taa381")
                taa073 = data_row12.Item("taa382")
                font_name = data_row12.Item("taa383")
                font_size = data_row12.Item("taa384")
                '--------
                extra_type = data_row12.Item("taa385")
                extra_size = data_row12.Item("taa386")
                extra_weight = data_row12.Item("taa387")
                align_code = data_row12.Item("taa388") ' محاذاة الخط
                Dim print_tax11923 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax11923 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax11923.Alignment = StringAlignment.Far
                    center_tax11923.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax11923.Alignment = StringAlignment.Center
                    center_tax11923.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax11923.Alignment = StringAlignment.Far
                    center_tax11923.LineAlignment = StringAlignment.Near
                End If

                taa076 = data_row12.Item("taa389")

                ' Slot shared by columns 29 and 30, taa389 to taa397: taa076 show flag, taa077
                ' width and taa078 x.
                taa077 = data_row12.Item("taa390")
                taa078 = data_row12.Item("taa391")
                font_name = data_row12.Item("taa392")
                font_size = data_row12.Item("taa393")
                '--------
                extra_type = data_row12.Item("taa394")
                extra_size = data_row12.Item("taa395")
                extra_weight = data_row12.Item("taa396")
                align_code = data_row12.Item("taa397") ' محاذاة الخط
                Dim print_tax11924 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax11924 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax11924.Alignment = StringAlignment.Far
                    center_tax11924.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax11924.Alignment = StringAlignment.Center
                    center_tax11924.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax11924.Alignment = StringAlignment.Far
                    center_tax11924.LineAlignment = StringAlignment.Near
                End If

                taa081 = data_row12.Item("taa398")

                ' Column 31's slot, taa398 to taa406: taa081 show flag, taa082 width and taa083 x.
                taa082 = data_row12.Item("taa399")
                taa083 = data_row12.Item("taa400")
                font_name = data_row12.Item("taa401")
                font_size = data_row12.Item("taa402")
                '--------
                extra_type = data_row12.Item("taa403")
                extra_size = data_row12.Item("taa404")
                extra_weight = data_row12.Item("taa405")
                align_code = data_row12.Item("taa406") ' محاذاة الخط
                Dim print_tax11925 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax11925 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax11925.Alignment = StringAlignment.Far
                    center_tax11925.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax11925.Alignment = StringAlignment.Center
                    center_tax11925.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax11925.Alignment = StringAlignment.Far
                    center_tax11925.LineAlignment = StringAlignment.Near
                End If

                taa086 = data_row12.Item("taa407")

                ' Column 3's slot, taa407 to taa415: taa086 show flag, taa087 width and taa088 x.
                ' Its columns sit apart from the other low-numbered item slots in the layout row.
                taa087 = data_row12.Item("taa408")
                taa088 = data_row12.Item("taa409")
                font_name = data_row12.Item("taa410")
                font_size = data_row12.Item("taa411")
                '--------
                extra_type = data_row12.Item("taa412")
                extra_size = data_row12.Item("taa413")
                extra_weight = data_row12.Item("taa414")
                align_code = data_row12.Item("taa415") ' محاذاة الخط
                Dim print_tax11926 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax11926 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax11926.Alignment = StringAlignment.Far
                    center_tax11926.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax11926.Alignment = StringAlignment.Center
                    center_tax11926.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax11926.Alignment = StringAlignment.Far
                    center_tax11926.LineAlignment = StringAlignment.Near
                End If

                '----------------------

                taa091 = data_row12.Item("taa428")

                ' Column 34's slot, taa428 to taa436: taa091 show flag, taa092 width and taa093 x.
                taa092 = data_row12.Item("taa429")
                taa093 = data_row12.Item("taa430")
                font_name = data_row12.Item("taa431")
                font_size = data_row12.Item("taa432")
                '--------
                extra_type = data_row12.Item("taa433")
                extra_size = data_row12.Item("taa434")
                extra_weight = data_row12.Item("taa435")
                align_code = data_row12.Item("taa436") ' محاذاة الخط
                Dim print_tax219 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax219 As StringFormat = New StringFormat(0, 1)
                If align_code = "1" Then
                    center_tax219.Alignment = StringAlignment.Far
                    center_tax219.LineAlignment = StringAlignment.Near
                ElseIf align_code = 2 Then
                    center_tax219.Alignment = StringAlignment.Center
                    center_tax219.LineAlignment = StringAlignment.Near
                ElseIf align_code = 3 Then
                    center_tax219.Alignment = StringAlignment.Far
                    center_tax219.LineAlignment = StringAlignment.Near
                End If

                ' from_row continues from the to_row left by the previous call, so pages follow on
                ' without overlap or gaps. The first page starts at whatever to_row holds before
                ' printing begins, and that value is not set in this method.
                from_row = to_row + 1
                ' taa319 is the number of item rows one page holds. One is taken off because
                ' to_row = from_row + row_voice is inclusive. Example: taa319 = 20 gives row_voice
                ' 19, so a full page prints rows from_row to from_row + 19, which is 20 rows. The
                ' column value must be numeric for the subtraction.
                row_voice = data_row12.Item("taa319") - 1

                '''''''''''''''''''''''''

                t = taa86
                ' t takes the row height and s the first-row y from column 0's slot. Both are set
                ' afresh on each call, so every page's item table starts at the same height.
                s = taa87

                ' This is the page total for the "page N of M" text: the row count over the rows per
                ' page, rounded up. Example: cr11 = 45 and taa319 = 20 give 46 / 20 = 2.3, so 3. Val
                ' turns the Decimal into a Double for Math.Ceiling, and the result is stored back as
                ' a Decimal.
                pagev1 = (cr11 + 1) / (row_voice + 1)
                pagev1 = Math.Ceiling(Val(pagev1))
                ' pageNum is only ever incremented here, once per call, and this method never
                ' resets it. The page number printed below is therefore the count of calls since
                ' it was last set elsewhere.
                pageNum = pageNum + 1
                ' pageNum and pagev1 are computed whatever pg_show holds. The flag only decides
                ' whether the page text is drawn.
                If pg_show = "1" Then
                    ' Example: on the second call with pagev1 = 3, the text is صفحة 2 من 3. The &
                    ' operator turns both numbers into text.
                    gDr.DrawString("صفحة " & pageNum & " من " & pagev1, print_tax12a, Brushes.Black, New RectangleF(pg_x, pg_y, pg_w, pg_h), center_tax12a)
                End If

                ' The test is strictly greater than. When the rows that are left fit exactly, this
                ' page takes them all and no further page is requested. Example: from_row = 20,
                ' row_voice = 19 and cr11 = 39 give 39 > 39, which is false, so to_row = 39 and
                ' printing stops after this page.
                If cr11 > from_row + row_voice Then
                    to_row = from_row + row_voice
                    new_page = True
                    ' HasMorePages starts as False on every call. Leaving it untouched on the last
                    ' page is what ends the job. new_page is not read in this method.
                    e.HasMorePages = True
                Else
                    ' On the last page to_row is left at cr11. This method does not reset it, so
                    ' the next job's first page starts at cr11 + 1 unless to_row is set elsewhere
                    ' before printing.
                    to_row = cr11
                    new_page = False
                End If

                ' Both ends are inclusive. cr11 must be a valid row index of DataGridView1,
                ' because the last page reads up to and including it.
                For i1 As Integer = from_row To to_row
                    ' Columns are visited from the last one down to 0. The order would only matter
                    ' where two branches drew into the same rectangle; the later draw would land
                    ' on top.
                    For J As Integer = DataGridView1.ColumnCount - 1 To 0 Step -1
                        ' The DataGridView indexer takes the column first and the row second.
                        ' Every column's value is read, including columns that have no print
                        ' branch below. A DBNull cell cannot be converted to this String, and the
                        ' whole page then falls into the outer Catch.
                        p = DataGridView1(J, i1).Value

                        ' Columns 7, 10, 11, 19, 22 and 25 have empty branches. Indices that
                        ' are not listed at all, such as 24, 32 and 33, or anything above 34, fall
                        ' through. Either way those grid values never reach the paper.
                        If J = 0 Then

                            If num_show = "1" Then


                                ' Row numbers on paper are 1-based although i1 is 0-based. They
                                ' keep counting across pages because i1 does. They use the
                                ' row-number slot's own width num_w and x num_x.
                                e.Graphics.DrawString(i1 + 1, print_tax13aa, Brushes.Black, New RectangleF(num_x - 3, s, num_w, Convert.ToSingle(t)), center_tax13aa)

                            End If

                            ' Column 0's show flag taa84 is separate from num_show, so the row
                            ' number and column 0's value can be shown or hidden independently.
                            ' Both share the row's top s and height t.
                            If taa84 = "1" Then

                                ' Every item cell is drawn 3 mm left of the x stored in the
                                ' layout. With taa99 = 150 the cell starts at 147 mm. Its width is
                                ' the slot's own width value and its height is the shared row
                                ' height t.
                                e.Graphics.DrawString(p, print_tax13, Brushes.Black, New RectangleF(taa88 - 3, s, taa85, Convert.ToSingle(t)), center_tax13)

                            End If

                        ElseIf J = 1 Then

                            ' With close_lan "2" this branch draws nothing, and the shared cell is
                            ' left to the column 2 branch. The descending loop has already run
                            ' that branch for this row.
                            If taa89 = "1" And close_lan <> "2" Then
                                ' bas136 and close_lan are not set in this method. Their values at
                                ' print time decide how columns 1 and 2 share a cell.
                                If bas136 = "3" Then
                                    ' bas136 decides how columns 1 and 2 share one cell. "3"
                                    ' stacks column 1 over column 2 with nline between them. "2"
                                    ' prints column 2 only. Any other value prints column 1 only.
                                    ' With close_lan "2" column 2 fills the cell instead.
                                    pp = p & nline & DataGridView1(J + 1, i1).Value
                                ElseIf bas136 = "2" Then
                                    pp = DataGridView1(J + 1, i1).Value
                                Else
                                    pp = p
                                End If
                                ' This uses the same slot as column 2 and the End marker: taa89 is
                                ' the show flag, taa90 the width and taa91 the x, again shifted 3
                                ' mm left.
                                e.Graphics.DrawString(pp, print_tax14, Brushes.Black, New RectangleF(taa91 - 3, s, taa90, Convert.ToSingle(t)), center_tax14)
                            End If

                        ElseIf J = 2 Then

                            ' Column 2 is drawn on its own only when close_lan is "2", into the
                            ' same rectangle as column 1. In mode "3" it stacks column 2 over
                            ' column 1, the reverse of the order used in the column 1 branch.
                            If close_lan = "2" Then
                                ' The column 2 branch draws only when close_lan is "2". With any
                                ' other value, column 2 appears only through column 1's combined
                                ' text, in modes "3" and "2".
                                If taa89 = "1" Then
                                    If taa89 = "1" Then
                                        If bas136 = "3" Then
                                            pp = p & nline & DataGridView1(J - 1, i1).Value
                                        ElseIf bas136 = "2" Then
                                            ' This reads the same cell as p, so with bas136 "2"
                                            ' the shared cell shows column 2 alone.
                                            pp = DataGridView1(J, i1).Value
                                        Else
                                            pp = p
                                        End If
                                        ' The rectangle, font and format match the column 1
                                        ' branch, so switching close_lan changes which text fills
                                        ' the box but does not move the box.
                                        e.Graphics.DrawString(pp, print_tax14, Brushes.Black, New RectangleF(taa91 - 3, s, taa90, Convert.ToSingle(t)), center_tax14)
                                    End If
                                End If
                            End If


                        ElseIf J = 3 Then

                            ' Column 3 uses the taa407 slot, loaded into taa086 to taa088.
                            If taa086 = "1" Then

                                e.Graphics.DrawString(p, print_tax11926, Brushes.Black, New RectangleF(taa088 - 3, s, taa087, Convert.ToSingle(t)), center_tax11926)

                            End If

                        ElseIf J = 4 Then

                            ' Column 4 uses taa94 to taa96, filled from taa115 to taa117. The time
                            ' field that used taa94 earlier was drawn before that reload.
                            If taa94 = "1" Then

                                e.Graphics.DrawString(p, print_tax15, Brushes.Black, New RectangleF(taa96 - 3, s, taa95, Convert.ToSingle(t)), center_tax15)

                            End If

                        ElseIf J = 5 Then
                            ' Column 5 uses taa99 to taa101 from the taa124 slot.
                            If taa99 = "1" Then
                                e.Graphics.DrawString(p, print_tax16, Brushes.Black, New RectangleF(taa101 - 3, s, taa100, Convert.ToSingle(t)), center_tax16)
                            End If
                        ElseIf J = 6 Then

                            ' Column 6 tests taa102a with the value reloaded from taa353 for the
                            ' item table, not the header flag read from taa468.
                            If taa102a = "1" Then
                                e.Graphics.DrawString(p, print_tax171, Brushes.Black, New RectangleF(taa105a - 3, s, taa104a, Convert.ToSingle(t)), center_tax171)
                            End If

                        ElseIf J = 7 Then

                        ElseIf J = 8 Then
                            If taa106 = "1" Then
                                e.Graphics.DrawString(p, print_tax172, Brushes.Black, New RectangleF(taa108 - 3, s, taa107, Convert.ToSingle(t)), center_tax172)
                            End If
                        ElseIf J = 9 Then

                            If taa111 = "1" Then
                                e.Graphics.DrawString(p, print_tax173, Brushes.Black, New RectangleF(taa113 - 3, s, taa112, Convert.ToSingle(t)), center_tax173)
                            End If
                        ElseIf J = 10 Or J = 11 Then
                            '''''date
                        ElseIf J = 12 Then
                            If taa116 = "1" Then
                                e.Graphics.DrawString(p, print_tax174, Brushes.Black, New RectangleF(taa118 - 3, s, taa117, Convert.ToSingle(t)), center_tax174)
                            End If
                        ElseIf J = 13 Then
                            If taa121 = "1" Then
                                e.Graphics.DrawString(p, print_tax175, Brushes.Black, New RectangleF(taa123 - 3, s, taa122, Convert.ToSingle(t)), center_tax175)
                            End If
                        ElseIf J = 14 Then
                            ' Columns 14 and 15 share the taa151 layout slot, and their conditions
                            ' can never both hold. Column 15 needs bas136 "0" and close_lan "2",
                            ' and either of those alone fails column 14's test. When neither
                            ' condition holds, the slot stays empty on paper.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If taa127a = "1" Then
                                    e.Graphics.DrawString(p, print_tax176, Brushes.Black, New RectangleF(taa125a - 3, s, taa126a, Convert.ToSingle(t)), center_tax176)
                                End If

                            End If

                        ElseIf J = 15 Then
                            ' Example: bas136 "0" with close_lan "2" prints column 15, while
                            ' bas136 "1" prints column 14 whatever close_lan is.
                            If bas136 = "0" And close_lan = "2" Then
                                If taa127a = "1" Then
                                    e.Graphics.DrawString(p, print_tax176, Brushes.Black, New RectangleF(taa125a - 3, s, taa126a, Convert.ToSingle(t)), center_tax176)
                                End If
                            End If
                        ElseIf J = 16 Then
                            If taa129 = "1" Then
                                e.Graphics.DrawString(p, print_tax177, Brushes.Black, New RectangleF(taa131 - 3, s, taa130, Convert.ToSingle(t)), center_tax177)
                            End If
                        ElseIf J = 17 Then
                            If taa134 = "1" Then
                                e.Graphics.DrawString(p, print_tax178, Brushes.Black, New RectangleF(taa136 - 3, s, taa135, Convert.ToSingle(t)), center_tax178)
                            End If
                        ElseIf J = 18 Then
                            If taa179 = "1" Then
                                e.Graphics.DrawString(p, print_tax1712, Brushes.Black, New RectangleF(taa181 - 3, s, taa180, Convert.ToSingle(t)), center_tax1712)

                            End If
                        ElseIf J = 19 Then
                        ElseIf J = 20 Then
                            If taa138a = "1" Then
                                e.Graphics.DrawString(p, print_tax1710, Brushes.Black, New RectangleF(taa140a - 3, s, taa139a, Convert.ToSingle(t)), center_tax1710)
                            End If
                        ElseIf J = 21 Then
                            If taa143 = "1" Then
                                e.Graphics.DrawString(p, print_tax179, Brushes.Black, New RectangleF(taa145 - 3, s, taa144, Convert.ToSingle(t)), center_tax179)
                            End If
                        ElseIf J = 22 Then
                        ElseIf J = 23 Then
                            If taa147a = "1" Then
                                e.Graphics.DrawString(p, print_tax1711, Brushes.Black, New RectangleF(taa145a - 3, s, taa146a, Convert.ToSingle(t)), center_tax1711)
                            End If
                        ElseIf J = 25 Then
                        ElseIf J = 26 Then
                            ' Columns 26 and 27 share the taa197 slot: the same show flag, width
                            ' and x. Which of them prints is decided by bas136 and close_lan as
                            ' tested here and in the next branch.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If taa148 = "1" Then
                                    e.Graphics.DrawString(p, print_tax180, Brushes.Black, New RectangleF(taa150 - 3, s, taa149, Convert.ToSingle(t)), center_tax180)
                                End If
                            End If

                        ElseIf J = 27 Then
                            ' As with column 15, this needs both bas136 "0" and close_lan "2".
                            ' Example: bas136 "2" with close_lan "2" satisfies neither branch, so
                            ' neither column 26 nor column 27 prints.
                            If bas136 = "0" And close_lan = "2" Then
                                If taa148 = "1" Then
                                    e.Graphics.DrawString(p, print_tax180, Brushes.Black, New RectangleF(taa150 - 3, s, taa149, Convert.ToSingle(t)), center_tax180)
                                End If
                            End If

                        ElseIf J = 28 Then
                            If taa071 = "1" Then
                                e.Graphics.DrawString(p, print_tax11923, Brushes.Black, New RectangleF(taa073 - 3, s, taa072, Convert.ToSingle(t)), center_tax11923)
                            End If
                        ElseIf J = 29 Then
                            ' Columns 29 and 30 split the taa389 slot using the same bas136 and
                            ' close_lan tests as columns 14 and 15.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If taa076 = "1" Then
                                    e.Graphics.DrawString(p, print_tax11924, Brushes.Black, New RectangleF(taa078 - 3, s, taa077, Convert.ToSingle(t)), center_tax11924)
                                End If
                            End If
                        ElseIf J = 30 Then
                            If bas136 = "0" And close_lan = "2" Then
                                If taa076 = "1" Then
                                    e.Graphics.DrawString(p, print_tax11924, Brushes.Black, New RectangleF(taa078 - 3, s, taa077, Convert.ToSingle(t)), center_tax11924)
                                End If
                            End If
                        ElseIf J = 31 Then
                            If taa081 = "1" Then
                                e.Graphics.DrawString(p, print_tax11925, Brushes.Black, New RectangleF(taa083 - 3, s, taa082, Convert.ToSingle(t)), center_tax11925)
                            End If
                        ElseIf J = 34 Then
                            If taa091 = "1" Then
                                e.Graphics.DrawString(p, print_tax219, Brushes.Black, New RectangleF(taa093 - 3, s, taa092, Convert.ToSingle(t)), center_tax219)
                            End If
                        End If
                    Next



                    ' In mode "3" each cell holds two lines, so the next row starts two row
                    ' heights lower. After the last row of the page the step is a single height,
                    ' which only positions the End marker. Example: t = 6 and s = 80 put the next
                    ' row in mode "3" at 92 mm, and in other modes at 86 mm.
                    If i1 < to_row Then
                        If bas136 = "3" Then
                            s = s + CSng((t * 2))
                        Else
                            s = s + CSng(t)
                        End If
                    Else
                        s = s + CSng(t)
                    End If

                    ' The End marker appears only once, on the page that holds the last row, one
                    ' step below it. It uses column 1's rectangle when that column is shown.
                    ' Otherwise it uses a fixed box that runs from 58 mm to 158 mm across, with
                    ' the row height t.
                    If i1 = cr11 Then
                        Dim center1 As StringFormat = New StringFormat(0, 1)
                        ' center1 is built here instead of reusing center_tax14, so the End marker
                        ' is centred whatever column 1's alignment code is.
                        center1.Alignment = StringAlignment.Center
                        center1.LineAlignment = StringAlignment.Near

                        If taa89 = "1" Then
                            ' Both branches use column 1's font print_tax14. The marker's y is s
                            ' after the step above, so it sits one row height below the last row's
                            ' top.
                            e.Graphics.DrawString("**** End ****", print_tax14, Brushes.Black, New RectangleF(taa91 - 3, s, taa90, Convert.ToSingle(t)), center1)
                        Else
                            e.Graphics.DrawString("**** End ****", print_tax14, Brushes.Black, New RectangleF(58, s, 100, Convert.ToSingle(t)), center1)
                        End If
                    End If
                Next

                ''''''

                taa280 = data_row12.Item("taa320")

                ' Footer block, columns taa320 to taa330: taa280 show flag, taa281 width, taa282
                ' height, taa283 y and taa284 x. Label22's text prints untrimmed.
                taa281 = data_row12.Item("taa321")
                taa282 = data_row12.Item("taa322")
                taa283 = data_row12.Item("taa323")
                taa284 = data_row12.Item("taa324")
                font_name = data_row12.Item("taa325")
                font_size = data_row12.Item("taa326")
                '--------
                extra_type = data_row12.Item("taa327")
                extra_size = data_row12.Item("taa328")
                extra_weight = data_row12.Item("taa329")
                align_code = data_row12.Item("taa330") ' محاذاة الخط
                Dim print_tax26 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax26 As StringFormat = New StringFormat()
                If align_code = "1" Then
                    center_tax26.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax26.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax26.Alignment = StringAlignment.Near
                End If

                ' Footer fields are drawn on every page, because this handler repeats the whole
                ' layout on each call. The amounts are the invoice's full values, not per-page
                ' sums.
                If taa280 = "1" Then

                    gDr.DrawString(Label22.Text, print_tax26, Brushes.Black, New RectangleF(taa284, taa283, taa281, taa282), center_tax26)

                End If

                ' taa164 to taa169 held a header field's values. They are refilled here for
                ' TextBox40, after that field has been drawn.
                taa169 = data_row12.Item("taa206")

                ' TextBox40's box, read from taa207 to taa210: taa167 width, taa168 height, taa164
                ' y and taa165 x. The text prints untrimmed.
                taa167 = data_row12.Item("taa207")
                taa168 = data_row12.Item("taa208")
                taa164 = data_row12.Item("taa209")
                taa165 = data_row12.Item("taa210")

                font_name = data_row12.Item("taa211")
                font_size = data_row12.Item("taa212")
                '--------
                extra_type = data_row12.Item("taa213")
                extra_size = data_row12.Item("taa214")
                extra_weight = data_row12.Item("taa215")
                align_code = data_row12.Item("taa216") ' محاذاة الخط
                Dim print_tax27 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax27 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax27.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax27.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax27.Alignment = StringAlignment.Near
                End If

                If taa169 = "1" Then

                    gDr.DrawString(TextBox40.Text, print_tax27, Brushes.Black, New RectangleF(taa165, taa164, taa167, taa168), center_tax27)
                End If


                'بطاقة
                Try
                    ' This reuses taa179 to taa184, which held item column 18's values. It works
                    ' only because it comes after the row loop has drawn that column.
                    taa184 = data_row12.Item("taa722")

                    ' Label26's box, from taa723 to taa726: taa182 width, taa183 height, taa179 y
                    ' and taa180 x. The empty Catch around it makes this field optional.
                    taa182 = data_row12.Item("taa723")
                    taa183 = data_row12.Item("taa724")
                    taa179 = data_row12.Item("taa725")
                    taa180 = data_row12.Item("taa726")

                    font_name = data_row12.Item("taa727")
                    font_size = data_row12.Item("taa728")
                    '--------
                    extra_type = data_row12.Item("taa729")
                    extra_size = data_row12.Item("taa730")
                    extra_weight = data_row12.Item("taa731")
                    align_code = data_row12.Item("taa732") ' محاذاة الخط
                    Dim print_tax1288b As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center_tax1288b As StringFormat = New StringFormat()

                    If align_code = "1" Then
                        center_tax1288b.Alignment = StringAlignment.Far
                    ElseIf align_code = 2 Then
                        center_tax1288b.Alignment = StringAlignment.Center
                    ElseIf align_code = 3 Then
                        center_tax1288b.Alignment = StringAlignment.Near
                    End If

                    If taa184 = "1" Then

                        gDr.DrawString(Label26.Text, print_tax1288b, Brushes.Black, New RectangleF(taa180, taa179, taa182, taa183), center_tax1288b)
                    End If


                Catch ex As Exception

                End Try

                lbl25_show = data_row12.Item("taa654")

                ' Label25's box comes from taa655 to taa658. Unlike the Label26 block just above,
                ' this one is outside an inner Try, so a NULL or missing column here ends the
                ' page.
                lbl25_w = data_row12.Item("taa655")
                lbl25_h = data_row12.Item("taa656")
                lbl25_y = data_row12.Item("taa657")
                lbl25_x = data_row12.Item("taa658")
                font_name = data_row12.Item("taa659")
                font_size = data_row12.Item("taa660")
                '--------
                extra_type = data_row12.Item("taa661")
                extra_size = data_row12.Item("taa662")
                extra_weight = data_row12.Item("taa663")
                align_code = data_row12.Item("taa664") ' محاذاة الخط
                Dim print_lbl25 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_lbl25 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_lbl25.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_lbl25.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_lbl25.Alignment = StringAlignment.Near
                End If

                If lbl25_show = "1" Then

                    gDr.DrawString(Label25.Text.Trim, print_lbl25, Brushes.Black, New RectangleF(lbl25_x, lbl25_y, lbl25_w, lbl25_h), center_lbl25)
                End If

                Try
                    ' TextBox41's box, from taa734 to taa737: taa200 width, taa201 height, taa202
                    ' y and taa203 x. The text prints untrimmed.
                    taa199 = data_row12.Item("taa733")

                    taa200 = data_row12.Item("taa734")
                    taa201 = data_row12.Item("taa735")
                    taa202 = data_row12.Item("taa736")
                    taa203 = data_row12.Item("taa737")

                    font_name = data_row12.Item("taa738")
                    font_size = data_row12.Item("taa739")
                    '--------
                    extra_type = data_row12.Item("taa740")
                    extra_size = data_row12.Item("taa741")
                    extra_weight = data_row12.Item("taa742")
                    align_code = data_row12.Item("taa743") ' محاذاة الخط
                    Dim print_tax28 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center_tax28 As StringFormat = New StringFormat()

                    If align_code = "1" Then
                        center_tax28.Alignment = StringAlignment.Far
                    ElseIf align_code = 2 Then
                        center_tax28.Alignment = StringAlignment.Center
                    ElseIf align_code = 3 Then
                        center_tax28.Alignment = StringAlignment.Near
                    End If

                    If taa199 = "1" Then

                        gDr.DrawString(TextBox41.Text, print_tax28, Brushes.Black, New RectangleF(taa203, taa202, taa200, taa201), center_tax28)
                    End If

                Catch ex As Exception

                End Try

                ' TextBox6's block, taa217 to taa227: taa174 show flag, taa175 width, taa176
                ' height, taa177 y and taa178 x. These names held the TextBox12 header box, which
                ' is already drawn by this point.
                taa174 = data_row12.Item("taa217")


                taa175 = data_row12.Item("taa218")
                taa176 = data_row12.Item("taa219")
                taa177 = data_row12.Item("taa220")
                taa178 = data_row12.Item("taa221")

                font_name = data_row12.Item("taa222")
                font_size = data_row12.Item("taa223")
                '--------
                extra_type = data_row12.Item("taa224")
                extra_size = data_row12.Item("taa225")
                extra_weight = data_row12.Item("taa226")
                align_code = data_row12.Item("taa227") ' محاذاة الخط
                Dim print_tax29 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax29 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax29.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax29.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax29.Alignment = StringAlignment.Near
                End If

                If taa174 = "1" Then

                    gDr.DrawString(TextBox6.Text, print_tax29, Brushes.Black, New RectangleF(taa178, taa177, taa175, taa176), center_tax29)
                End If

                ' TextBox17's block, taa228 to taa238: taa187 show flag, taa185 width, taa186
                ' height, taa182 y and taa183 x. It prints the raw amount text, while the next
                ' block prints the same amount in words.
                taa187 = data_row12.Item("taa228")

                taa185 = data_row12.Item("taa229")
                taa186 = data_row12.Item("taa230")
                taa182 = data_row12.Item("taa231")
                taa183 = data_row12.Item("taa232")

                font_name = data_row12.Item("taa233")
                font_size = data_row12.Item("taa234")
                '--------
                extra_type = data_row12.Item("taa235")
                extra_size = data_row12.Item("taa236")
                extra_weight = data_row12.Item("taa237")
                align_code = data_row12.Item("taa238") ' محاذاة الخط
                Dim print_tax281 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax281 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax281.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax281.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax281.Alignment = StringAlignment.Near
                End If

                If taa187 = "1" Then

                    gDr.DrawString(TextBox17.Text.Trim, print_tax281, Brushes.Black, New RectangleF(taa183, taa182, taa185, taa186), center_tax281)
                End If


                ' Block for the amount in words, taa239 to taa249: taa193 show flag, taa194 width,
                ' taa195 height, taa196 y and taa197 x. A long amount in words wraps inside taa194
                ' and is cut off below taa195.
                taa193 = data_row12.Item("taa239")

                taa194 = data_row12.Item("taa240")
                taa195 = data_row12.Item("taa241")
                taa196 = data_row12.Item("taa242")
                taa197 = data_row12.Item("taa243")

                font_name = data_row12.Item("taa244")
                font_size = data_row12.Item("taa245")
                '--------
                extra_type = data_row12.Item("taa246")
                extra_size = data_row12.Item("taa247")
                extra_weight = data_row12.Item("taa248")
                align_code = data_row12.Item("taa249") ' محاذاة الخط
                Dim print_tax282 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax282 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax282.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax282.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax282.Alignment = StringAlignment.Near
                End If

                If taa193 = "1" Then

                    ' used1 is the amount in words built at the top of this method.
                    gDr.DrawString(used1, print_tax282, Brushes.Black, New RectangleF(taa197, taa196, taa194, taa195), center_tax282)
                End If


                ' ToolStripLabel3's block, taa250 to taa260: taa204 show flag, taa205 width,
                ' taa206 height, taa207 y and taa208 x.
                taa204 = data_row12.Item("taa250")


                taa205 = data_row12.Item("taa251")
                taa206 = data_row12.Item("taa252")
                taa207 = data_row12.Item("taa253")
                taa208 = data_row12.Item("taa254")

                font_name = data_row12.Item("taa255")
                font_size = data_row12.Item("taa256")
                '--------
                extra_type = data_row12.Item("taa257")
                extra_size = data_row12.Item("taa258")
                extra_weight = data_row12.Item("taa259")
                align_code = data_row12.Item("taa260") ' محاذاة الخط
                Dim print_tax282a As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax282a As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax282a.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax282a.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax282a.Alignment = StringAlignment.Near
                End If

                If taa204 = "1" Then

                    gDr.DrawString(ToolStripLabel3.Text, print_tax282a, Brushes.Black, New RectangleF(taa208, taa207, taa205, taa206), center_tax282a)
                End If

                ' ToolStripComboBox3's block, taa261 to taa271: taa209 show flag, taa210 width,
                ' taa211 height, taa212 y and taa213 x.
                taa209 = data_row12.Item("taa261")

                taa210 = data_row12.Item("taa262")
                taa211 = data_row12.Item("taa263")
                taa212 = data_row12.Item("taa264")
                taa213 = data_row12.Item("taa265")

                font_name = data_row12.Item("taa266")
                font_size = data_row12.Item("taa267")
                '--------
                extra_type = data_row12.Item("taa268")
                extra_size = data_row12.Item("taa269")
                extra_weight = data_row12.Item("taa270")
                align_code = data_row12.Item("taa271") ' محاذاة الخط
                Dim print_tax283 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax283 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax283.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax283.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax283.Alignment = StringAlignment.Near
                End If

                If taa209 = "1" Then

                    gDr.DrawString(ToolStripComboBox3.Text, print_tax283, Brushes.Black, New RectangleF(taa213, taa212, taa210, taa211), center_tax283)
                End If

                ' Val stops at the first character that cannot be part of a number and ignores the
                ' culture, so "1,250.00" reads as 1. Example: Label29 "15" and TextBox17 "100.5"
                ' give 115.5.
                totall = Val(Label29.Text) + Val(TextBox17.Text.Trim)
                ' Block for totall, taa272 to taa282: taa214 show flag, taa215 width, taa216
                ' height, taa217 y and taa218 x.
                taa214 = data_row12.Item("taa272")

                taa215 = data_row12.Item("taa273")
                taa216 = data_row12.Item("taa274")
                taa217 = data_row12.Item("taa275")
                taa218 = data_row12.Item("taa276")

                font_name = data_row12.Item("taa277")
                font_size = data_row12.Item("taa278")
                '--------
                extra_type = data_row12.Item("taa279")
                extra_size = data_row12.Item("taa280")
                extra_weight = data_row12.Item("taa281")
                align_code = data_row12.Item("taa282") ' محاذاة الخط
                Dim print_tax284 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax284 As StringFormat = New StringFormat()


                If align_code = "1" Then
                    center_tax284.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax284.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax284.Alignment = StringAlignment.Near
                End If

                If taa214 = "1" Then

                    ' The Decimal is turned into text with the current culture's default format,
                    ' so no fixed number of decimals is applied.
                    gDr.DrawString(totall, print_tax284, Brushes.Black, New RectangleF(taa218, taa217, taa215, taa216), center_tax284)
                End If


                ' First stored-text block, taa283 to taa294: taa219 is the flag, taa220 the text,
                ' taa221 and taa222 the width and height, and taa223 and taa224 the y and x.
                taa219 = data_row12.Item("taa283")

                taa220 = data_row12.Item("taa284")
                taa221 = data_row12.Item("taa285")
                taa222 = data_row12.Item("taa286")
                taa223 = data_row12.Item("taa287")
                taa224 = data_row12.Item("taa288")

                font_name = data_row12.Item("taa289")
                font_size = data_row12.Item("taa290")
                '--------
                extra_type = data_row12.Item("taa291")
                extra_size = data_row12.Item("taa292")
                extra_weight = data_row12.Item("taa293")
                align_code = data_row12.Item("taa294") ' محاذاة الخط
                Dim print_tax285 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax285 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax285.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax285.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax285.Alignment = StringAlignment.Near
                End If

                If taa219 = "1" Then

                    ' Like the first header block, this block and the next blocks with six values
                    ' print a text stored in the layout row. The values are the show flag, the
                    ' text, the width, the height, the y and the x.
                    gDr.DrawString(taa220, print_tax285, Brushes.Black, New RectangleF(taa224, taa223, taa221, taa222), center_tax285)
                End If

                ' Second stored-text block, taa295 to taa306: taa225 is the flag, taa226 the text,
                ' taa227 and taa228 the width and height, and taa229 and taa230 the y and x.
                taa225 = data_row12.Item("taa295")

                taa226 = data_row12.Item("taa296")
                taa227 = data_row12.Item("taa297")
                taa228 = data_row12.Item("taa298")
                taa229 = data_row12.Item("taa299")
                taa230 = data_row12.Item("taa300")

                font_name = data_row12.Item("taa301")
                font_size = data_row12.Item("taa302")
                '--------
                extra_type = data_row12.Item("taa303")
                extra_size = data_row12.Item("taa304")
                extra_weight = data_row12.Item("taa305")
                align_code = data_row12.Item("taa306") ' محاذاة الخط
                Dim print_tax286 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax286 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax286.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax286.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax286.Alignment = StringAlignment.Near
                End If

                If taa225 = "1" Then

                    gDr.DrawString(taa226, print_tax286, Brushes.Black, New RectangleF(taa230, taa229, taa227, taa228), center_tax286)
                End If

                ' Third stored-text block, taa307 to taa318: taa231 is the flag, taa232 the text,
                ' taa233 and taa234 the width and height, and taa235 and taa236 the y and x.
                taa231 = data_row12.Item("taa307")

                taa232 = data_row12.Item("taa308")
                taa233 = data_row12.Item("taa309")
                taa234 = data_row12.Item("taa310")
                taa235 = data_row12.Item("taa311")
                taa236 = data_row12.Item("taa312")

                font_name = data_row12.Item("taa313")
                ' The size read here is also used by the next three blocks, which read no size
                ' column of their own. Changing taa314 resizes all four fields.
                taa237 = data_row12.Item("taa314")
                '--------
                extra_type = data_row12.Item("taa315")
                extra_size = data_row12.Item("taa316")
                extra_weight = data_row12.Item("taa317")
                align_code = data_row12.Item("taa318") ' محاذاة الخط
                Dim print_tax287 As System.Drawing.Font = New System.Drawing.Font(font_name, taa237, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax287 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax287.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax287.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax287.Alignment = StringAlignment.Near
                End If

                If taa231 = "1" Then

                    gDr.DrawString(taa232, print_tax287, Brushes.Black, New RectangleF(taa236, taa235, taa233, taa234), center_tax287)
                End If

                ' Fourth stored-text block, taa665 to taa676, in the same six-value order: taa238
                ' flag, taa239 text, taa240 width, taa241 height, taa242 y and taa243 x. Its size
                ' comes from taa672 through extra_type.
                taa238 = data_row12.Item("taa665")

                taa239 = data_row12.Item("taa666")
                taa240 = data_row12.Item("taa667")
                taa241 = data_row12.Item("taa668")
                taa242 = data_row12.Item("taa669")
                taa243 = data_row12.Item("taa670")

                font_name = data_row12.Item("taa671")
                '--------
                extra_type = data_row12.Item("taa672")
                extra_size = data_row12.Item("taa673")
                extra_weight = data_row12.Item("taa674")
                extra_more = data_row12.Item("taa675")
                align_code = data_row12.Item("taa676") ' محاذاة الخط
                ' An empty size, the stored default of taa672, taa684 and taa696, keeps taa314's size.
                Dim print_tax288 As System.Drawing.Font = New System.Drawing.Font(font_name, If(Val(extra_type) = 0, taa237, extra_type), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax288 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax288.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax288.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax288.Alignment = StringAlignment.Near
                End If

                If taa238 = "1" Then

                    gDr.DrawString(taa239, print_tax288, Brushes.Black, New RectangleF(taa243, taa242, taa240, taa241), center_tax288)
                End If

                ' Fifth stored-text block, taa677 to taa688: taa244 flag, taa245 text, taa246
                ' width, taa247 height, taa248 y and taa249 x. Its size is in taa684.
                taa244 = data_row12.Item("taa677")

                taa245 = data_row12.Item("taa678")
                taa246 = data_row12.Item("taa679")
                taa247 = data_row12.Item("taa680")
                taa248 = data_row12.Item("taa681")
                taa249 = data_row12.Item("taa682")

                font_name = data_row12.Item("taa683")
                '--------
                extra_type = data_row12.Item("taa684")
                extra_size = data_row12.Item("taa685")
                extra_weight = data_row12.Item("taa686")
                extra_more = data_row12.Item("taa678")
                align_code = data_row12.Item("taa688") ' محاذاة الخط
                Dim print_tax289 As System.Drawing.Font = New System.Drawing.Font(font_name, If(Val(extra_type) = 0, taa237, extra_type), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax289 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax289.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax289.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax289.Alignment = StringAlignment.Near
                End If

                If taa244 = "1" Then

                    gDr.DrawString(taa245, print_tax289, Brushes.Black, New RectangleF(taa249, taa248, taa246, taa247), center_tax289)
                End If

                ' Sixth stored-text block, taa689 to taa700: taa250 flag, taa251 text, taa252
                ' width, taa253 height, taa254 y and taa255 x. Its size is in taa696.
                taa250 = data_row12.Item("taa689")

                taa251 = data_row12.Item("taa690")
                taa252 = data_row12.Item("taa691")
                taa253 = data_row12.Item("taa692")
                taa254 = data_row12.Item("taa693")
                taa255 = data_row12.Item("taa694")

                font_name = data_row12.Item("taa695")
                '--------
                extra_type = data_row12.Item("taa696")
                extra_size = data_row12.Item("taa697")
                extra_weight = data_row12.Item("taa698")
                extra_more = data_row12.Item("taa699")
                align_code = data_row12.Item("taa700") ' محاذاة الخط
                Dim print_tax290 As System.Drawing.Font = New System.Drawing.Font(font_name, If(Val(extra_type) = 0, taa237, extra_type), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim center_tax290 As StringFormat = New StringFormat()

                If align_code = "1" Then
                    center_tax290.Alignment = StringAlignment.Far
                ElseIf align_code = 2 Then
                    center_tax290.Alignment = StringAlignment.Center
                ElseIf align_code = 3 Then
                    center_tax290.Alignment = StringAlignment.Near
                End If

                If taa250 = "1" Then

                    gDr.DrawString(taa251, print_tax290, Brushes.Black, New RectangleF(taa255, taa254, taa252, taa253), center_tax290)
                End If

                '''''''''''''''''''''''''''''''''''''''''''''''''''''  تلقائي'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If data_row12.Item("taa331") = "1" Then
                    ' When Label41 is hidden, its text is set to the full amount, so the
                    ' difference printed below is zero. This writes to the form during printing,
                    ' and the new text remains after the job.
                    If Label41.Visible = False Then
                        Label41.Text = TextBox17.Text.Trim
                    End If
                    ' Label41's box, taa332 to taa335: taa332 width, taa333 height, taa334 y and
                    ' taa335 x.
                    taa331 = data_row12.Item("taa331")

                    taa332 = data_row12.Item("taa332")
                    taa333 = data_row12.Item("taa333")
                    taa334 = data_row12.Item("taa334")
                    taa335 = data_row12.Item("taa335")
                    font_name = data_row12.Item("taa336")
                    font_size = data_row12.Item("taa337")
                    '--------
                    extra_type = data_row12.Item("taa338")
                    extra_size = data_row12.Item("taa339")
                    extra_weight = data_row12.Item("taa340")
                    align_code = data_row12.Item("taa341") ' محاذاة الخط
                    Dim print_tax279 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center_tax279 As StringFormat = New StringFormat()

                    If align_code = "1" Then
                        center_tax279.Alignment = StringAlignment.Far
                    ElseIf align_code = 2 Then
                        center_tax279.Alignment = StringAlignment.Center
                    ElseIf align_code = 3 Then
                        center_tax279.Alignment = StringAlignment.Near
                    End If
                    ' Box for the difference, taa343 to taa346: taa343 width, taa344 height,
                    ' taa345 y and taa346 x.
                    taa342 = data_row12.Item("taa342")

                    taa343 = data_row12.Item("taa343")
                    taa344 = data_row12.Item("taa344")
                    taa345 = data_row12.Item("taa345")
                    taa346 = data_row12.Item("taa346")
                    font_name = data_row12.Item("taa347")
                    font_size = data_row12.Item("taa348")
                    '--------
                    extra_type = data_row12.Item("taa349")
                    extra_size = data_row12.Item("taa350")
                    extra_weight = data_row12.Item("taa351")
                    align_code = data_row12.Item("taa352") ' محاذاة الخط
                    Dim print_tax280 As System.Drawing.Font = New System.Drawing.Font(font_name, font_size, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim center_tax280 As StringFormat = New StringFormat()

                    If align_code = "1" Then
                        center_tax280.Alignment = StringAlignment.Far
                    ElseIf align_code = 2 Then
                        center_tax280.Alignment = StringAlignment.Center
                    ElseIf align_code = 3 Then
                        center_tax280.Alignment = StringAlignment.Near
                    End If

                    ' Once taa331 is "1", both values print with no further show flags of their
                    ' own.
                    e.Graphics.DrawString(Label41.Text.Trim, print_tax279, Brushes.Black, New RectangleF(taa335, taa334, taa332, taa333), center_tax279)

                    ' Example: TextBox17 "100" and Label41 "60" print 60 and 40.
                    Dim sub1 As Decimal = Val(TextBox17.Text.Trim) - Val(Label41.Text.Trim)

                    ' countn supplies the .NET numeric format string for the difference and is not
                    ' assigned in this method. Example: with "0.00", a difference of 40 prints as
                    ' 40.00.
                    e.Graphics.DrawString(sub1.ToString(countn), print_tax280, Brushes.Black, New RectangleF(taa346, taa345, taa343, taa344), center_tax280)
                End If

            End If
        Catch er As Exception

            ' Any error that no inner Try catches ends up here, after part of the page has been
            ' drawn. If HasMorePages was already set to True, the next page is still requested and
            ' this handler runs again. An error before that point ends the job with this partial
            ' page.
            MsgBox(er.Message, MsgBoxStyle.Exclamation, "DorroRio - A2679")
        End Try
    End Sub

End Class
