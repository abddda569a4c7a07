' Prints an invoice for Form251 by redrawing the form's current values at positions stored in a
' layout row of the drarador014 table. Each PrintPage call reloads the invoice into the controls,
' turns the TextBox17 amount into words, queries the layout row, and then draws in a fixed order:
' the header fields, one page-sized slice of DataGridView1 rows with a page caption, and the
' footer and payment fields. The slice bounds (from_row, to_row, row_voice), the page counter, the
' last-row index cr11 and the query objects are form-level fields that successive calls read and
' update, so a job prints correctly only when they are prepared before its first page. Setting
' HasMorePages decides whether the printing system calls the handler again. Fields wrapped in
' their own Try survive bad layout values, while a failure anywhere else abandons the rest of the
' page behind a message box.
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one printed page of the sales invoice. It is called again for each further page while
    ''' HasMorePages is True. Every position, size, font and on/off switch comes from a single row
    ''' of drarador014. Item rows come from DataGridView1 in slices. to_row and pageNum are carried
    ''' between calls, so each call continues where the previous page stopped.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' n receives each cell's Value converted to String. It is overwritten for every column of
        ' every row, and the column-1 and column-2 branches combine it with the neighbouring cell
        ' to build the item-name text.
        Dim n As String
        ' s1 and s2 hold the words for the whole and fractional parts of the amount. They are
        ' filled only when TextBox17 contains a dot; otherwise they keep their default values and
        ' are not drawn.
        Dim s1, s2 As String
        ' ds_M1 is the whole amount in words. It is rebuilt at the top of every page, before the
        ' layout row is known, and is drawn only later by the taa239 block near the footer.
        Dim ds_M1 As String
        ' name_fun is the text for the item-name box, chosen row by row from grid column 1, column
        ' 2 or both, depending on bas136 and close_lan.
        Dim name_fun As String
        ' crow is an absolute DataGridView1 row index, not a position on the page, so crow + 1
        ' gives the printed serial number on every page.
        Dim crow As Integer
        ' s1_row is the top edge, in millimetres, of the item row being drawn. It is reset to the
        ' layout's first-row top on every page and then grows as rows are drawn.
        Dim s1_row As Single
        ' t1 holds the item row height in millimetres. It is both the step between rows and the
        ' height of every item cell box.
        Dim t1 As Decimal
        ' f_Total is the footer total placed by the taa272 block, a Decimal built from two Val
        ' results.
        Dim f_Total As Decimal
        ' page_row ends up as the total page count shown after "of" in the page caption. It is
        ' recomputed from cr11 and row_voice on every page, so it stays the same across a job only
        ' while those stay unchanged.
        Dim page_row As Decimal
        ' kmn is the character index used while searching the amount text for its first dot.
        Dim kmn As Integer

        ' The whole handler runs inside this Try. An exception from the database, a layout value
        ' or a drawing call stops the page at the Catch at the end instead of leaving the handler.
        Try

            ' Each page first puts invoice_id1 into ToolStripTextBox1 and runs that box's Leave
            ' handler. Every control value drawn below is read only after that handler has run.
            ToolStripTextBox1.Text = invoice_id1
            Call ToolStripTextBox1_Leave(sender, e)
            ' The size argument "12" is text that is converted to a 12-point size. The font is
            ' created bold, with the size measured in points.
            Dim newFont As System.Drawing.Font = New System.Drawing.Font("Arial", "12", System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            ' StringFormat(0, 1) starts with no StringFormatFlags set, so text drawn with it wraps
            ' inside its box and is clipped at the box edges.
            Dim sf As StringFormat = New StringFormat(0, 1)

            Dim RetBtmDown As Single = "0"
            Dim Amount_to_write As String
            ' Lap_datagridveiw1 is called once per page, after the invoice is reloaded and ahead
            ' of both the amount text and the grid rows that are read later on this page.
            Call Lap_datagridveiw1()
            ' The amount spelled in words is read from TextBox17 only after Lap_datagridveiw1
            ' returns.
            Amount_to_write = TextBox17.Text.Trim
            ' Only "." counts as the decimal point here, whatever the current culture. An amount
            ' without one is spelled as a whole number with the currency name after it.
            If Amount_to_write.Contains(".") Then
                ' Len_1 is the full trimmed length, and it fixes how many characters follow the
                ' dot. In "125.5" it is 5, the dot sits at index 3, and 5 - 4 = 1 character
                ' remains for the fraction.
                Dim Len_1 As Integer = Amount_to_write.Length
                ' ff_point is the one-character text compared at each index of the scan.
                Const ff_point As String = "."

                ' stdes1 carries the fraction digits. It starts as the raw text after the dot and
                ' is rewritten in place before it is read as a number.
                Dim stdes1 As String

                ' Contains has already found a dot, so the scan stops at the first one and
                ' Substring never passes the end of the string. The large upper bound is never
                ' reached.
                For kmn = 0 To 10000000
                    ' Each pass compares the single character at index kmn, starting from 0, so
                    ' the dot nearest the start of the text is the one that splits the amount.
                    If Amount_to_write.Substring(kmn, 1) = ff_point Then
                        ' Digits left of the first dot are the whole part, and everything after it
                        ' is the fraction. For "125.5" that is "125" and "5".
                        Dim leftt1 As String = Amount_to_write.Substring(0, kmn)
                        ' The length argument counts every character after the dot. "125."
                        ' therefore yields an empty fraction, because Substring(4, 0) is allowed
                        ' at the very end of the string.
                        stdes1 = Amount_to_write.Substring(kmn + 1, Len_1 - (kmn + 1))

                        ' A two-digit fraction is taken as a number, which drops a leading zero:
                        ' "05" becomes "5". A single digit is read as tenths and padded with a
                        ' zero, so "5" becomes "50". A longer fraction is padded only when its
                        ' value is 9 or less and otherwise passes through unchanged, as does an
                        ' empty one ("125.").
                        If stdes1.Length = 2 Then
                            ' Val turns the two characters into a Double, and the result is stored
                            ' back as text. "50" stays "50", and "5a" becomes "5" because Val
                            ' stops at the letter.
                            stdes1 = Val(stdes1)
                        ElseIf stdes1 <> "" AndAlso stdes1 <= 9.0 Then
                            ' The comparison converts stdes1 to a Double. "005" is 5, so it
                            ' becomes "0050" and is later read as 50. A lone non-digit such as "a"
                            ' cannot convert, and the conversion error ends the page at the outer
                            ' Catch.
                            stdes1 = stdes1 + "0"
                        End If
                        ' Val stops at the first character it can't read, so a grouped whole part
                        ' like "1,250" is spelled as 1.
                        s1 = Get_String_A(Val(leftt1))

                        ' An empty fraction, as left by "125.", reaches Val as "", which gives 0,
                        ' so Get_String_A receives 0 for the fractional part.
                        s2 = Get_String_A(Val(stdes1))

                        ' The text is the whole-part words, the currency name from ComboBox3, the
                        ' Arabic "and", the fraction words, then bas511. For "125.5" this gives
                        ' the words for 125 and for 50 around the currency name.
                        ds_M1 = s1 + " " + ComboBox3.Text + " و " + s2 + " " + bas511

                        ' Exit For ends the scan at the first dot. Any second dot stays inside the
                        ' fraction text handled above.
                        Exit For

                    End If

                Next

            Else

                ' Without a dot, the whole trimmed text goes through Val to Get_String_A. "1250"
                ' gives the words for 1250, and anything after a non-numeric character is ignored.
                ds_M1 = Get_String_A(Val(TextBox17.Text.Trim))

                ' This branch appends only the currency name. bas511 is added in the dot branch
                ' alone, so "1250" and "1250.00" end differently: the second also carries the
                ' Arabic "and", the words for 0, and bas511.
                ds_M1 = ds_M1 + " " + ComboBox3.Text

            End If

            Dim g1 As Graphics = e.Graphics
            ' Fformat carries the right-to-left direction flag. Under that flag Near and Far swap
            ' sides, so Near means the right edge of a box.
            Dim Fformat As New StringFormat
            Fformat.FormatFlags = StringFormatFlags.DirectionRightToLeft
            ' fcenter centres text horizontally inside whatever box it is used with.
            Dim fcenter As New StringFormat
            fcenter.Alignment = StringAlignment.Center
            ' With the default left-to-right direction, Far puts text against the right edge of
            ' its box.
            Dim fleft As New StringFormat
            fleft.Alignment = StringAlignment.Far
            ' Page units are millimetres, so every X, Y, width and height in the layout row is
            ' read as millimetres. Font sizes stay in points because each Font is built with
            ' GraphicsUnit.Point. g1 is the same object as e.Graphics, so both names draw in these
            ' units.
            g1.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            Dim name1 As String
            Dim sup1 As Integer
            ' Both queries below select only layout rows whose taa02 equals this exact literal. A
            ' layout saved under a different caption is never found here.
            name1 = "فاتورة"
            sup1 = "1"
            ' The custom format's "/" is replaced by the current culture's date separator, so the
            ' printed date can differ from one machine to another.
            Dim taa01 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' hh is a 12-hour clock, and tt adds the culture's AM/PM designator. It prints nothing
            ' for a culture whose designator is empty.
            Dim taa02 As String = Format(DateTimePicker2.Value, "hh:mm tt")

            ' With temp1 equal to "d", the layout is chosen by taa164 = "1"; otherwise by taa04
            ' matching temp1. Both queries also require taa02 to equal the invoice caption in
            ' name1 and taa05 to match snnb3.
            If temp1 = "d" Then
                ' select * returns every taa column. Each block below reads its own columns by
                ' name, so a table that lacks one of the unguarded columns fails at that block's
                ' Item call.
                strsql12 = "select * from drarador014 where taa164 = @sup1 and taa02= @name1 and taa05= @snnb3 order by serial"
                ' data_adapter12, data_set12, strsql12 and kk12 are form-level fields that each
                ' page replaces. The layout is fetched from the database again for every page, so
                ' a layout edited between two pages takes effect partway through the job.
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' sup1 is an Integer set from "1", so this parameter is sent as the string "1".
                data_adapter12.SelectCommand.Parameters.AddWithValue("@sup1", CStr(sup1))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@name1", name1)
                ' If(snnb3, "") turns a Nothing string into an empty one before it becomes the
                ' parameter value. temp1 is treated the same way in the other query.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@snnb3", If(snnb3, ""))
                ' A fresh DataSet each page means the previous page's layout table is dropped
                ' rather than added to, so Tables(0) holds only this query's rows.
                data_set12 = New DataSet
                ' Fill opens the connection when it is closed and closes it again afterwards, so
                ' no explicit Open or Close is needed around the query.
                data_adapter12.Fill(data_set12)
                ' kk12 is the last row's index, or -1 when no layout row matches.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                ' This branch chooses the layout by taa04 instead, comparing it with temp1 as
                ' text. taa164 plays no part in this filter.
                strsql12 = "select * from drarador014 where taa04 = @temp1 and taa02= @name1 and taa05= @snnb3 order by serial"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@temp1", If(temp1, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@name1", name1)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@snnb3", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If

            ' With no matching layout row nothing is drawn, pageNum is not advanced and
            ' HasMorePages stays False. The job then ends after one blank page.
            If kk12 >= 0 Then
                ' Rows are ordered by serial, so when several layout rows match, the one with the
                ' highest serial is used.
                data_row12 = data_set12.Tables(0).Rows(kk12)

                '--- title
                Dim ds_tag06 As String = data_row12.Item("taa06")
                ' Header and footer field blocks all follow one pattern. First comes a switch, and
                ' only "1" draws. Then come width, height, top and left in millimetres, the font
                ' family and point size, three more settings, and the alignment code. The title
                ' also has its own text, in taa07, right after the switch.
                Dim ds_txt06 As String = data_row12.Item("taa07")
                ' L, W, Y and X stay strings here and are converted to Single only when the
                ' RectangleF is built. A NULL in any of these columns fails already at the
                ' assignment, because DBNull does not convert to String.
                Dim ds_L06 As String = data_row12.Item("taa08")
                Dim ds_W06 As String = data_row12.Item("taa09")
                Dim ds_Y06 As String = data_row12.Item("taa10")
                Dim ds_X06 As String = data_row12.Item("taa11")
                Dim ds_R06 As String = data_row12.Item("taa12")
                Dim ds_C06 As String = data_row12.Item("taa13")
                Dim ds_pos_tag06 As String = data_row12.Item("taa14")
                Dim ds_size06 As String = data_row12.Item("taa15")
                Dim ds_pos06 As String = data_row12.Item("taa16")
                Dim ds_align06 As String = data_row12.Item("taa17")

                ' Layout values arrive as strings and are converted implicitly with the current
                ' culture. A size like "10.5" therefore needs that culture's decimal separator.
                ' Every field font is bold.
                Dim newFont06 As System.Drawing.Font = New System.Drawing.Font(ds_R06, ds_C06, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                ' A default StringFormat puts text at the top-left corner of the box (Near, Near),
                ' wraps long text at word breaks, and clips whatever does not fit inside the box.
                Dim sf06 As New StringFormat()
                ' Alignment "1" is Far, 2 is Center and 3 is Near; any other value keeps the
                ' default, Near. The comparisons with 2 and 3 convert the string to a number, so
                ' the column must hold a numeric value whenever it isn't "1".
                If ds_align06 = "1" Then
                    ' Far is the right edge here, because sf06 keeps the left-to-right direction
                    ' whatever script the title text uses.
                    sf06.Alignment = StringAlignment.Far
                ElseIf ds_align06 = 2 Then
                    sf06.Alignment = StringAlignment.Center
                ElseIf ds_align06 = 3 Then
                    sf06.Alignment = StringAlignment.Near
                End If
                ' With X 60, Y 10, L 90 and W 12, the title box spans 60 to 150 mm across and 10
                ' to 22 mm down, and centred text lands around 105 mm.
                If ds_tag06 = "1" Then
                    ' L is passed as the box width and W as its height, because RectangleF takes
                    ' x, y, width and height in that order.
                    g1.DrawString(ds_txt06, newFont06, Brushes.Black, New RectangleF(ds_X06, ds_Y06, ds_L06, ds_W06), sf06)
                End If

                '--- invoice number
                Dim ds_tag18 As String = data_row12.Item("taa18")
                ' Columns taa18–taa28 place the invoice number, drawn from now_number_bill.
                Dim ds_L18 As String = data_row12.Item("taa19")
                Dim ds_W18 As String = data_row12.Item("taa20")
                Dim ds_Y18 As String = data_row12.Item("taa21")
                Dim ds_X18 As String = data_row12.Item("taa22")
                Dim ds_R18 As String = data_row12.Item("taa23")
                Dim ds_C18 As String = data_row12.Item("taa24")
                Dim ds_pos_tag18 As String = data_row12.Item("taa25")
                Dim ds_size18 As String = data_row12.Item("taa26")
                Dim ds_pos18 As String = data_row12.Item("taa27")
                Dim ds_align18 As String = data_row12.Item("taa28")

                ' The point size in ds_C18 must convert to a positive number. "0" or a negative
                ' size makes the Font constructor throw, and because this block has no Try of its
                ' own, the rest of the page is abandoned.
                Dim newFont18 As System.Drawing.Font = New System.Drawing.Font(ds_R18, ds_C18, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf18 As New StringFormat()
                ' "1" is tested as text first, so that value never reaches the numeric
                ' comparisons, which would otherwise convert the string.
                If ds_align18 = "1" Then
                    sf18.Alignment = StringAlignment.Far
                ElseIf ds_align18 = 2 Then
                    sf18.Alignment = StringAlignment.Center
                ElseIf ds_align18 = 3 Then
                    sf18.Alignment = StringAlignment.Near
                End If
                ' now_number_bill is a form-level value. It is drawn as it stands, without
                ' trimming, on every page of the job.
                If ds_tag18 = "1" Then
                    g1.DrawString(now_number_bill, newFont18, Brushes.Black, New RectangleF(ds_X18, ds_Y18, ds_L18, ds_W18), sf18)
                End If

                '--- customer name
                Dim ds_tag29 As String = data_row12.Item("taa29")
                ' Columns taa29–taa39 place the customer name. close_lan "1" or "3" takes
                ' TextBox2, "2" takes TextBox20, and any other value leaves this box empty.
                Dim ds_L29 As String = data_row12.Item("taa30")
                Dim ds_W29 As String = data_row12.Item("taa31")
                Dim ds_Y29 As String = data_row12.Item("taa32")
                Dim ds_X29 As String = data_row12.Item("taa33")
                Dim ds_R29 As String = data_row12.Item("taa34")
                Dim ds_C29 As String = data_row12.Item("taa35")
                Dim ds_pos_tag29 As String = data_row12.Item("taa36")
                Dim ds_size29 As String = data_row12.Item("taa37")
                Dim ds_pos29 As String = data_row12.Item("taa38")
                Dim ds_align29 As String = data_row12.Item("taa39")

                ' Like every field font, newFont29 is created even when the switch is off. A bad
                ' size in a switched-off block therefore still aborts the page.
                Dim newFont29 As System.Drawing.Font = New System.Drawing.Font(ds_R29, ds_C29, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf29 As New StringFormat()
                If ds_align29 = "1" Then
                    sf29.Alignment = StringAlignment.Far
                ElseIf ds_align29 = 2 Then
                    sf29.Alignment = StringAlignment.Center
                ElseIf ds_align29 = 3 Then
                    sf29.Alignment = StringAlignment.Near
                End If
                ' The switch is tested before the language. With taa29 off, neither TextBox2 nor
                ' TextBox20 is drawn, whatever close_lan holds.
                If ds_tag29 = "1" Then
                    ' Or evaluates both comparisons. Either "1" or "3" selects TextBox2, trimmed
                    ' of surrounding spaces.
                    If close_lan = "1" Or close_lan = "3" Then
                        g1.DrawString(TextBox2.Text.Trim, newFont29, Brushes.Black, New RectangleF(ds_X29, ds_Y29, ds_L29, ds_W29), sf29)
                    ElseIf close_lan = "2" Then
                        ' close_lan "2" selects TextBox20 instead, in the same box and with the
                        ' same font and alignment.
                        g1.DrawString(TextBox20.Text.Trim, newFont29, Brushes.Black, New RectangleF(ds_X29, ds_Y29, ds_L29, ds_W29), sf29)
                    End If
                End If

                '---
                Dim ds_tag40 As String = data_row12.Item("taa40")
                ' Columns taa40–taa50 place the text of TextBox3.
                Dim ds_L40 As String = data_row12.Item("taa41")
                Dim ds_W40 As String = data_row12.Item("taa42")
                Dim ds_Y40 As String = data_row12.Item("taa43")
                Dim ds_X40 As String = data_row12.Item("taa44")
                Dim ds_R40 As String = data_row12.Item("taa45")
                Dim ds_C40 As String = data_row12.Item("taa46")
                Dim ds_pos_tag40 As String = data_row12.Item("taa47")
                Dim ds_size40 As String = data_row12.Item("taa48")
                Dim ds_pos40 As String = data_row12.Item("taa49")
                Dim ds_align40 As String = data_row12.Item("taa50")

                ' The family name comes from taa45 and the point size from taa46. An unknown
                ' family name does not throw; GDI+ substitutes a default family instead.
                Dim newFont40 As System.Drawing.Font = New System.Drawing.Font(ds_R40, ds_C40, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf40 As New StringFormat()
                If ds_align40 = "1" Then
                    sf40.Alignment = StringAlignment.Far
                ElseIf ds_align40 = 2 Then
                    sf40.Alignment = StringAlignment.Center
                ElseIf ds_align40 = 3 Then
                    sf40.Alignment = StringAlignment.Near
                End If
                ' TextBox3 is trimmed, so leading and trailing spaces do not shift the text inside
                ' its box.
                If ds_tag40 = "1" Then
                    g1.DrawString(TextBox3.Text.Trim, newFont40, Brushes.Black, New RectangleF(ds_X40, ds_Y40, ds_L40, ds_W40), sf40)
                End If

                '---
                Try
                    ' Columns taa417–taa427 place TextBox15. If the layout table lacks these
                    ' columns or a value won't convert, the empty Catch skips just this field and
                    ' the page goes on. The blocks without their own Try have no such guard, and a
                    ' failure there ends the page at the outer Catch.
                    Dim ds_tag417 As String = data_row12.Item("taa417")
                    ' When one Item call in this Try fails, control jumps straight to the Catch,
                    ' so later columns of the same field are not read.
                    Dim ds_L417 As String = data_row12.Item("taa418")
                    Dim ds_W417 As String = data_row12.Item("taa419")
                    Dim ds_Y417 As String = data_row12.Item("taa420")
                    Dim ds_X417 As String = data_row12.Item("taa421")
                    Dim ds_R417 As String = data_row12.Item("taa422")
                    Dim ds_C417 As String = data_row12.Item("taa423")
                    Dim ds_pos_tag417 As String = data_row12.Item("taa424")
                    Dim ds_size417 As String = data_row12.Item("taa425")
                    Dim ds_pos417 As String = data_row12.Item("taa426")
                    Dim ds_align417 As String = data_row12.Item("taa427")

                    Dim newFont417 As System.Drawing.Font = New System.Drawing.Font(ds_R417, ds_C417, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim sf417 As New StringFormat()

                    If ds_align417 = "1" Then
                        sf417.Alignment = StringAlignment.Far
                    ElseIf ds_align417 = 2 Then
                        sf417.Alignment = StringAlignment.Center
                    ElseIf ds_align417 = 3 Then
                        sf417.Alignment = StringAlignment.Near
                    End If

                    If ds_tag417 = "1" Then
                        g1.DrawString(TextBox15.Text.Trim, newFont417, Brushes.Black, New RectangleF(ds_X417, ds_Y417, ds_L417, ds_W417), sf417)
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' Columns taa701–taa711 place TextBox28, guarded the same way.
                    Dim ds_tag701 As String = data_row12.Item("taa701")
                    ' The TextBox28 field uses columns from the 700 range, stored well after the
                    ' other header fields but read and drawn in this position.
                    Dim ds_L701 As String = data_row12.Item("taa702")
                    Dim ds_W701 As String = data_row12.Item("taa703")
                    Dim ds_Y701 As String = data_row12.Item("taa704")
                    Dim ds_X701 As String = data_row12.Item("taa705")
                    Dim ds_R701 As String = data_row12.Item("taa706")
                    Dim ds_C701 As String = data_row12.Item("taa707")
                    Dim ds_pos_tag701 As String = data_row12.Item("taa708")
                    Dim ds_size701 As String = data_row12.Item("taa709")
                    Dim ds_pos701 As String = data_row12.Item("taa710")
                    Dim ds_align701 As String = data_row12.Item("taa711")

                    Dim newFont701 As System.Drawing.Font = New System.Drawing.Font(ds_R701, ds_C701, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim sf701 As New StringFormat()

                    If ds_align701 = "1" Then
                        sf701.Alignment = StringAlignment.Far
                    ElseIf ds_align701 = 2 Then
                        sf701.Alignment = StringAlignment.Center
                    ElseIf ds_align701 = 3 Then
                        sf701.Alignment = StringAlignment.Near
                    End If

                    ' Only "1" draws. TextBox28's text is trimmed first, the same as TextBox15
                    ' above.
                    If ds_tag701 = "1" Then
                        g1.DrawString(TextBox28.Text.Trim, newFont701, Brushes.Black, New RectangleF(ds_X701, ds_Y701, ds_L701, ds_W701), sf701)
                    End If
                Catch ex As Exception

                End Try

                Dim qty_no As Integer
                Dim qty_no1, qty_no2, qty_no3, qty_no4 As Integer
                Try
                    ' Val turns a missing or non-numeric image switch into 0, which draws no
                    ' image. The picture goes at left taa748 and top taa747, with width taa745 and
                    ' height taa746. All four are whole millimetres because the variables are
                    ' Integer.
                    qty_no = Val(data_row12.Item("taa744"))
                    ' Each Item value is converted to Integer with rounding: "12.6" becomes 13,
                    ' and "12.5" becomes 12 under round-half-to-even. A NULL or non-numeric size
                    ' throws here and is absorbed by this Catch, so the image is skipped.
                    qty_no1 = data_row12.Item("taa745")
                    qty_no2 = data_row12.Item("taa746")
                    qty_no3 = data_row12.Item("taa747")
                    qty_no4 = data_row12.Item("taa748")

                    ' Only the exact value 1 draws. Any other number leaves the image off.
                    If qty_no = 1 Then
                        ' DrawImage takes x, y, width and height, hence the order qty_no4,
                        ' qty_no3, qty_no1, qty_no2. An empty PictureBox7 makes DrawImage throw,
                        ' and the empty Catch then skips the image.
                        g1.DrawImage(PictureBox7.Image, qty_no4, qty_no3, qty_no1, qty_no2)
                    End If

                Catch ex As Exception

                End Try

                Try
                    ' Columns taa437–taa447 are guarded like the fields above. close_lan "1" or
                    ' "3" prints ComboBox19, and "2" prints ComboBox20.
                    Dim ds_tag437 As String = data_row12.Item("taa437")
                    Dim ds_L437 As String = data_row12.Item("taa438")
                    Dim ds_W437 As String = data_row12.Item("taa439")
                    Dim ds_Y437 As String = data_row12.Item("taa440")
                    Dim ds_X437 As String = data_row12.Item("taa441")
                    Dim ds_R437 As String = data_row12.Item("taa442")
                    Dim ds_C437 As String = data_row12.Item("taa443")
                    Dim ds_pos_tag437 As String = data_row12.Item("taa444")
                    Dim ds_size437 As String = data_row12.Item("taa445")
                    Dim ds_pos437 As String = data_row12.Item("taa446")
                    Dim ds_align437 As String = data_row12.Item("taa447")

                    Dim newFont437 As System.Drawing.Font = New System.Drawing.Font(ds_R437, ds_C437, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim sf437 As New StringFormat()

                    If ds_align437 = "1" Then
                        sf437.Alignment = StringAlignment.Far
                    ElseIf ds_align437 = 2 Then
                        sf437.Alignment = StringAlignment.Center
                    ElseIf ds_align437 = 3 Then
                        sf437.Alignment = StringAlignment.Near
                    End If

                    ' ds_txt437 starts as Nothing and gets a value only when close_lan is "1", "2"
                    ' or "3".
                    Dim ds_txt437 As String
                    If ds_tag437 = "1" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ds_txt437 = ComboBox19.Text.Trim
                        ElseIf close_lan = "2" Then
                            ds_txt437 = ComboBox20.Text.Trim
                        End If
                        ' The draw follows the language choice inside the switch check, so one box
                        ' and one font serve both combo boxes.
                        g1.DrawString(ds_txt437, newFont437, Brushes.Black, New RectangleF(ds_X437, ds_Y437, ds_L437, ds_W437), sf437)
                    End If
                Catch ex As Exception

                End Try

                '---
                Dim ds_tag51 As String = data_row12.Item("taa51")
                ' Columns taa51–taa61 place Label48.
                Dim ds_L51 As String = data_row12.Item("taa52")
                Dim ds_W51 As String = data_row12.Item("taa53")
                Dim ds_Y51 As String = data_row12.Item("taa54")
                Dim ds_X51 As String = data_row12.Item("taa55")
                Dim ds_R51 As String = data_row12.Item("taa56")
                Dim ds_C51 As String = data_row12.Item("taa57")
                Dim ds_pos_tag51 As String = data_row12.Item("taa58")
                Dim ds_size51 As String = data_row12.Item("taa59")
                Dim ds_pos51 As String = data_row12.Item("taa60")
                Dim ds_align51 As String = data_row12.Item("taa61")

                ' The Label48 block has no inner Try, so a failure in its layout values ends the
                ' page at the outer Catch.
                Dim newFont51 As System.Drawing.Font = New System.Drawing.Font(ds_R51, ds_C51, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf51 As New StringFormat()
                If ds_align51 = "1" Then
                    sf51.Alignment = StringAlignment.Far
                ElseIf ds_align51 = 2 Then
                    sf51.Alignment = StringAlignment.Center
                ElseIf ds_align51 = 3 Then
                    sf51.Alignment = StringAlignment.Near
                End If
                ' Label48.Text is drawn untrimmed, so any spaces in the label's text take up room
                ' inside the box.
                If ds_tag51 = "1" Then
                    g1.DrawString(Label48.Text, newFont51, Brushes.Black, New RectangleF(ds_X51, ds_Y51, ds_L51, ds_W51), sf51)
                End If

                '---------
                Dim ds_tag62 As String = data_row12.Item("taa62")
                ' Columns taa62–taa72 place ComboBox1.
                Dim ds_L62 As String = data_row12.Item("taa63")
                Dim ds_W62 As String = data_row12.Item("taa64")
                Dim ds_Y62 As String = data_row12.Item("taa65")
                Dim ds_X62 As String = data_row12.Item("taa66")
                Dim ds_R62 As String = data_row12.Item("taa67")
                Dim ds_C62 As String = data_row12.Item("taa68")
                Dim ds_pos_tag62 As String = data_row12.Item("taa69")
                Dim ds_size62 As String = data_row12.Item("taa70")
                Dim ds_pos62 As String = data_row12.Item("taa71")
                Dim ds_align62 As String = data_row12.Item("taa72")

                Dim newFont62 As System.Drawing.Font = New System.Drawing.Font(ds_R62, ds_C62, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf62 As New StringFormat()
                If ds_align62 = "1" Then
                    sf62.Alignment = StringAlignment.Far
                ElseIf ds_align62 = 2 Then
                    sf62.Alignment = StringAlignment.Center
                ElseIf ds_align62 = 3 Then
                    sf62.Alignment = StringAlignment.Near
                End If
                ' ComboBox1's displayed text is drawn as it stands, without trimming.
                If ds_tag62 = "1" Then
                    g1.DrawString(ComboBox1.Text, newFont62, Brushes.Black, New RectangleF(ds_X62, ds_Y62, ds_L62, ds_W62), sf62)
                End If

                '----- date
                Dim ds_tag73 As String = data_row12.Item("taa73")
                ' Columns taa73–taa83 place the date from DateTimePicker1, formatted above.
                Dim ds_L73 As String = data_row12.Item("taa74")
                Dim ds_W73 As String = data_row12.Item("taa75")
                Dim ds_Y73 As String = data_row12.Item("taa76")
                Dim ds_X73 As String = data_row12.Item("taa77")
                Dim ds_R73 As String = data_row12.Item("taa78")
                Dim ds_C73 As String = data_row12.Item("taa79")
                Dim ds_pos_tag73 As String = data_row12.Item("taa80")
                Dim ds_size73 As String = data_row12.Item("taa81")
                Dim ds_pos73 As String = data_row12.Item("taa82")
                Dim ds_align73 As String = data_row12.Item("taa83")

                Dim newFont73 As System.Drawing.Font = New System.Drawing.Font(ds_R73, ds_C73, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf73 As New StringFormat()
                If ds_align73 = "1" Then
                    sf73.Alignment = StringAlignment.Far
                ElseIf ds_align73 = 2 Then
                    sf73.Alignment = StringAlignment.Center
                ElseIf ds_align73 = 3 Then
                    sf73.Alignment = StringAlignment.Near
                End If
                ' taa01 was formatted before the layout query, from DateTimePicker1's value at
                ' that moment. The four-digit year, month and day are each zero-padded to their
                ' width.
                If ds_tag73 = "1" Then
                    g1.DrawString(taa01, newFont73, Brushes.Black, New RectangleF(ds_X73, ds_Y73, ds_L73, ds_W73), sf73)
                End If

                '----------------------------------------
                Dim ds_tag468 As String = data_row12.Item("taa468")
                ' Columns taa468–taa478 place ToolStripComboBox2.
                Dim ds_L468 As String = data_row12.Item("taa469")
                Dim ds_W468 As String = data_row12.Item("taa470")
                Dim ds_Y468 As String = data_row12.Item("taa471")
                Dim ds_X468 As String = data_row12.Item("taa472")
                Dim ds_R468 As String = data_row12.Item("taa473")
                Dim ds_C468 As String = data_row12.Item("taa474")
                Dim ds_pos_tag468 As String = data_row12.Item("taa475")
                Dim ds_size468 As String = data_row12.Item("taa476")
                Dim ds_pos468 As String = data_row12.Item("taa477")
                Dim ds_align468 As String = data_row12.Item("taa478")

                Dim newFont468 As System.Drawing.Font = New System.Drawing.Font(ds_R468, ds_C468, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf468 As New StringFormat()

                If ds_align468 = "1" Then
                    sf468.Alignment = StringAlignment.Far
                ElseIf ds_align468 = 2 Then
                    sf468.Alignment = StringAlignment.Center
                ElseIf ds_align468 = 3 Then
                    sf468.Alignment = StringAlignment.Near
                End If

                ' ToolStripComboBox2's text is trimmed before drawing.
                If ds_tag468 = "1" Then
                    g1.DrawString(ToolStripComboBox2.Text.Trim, newFont468, Brushes.Black, New RectangleF(ds_X468, ds_Y468, ds_L468, ds_W468), sf468)
                End If

                '----- time
                Dim ds_tag84 As String = data_row12.Item("taa84")
                ' Columns taa84–taa94 place the time from DateTimePicker2, formatted above.
                Dim ds_L84 As String = data_row12.Item("taa85")
                Dim ds_W84 As String = data_row12.Item("taa86")
                Dim ds_Y84 As String = data_row12.Item("taa87")
                Dim ds_X84 As String = data_row12.Item("taa88")
                Dim ds_R84 As String = data_row12.Item("taa89")
                Dim ds_C84 As String = data_row12.Item("taa90")
                Dim ds_pos_tag84 As String = data_row12.Item("taa91")
                Dim ds_size84 As String = data_row12.Item("taa92")
                Dim ds_pos84 As String = data_row12.Item("taa93")
                Dim ds_align84 As String = data_row12.Item("taa94")

                Dim newFont84 As System.Drawing.Font = New System.Drawing.Font(ds_R84, ds_C84, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf84 As New StringFormat()
                If ds_align84 = "1" Then
                    sf84.Alignment = StringAlignment.Far
                ElseIf ds_align84 = 2 Then
                    sf84.Alignment = StringAlignment.Center
                ElseIf ds_align84 = 3 Then
                    sf84.Alignment = StringAlignment.Near
                End If
                ' The local taa02 holds the formatted time. It only shares its name with the taa02
                ' column that the queries compare with the invoice caption.
                If ds_tag84 = "1" Then
                    g1.DrawString(taa02, newFont84, Brushes.Black, New RectangleF(ds_X84, ds_Y84, ds_L84, ds_W84), sf84)
                End If

                '-----
                Dim ds_tag480 As String = data_row12.Item("taa480")
                ' Columns taa480–taa490 place TextBox31.
                Dim ds_L480 As String = data_row12.Item("taa481")
                Dim ds_W480 As String = data_row12.Item("taa482")
                Dim ds_Y480 As String = data_row12.Item("taa483")
                Dim ds_X480 As String = data_row12.Item("taa484")
                Dim ds_R480 As String = data_row12.Item("taa485")
                Dim ds_C480 As String = data_row12.Item("taa486")
                Dim ds_pos_tag480 As String = data_row12.Item("taa487")
                Dim ds_size480 As String = data_row12.Item("taa488")
                Dim ds_pos480 As String = data_row12.Item("taa489")
                Dim ds_align480 As String = data_row12.Item("taa490")

                Dim newFont480 As System.Drawing.Font = New System.Drawing.Font(ds_R480, ds_C480, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf480 As New StringFormat()

                If ds_align480 = "1" Then
                    sf480.Alignment = StringAlignment.Far
                ElseIf ds_align480 = 2 Then
                    sf480.Alignment = StringAlignment.Center
                ElseIf ds_align480 = 3 Then
                    sf480.Alignment = StringAlignment.Near
                End If
                ' TextBox31 is trimmed. An empty box draws nothing visible, but its layout values
                ' must still convert, or the outer Catch ends the page.
                If ds_tag480 = "1" Then
                    g1.DrawString(TextBox31.Text.Trim, newFont480, Brushes.Black, New RectangleF(ds_X480, ds_Y480, ds_L480, ds_W480), sf480)
                End If

                '----------
                Dim ds_tag491 As String = data_row12.Item("taa491")
                ' Columns taa491–taa501 place TextBox19.
                Dim ds_L491 As String = data_row12.Item("taa492")
                Dim ds_W491 As String = data_row12.Item("taa493")
                Dim ds_Y491 As String = data_row12.Item("taa494")
                Dim ds_X491 As String = data_row12.Item("taa495")
                Dim ds_R491 As String = data_row12.Item("taa496")
                Dim ds_C491 As String = data_row12.Item("taa497")
                Dim ds_pos_tag491 As String = data_row12.Item("taa498")
                Dim ds_size491 As String = data_row12.Item("taa499")
                Dim ds_pos491 As String = data_row12.Item("taa500")
                Dim ds_align491 As String = data_row12.Item("taa501")

                Dim newFont491 As System.Drawing.Font = New System.Drawing.Font(ds_R491, ds_C491, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf491 As New StringFormat()

                If ds_align491 = "1" Then
                    sf491.Alignment = StringAlignment.Far
                ElseIf ds_align491 = 2 Then
                    sf491.Alignment = StringAlignment.Center
                ElseIf ds_align491 = 3 Then
                    sf491.Alignment = StringAlignment.Near
                End If
                ' With alignment code 2, TextBox19 is centred in a box L millimetres wide. With X
                ' 120 and L 60, its centre sits at 150 mm.
                If ds_tag491 = "1" Then
                    g1.DrawString(TextBox19.Text.Trim, newFont491, Brushes.Black, New RectangleF(ds_X491, ds_Y491, ds_L491, ds_W491), sf491)
                End If

                '--------
                Dim ds_tag502 As String = data_row12.Item("taa502")
                ' Columns taa502–taa512 place TextBox32.
                Dim ds_L502 As String = data_row12.Item("taa503")
                Dim ds_W502 As String = data_row12.Item("taa504")
                Dim ds_Y502 As String = data_row12.Item("taa505")
                Dim ds_X502 As String = data_row12.Item("taa506")
                Dim ds_R502 As String = data_row12.Item("taa507")
                Dim ds_C502 As String = data_row12.Item("taa508")
                Dim ds_pos_tag502 As String = data_row12.Item("taa509")
                Dim ds_size502 As String = data_row12.Item("taa510")
                Dim ds_pos502 As String = data_row12.Item("taa511")
                Dim ds_align502 As String = data_row12.Item("taa512")
                Dim newFont502 As System.Drawing.Font = New System.Drawing.Font(ds_R502, ds_C502, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf502 As New StringFormat()
                If ds_align502 = "1" Then
                    sf502.Alignment = StringAlignment.Far
                ElseIf ds_align502 = 2 Then
                    sf502.Alignment = StringAlignment.Center
                ElseIf ds_align502 = 3 Then
                    sf502.Alignment = StringAlignment.Near
                End If
                ' With alignment code "1", TextBox32's right end meets X + L. X 20 and L 40 put it
                ' flush against 60 mm.
                If ds_tag502 = "1" Then
                    g1.DrawString(TextBox32.Text.Trim, newFont502, Brushes.Black, New RectangleF(ds_X502, ds_Y502, ds_L502, ds_W502), sf502)
                End If

                '----------
                Dim ds_tag513 As String = data_row12.Item("taa513")
                ' Columns taa513–taa523 place Label78.
                Dim ds_L513 As String = data_row12.Item("taa514")
                Dim ds_W513 As String = data_row12.Item("taa515")
                Dim ds_Y513 As String = data_row12.Item("taa516")
                Dim ds_X513 As String = data_row12.Item("taa517")
                Dim ds_R513 As String = data_row12.Item("taa518")
                Dim ds_C513 As String = data_row12.Item("taa519")
                Dim ds_pos_tag513 As String = data_row12.Item("taa520")
                Dim ds_size513 As String = data_row12.Item("taa521")
                Dim ds_pos513 As String = data_row12.Item("taa522")
                Dim ds_align513 As String = data_row12.Item("taa523")

                Dim newFont513 As System.Drawing.Font = New System.Drawing.Font(ds_R513, ds_C513, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf513 As New StringFormat()

                If ds_align513 = "1" Then
                    sf513.Alignment = StringAlignment.Far
                ElseIf ds_align513 = 2 Then
                    sf513.Alignment = StringAlignment.Center
                ElseIf ds_align513 = 3 Then
                    sf513.Alignment = StringAlignment.Near
                End If

                ' Label78 is drawn without Trim, like the other labels on this page.
                If ds_tag513 = "1" Then
                    g1.DrawString(Label78.Text, newFont513, Brushes.Black, New RectangleF(ds_X513, ds_Y513, ds_L513, ds_W513), sf513)
                End If

                '-------------
                Dim ds_tag524 As String = data_row12.Item("taa524")
                ' Columns taa524–taa534 place Label84.
                Dim ds_L524 As String = data_row12.Item("taa525")
                Dim ds_W524 As String = data_row12.Item("taa526")
                Dim ds_Y524 As String = data_row12.Item("taa527")
                Dim ds_X524 As String = data_row12.Item("taa528")
                Dim ds_R524 As String = data_row12.Item("taa529")
                Dim ds_C524 As String = data_row12.Item("taa530")
                Dim ds_pos_tag524 As String = data_row12.Item("taa531")
                Dim ds_size524 As String = data_row12.Item("taa532")
                Dim ds_pos524 As String = data_row12.Item("taa533")
                Dim ds_align524 As String = data_row12.Item("taa534")

                Dim newFont524 As System.Drawing.Font = New System.Drawing.Font(ds_R524, ds_C524, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf524 As New StringFormat()

                If ds_align524 = "1" Then
                    sf524.Alignment = StringAlignment.Far
                ElseIf ds_align524 = 2 Then
                    sf524.Alignment = StringAlignment.Center
                ElseIf ds_align524 = 3 Then
                    sf524.Alignment = StringAlignment.Near
                End If

                ' If Label84's text needs more than W millimetres of height, the part below the
                ' bottom edge of the box is clipped.
                If ds_tag524 = "1" Then
                    g1.DrawString(Label84.Text, newFont524, Brushes.Black, New RectangleF(ds_X524, ds_Y524, ds_L524, ds_W524), sf524)
                End If

                '-----
                Dim ds_tag535 As String = data_row12.Item("taa535")
                ' Columns taa535–taa545 place TextBox33.
                Dim ds_L535 As String = data_row12.Item("taa536")
                Dim ds_W535 As String = data_row12.Item("taa537")
                Dim ds_Y535 As String = data_row12.Item("taa538")
                Dim ds_X535 As String = data_row12.Item("taa539")
                Dim ds_R535 As String = data_row12.Item("taa540")
                Dim ds_C535 As String = data_row12.Item("taa541")
                Dim ds_pos_tag535 As String = data_row12.Item("taa542")
                Dim ds_size535 As String = data_row12.Item("taa543")
                Dim ds_pos535 As String = data_row12.Item("taa544")
                Dim ds_align535 As String = data_row12.Item("taa545")

                Dim newFont535 As System.Drawing.Font = New System.Drawing.Font(ds_R535, ds_C535, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf535 As New StringFormat()
                If ds_align535 = "1" Then
                    sf535.Alignment = StringAlignment.Far
                ElseIf ds_align535 = 2 Then
                    sf535.Alignment = StringAlignment.Center
                ElseIf ds_align535 = 3 Then
                    sf535.Alignment = StringAlignment.Near
                End If
                ' A long TextBox33 value wraps onto further lines within width L, so a narrow box
                ' needs a W tall enough for those lines to show.
                If ds_tag535 = "1" Then
                    g1.DrawString(TextBox33.Text.Trim, newFont535, Brushes.Black, New RectangleF(ds_X535, ds_Y535, ds_L535, ds_W535), sf535)
                End If

                '-----------------
                Dim ds_tag546 As String = data_row12.Item("taa546")
                ' Columns taa546–taa556 place TextBox34.
                Dim ds_L546 As String = data_row12.Item("taa547")
                Dim ds_W546 As String = data_row12.Item("taa548")
                Dim ds_Y546 As String = data_row12.Item("taa549")
                Dim ds_X546 As String = data_row12.Item("taa550")
                Dim ds_R546 As String = data_row12.Item("taa551")
                Dim ds_C546 As String = data_row12.Item("taa552")
                Dim ds_pos_tag546 As String = data_row12.Item("taa553")
                Dim ds_size546 As String = data_row12.Item("taa554")
                Dim ds_pos546 As String = data_row12.Item("taa555")
                Dim ds_align546 As String = data_row12.Item("taa556")

                Dim newFont546 As System.Drawing.Font = New System.Drawing.Font(ds_R546, ds_C546, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf546 As New StringFormat()
                If ds_align546 = "1" Then
                    sf546.Alignment = StringAlignment.Far
                ElseIf ds_align546 = 2 Then
                    sf546.Alignment = StringAlignment.Center
                ElseIf ds_align546 = 3 Then
                    sf546.Alignment = StringAlignment.Near
                End If
                ' Every field is drawn with Brushes.Black. The layout row controls position, font
                ' and alignment, but never colour.
                If ds_tag546 = "1" Then
                    g1.DrawString(TextBox34.Text.Trim, newFont546, Brushes.Black, New RectangleF(ds_X546, ds_Y546, ds_L546, ds_W546), sf546)
                End If

                '-----------
                Dim ds_tag557 As String = data_row12.Item("taa557")
                ' Columns taa557–taa567 place TextBox36.
                Dim ds_L557 As String = data_row12.Item("taa558")
                Dim ds_W557 As String = data_row12.Item("taa559")
                Dim ds_Y557 As String = data_row12.Item("taa560")
                Dim ds_X557 As String = data_row12.Item("taa561")
                Dim ds_R557 As String = data_row12.Item("taa562")
                Dim ds_C557 As String = data_row12.Item("taa563")
                Dim ds_pos_tag557 As String = data_row12.Item("taa564")
                Dim ds_size557 As String = data_row12.Item("taa565")
                Dim ds_pos557 As String = data_row12.Item("taa566")
                Dim ds_align557 As String = data_row12.Item("taa567")

                Dim newFont557 As System.Drawing.Font = New System.Drawing.Font(ds_R557, ds_C557, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf557 As New StringFormat()
                If ds_align557 = "1" Then
                    sf557.Alignment = StringAlignment.Far
                ElseIf ds_align557 = 2 Then
                    sf557.Alignment = StringAlignment.Center
                ElseIf ds_align557 = 3 Then
                    sf557.Alignment = StringAlignment.Near
                End If
                ' Header boxes are placed at X and Y with no offset, unlike the item cells further
                ' down, which are shifted 3 mm left.
                If ds_tag557 = "1" Then
                    g1.DrawString(TextBox36.Text.Trim, newFont557, Brushes.Black, New RectangleF(ds_X557, ds_Y557, ds_L557, ds_W557), sf557)
                End If

                '-------------
                Dim ds_tag568 As String = data_row12.Item("taa568")
                ' Columns taa568–taa578 place TextBox35.
                Dim ds_L568 As String = data_row12.Item("taa569")
                Dim ds_W568 As String = data_row12.Item("taa570")
                Dim ds_Y568 As String = data_row12.Item("taa571")
                Dim ds_X568 As String = data_row12.Item("taa572")
                Dim ds_R568 As String = data_row12.Item("taa573")
                Dim ds_C568 As String = data_row12.Item("taa574")
                Dim ds_pos_tag568 As String = data_row12.Item("taa575")
                Dim ds_size568 As String = data_row12.Item("taa576")
                Dim ds_pos568 As String = data_row12.Item("taa577")
                Dim ds_align568 As String = data_row12.Item("taa578")

                Dim newFont568 As System.Drawing.Font = New System.Drawing.Font(ds_R568, ds_C568, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf568 As New StringFormat()
                If ds_align568 = "1" Then
                    sf568.Alignment = StringAlignment.Far
                ElseIf ds_align568 = 2 Then
                    sf568.Alignment = StringAlignment.Center
                ElseIf ds_align568 = 3 Then
                    sf568.Alignment = StringAlignment.Near
                End If
                ' Header blocks are drawn in source order, so where two boxes overlap, a later one
                ' such as TextBox35 prints over the earlier ones.
                If ds_tag568 = "1" Then
                    g1.DrawString(TextBox35.Text.Trim, newFont568, Brushes.Black, New RectangleF(ds_X568, ds_Y568, ds_L568, ds_W568), sf568)
                End If

                '-------------
                Dim ds_tag579 As String = data_row12.Item("taa579")
                ' Columns taa579–taa589 place datese4.
                Dim ds_L579 As String = data_row12.Item("taa580")
                Dim ds_W579 As String = data_row12.Item("taa581")
                Dim ds_Y579 As String = data_row12.Item("taa582")
                Dim ds_X579 As String = data_row12.Item("taa583")
                Dim ds_R579 As String = data_row12.Item("taa584")
                Dim ds_C579 As String = data_row12.Item("taa585")
                Dim ds_pos_tag579 As String = data_row12.Item("taa586")
                Dim ds_size579 As String = data_row12.Item("taa587")
                Dim ds_pos579 As String = data_row12.Item("taa588")
                Dim ds_align579 As String = data_row12.Item("taa589")

                Dim newFont579 As System.Drawing.Font = New System.Drawing.Font(ds_R579, ds_C579, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf579 As New StringFormat()
                If ds_align579 = "1" Then
                    sf579.Alignment = StringAlignment.Far
                ElseIf ds_align579 = 2 Then
                    sf579.Alignment = StringAlignment.Center
                ElseIf ds_align579 = 3 Then
                    sf579.Alignment = StringAlignment.Near
                End If
                ' datese4 is a form-level string, drawn exactly as stored without any date
                ' formatting here.
                If ds_tag579 = "1" Then
                    g1.DrawString(datese4, newFont579, Brushes.Black, New RectangleF(ds_X579, ds_Y579, ds_L579, ds_W579), sf579)
                End If

                '---------------
                Dim ds_tag590 As String = data_row12.Item("taa590")
                ' Columns taa590–taa600 place tt_time1.
                Dim ds_L590 As String = data_row12.Item("taa591")
                Dim ds_W590 As String = data_row12.Item("taa592")
                Dim ds_Y590 As String = data_row12.Item("taa593")
                Dim ds_X590 As String = data_row12.Item("taa594")
                Dim ds_R590 As String = data_row12.Item("taa595")
                Dim ds_C590 As String = data_row12.Item("taa596")
                Dim ds_pos_tag590 As String = data_row12.Item("taa597")
                Dim ds_size590 As String = data_row12.Item("taa598")
                Dim ds_pos590 As String = data_row12.Item("taa599")
                Dim ds_align590 As String = data_row12.Item("taa600")

                Dim newFont590 As System.Drawing.Font = New System.Drawing.Font(ds_R590, ds_C590, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf590 As New StringFormat()
                If ds_align590 = "1" Then
                    sf590.Alignment = StringAlignment.Far
                ElseIf ds_align590 = 2 Then
                    sf590.Alignment = StringAlignment.Center
                ElseIf ds_align590 = 3 Then
                    sf590.Alignment = StringAlignment.Near
                End If
                ' tt_time1 is a separate form-level string, distinct from the time formatted into
                ' taa02 at the top of the handler.
                If ds_tag590 = "1" Then
                    g1.DrawString(tt_time1, newFont590, Brushes.Black, New RectangleF(ds_X590, ds_Y590, ds_L590, ds_W590), sf590)
                End If

                '-------------
                Dim ds_tag601 As String = data_row12.Item("taa601")
                ' Columns taa601–taa611 place TextBox11.
                Dim ds_L601 As String = data_row12.Item("taa602")
                Dim ds_W601 As String = data_row12.Item("taa603")
                Dim ds_Y601 As String = data_row12.Item("taa604")
                Dim ds_X601 As String = data_row12.Item("taa605")
                Dim ds_R601 As String = data_row12.Item("taa606")
                Dim ds_C601 As String = data_row12.Item("taa607")
                Dim ds_pos_tag601 As String = data_row12.Item("taa608")
                Dim ds_size601 As String = data_row12.Item("taa609")
                Dim ds_pos601 As String = data_row12.Item("taa610")
                Dim ds_align601 As String = data_row12.Item("taa611")

                Dim newFont601 As System.Drawing.Font = New System.Drawing.Font(ds_R601, ds_C601, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf601 As New StringFormat()

                If ds_align601 = "1" Then
                    sf601.Alignment = StringAlignment.Far
                ElseIf ds_align601 = 2 Then
                    sf601.Alignment = StringAlignment.Center
                ElseIf ds_align601 = 3 Then
                    sf601.Alignment = StringAlignment.Near
                End If

                ' The header fields are drawn again on every page, since nothing in this part
                ' checks pageNum or from_row.
                If ds_tag601 = "1" Then
                    g1.DrawString(TextBox11.Text.Trim, newFont601, Brushes.Black, New RectangleF(ds_X601, ds_Y601, ds_L601, ds_W601), sf601)
                End If

                '-----
                Dim ds_tag612 As String = data_row12.Item("taa612")
                ' Columns taa612–taa622 place TextBox12.
                Dim ds_L612 As String = data_row12.Item("taa613")
                Dim ds_W612 As String = data_row12.Item("taa614")
                Dim ds_Y612 As String = data_row12.Item("taa615")
                Dim ds_X612 As String = data_row12.Item("taa616")
                Dim ds_R612 As String = data_row12.Item("taa617")
                Dim ds_C612 As String = data_row12.Item("taa618")
                Dim ds_pos_tag612 As String = data_row12.Item("taa619")
                Dim ds_size612 As String = data_row12.Item("taa620")
                Dim ds_pos612 As String = data_row12.Item("taa621")
                Dim ds_align612 As String = data_row12.Item("taa622")

                Dim newFont612 As System.Drawing.Font = New System.Drawing.Font(ds_R612, ds_C612, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf612 As New StringFormat()
                If ds_align612 = "1" Then
                    sf612.Alignment = StringAlignment.Far
                ElseIf ds_align612 = 2 Then
                    sf612.Alignment = StringAlignment.Center
                ElseIf ds_align612 = 3 Then
                    sf612.Alignment = StringAlignment.Near
                End If
                ' TextBox12 is trimmed before drawing. Its font and format come from taa617 to
                ' taa622.
                If ds_tag612 = "1" Then
                    g1.DrawString(TextBox12.Text.Trim, newFont612, Brushes.Black, New RectangleF(ds_X612, ds_Y612, ds_L612, ds_W612), sf612)
                End If

                '-------
                Dim ds_tag623 As String = data_row12.Item("taa623")
                ' Columns taa623–taa633 place TextBox13.
                Dim ds_L623 As String = data_row12.Item("taa624")
                Dim ds_W623 As String = data_row12.Item("taa625")
                Dim ds_Y623 As String = data_row12.Item("taa626")
                Dim ds_X623 As String = data_row12.Item("taa627")
                Dim ds_R623 As String = data_row12.Item("taa628")
                Dim ds_C623 As String = data_row12.Item("taa629")
                Dim ds_pos_tag623 As String = data_row12.Item("taa630")
                Dim ds_size623 As String = data_row12.Item("taa631")
                Dim ds_pos623 As String = data_row12.Item("taa632")
                Dim ds_align623 As String = data_row12.Item("taa633")

                Dim newFont623 As System.Drawing.Font = New System.Drawing.Font(ds_R623, ds_C623, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf623 As New StringFormat()
                If ds_align623 = "1" Then
                    sf623.Alignment = StringAlignment.Far
                ElseIf ds_align623 = 2 Then
                    sf623.Alignment = StringAlignment.Center
                ElseIf ds_align623 = 3 Then
                    sf623.Alignment = StringAlignment.Near
                End If
                ' TextBox13 follows the same trimmed pattern, with its layout in taa623 onward.
                If ds_tag623 = "1" Then
                    g1.DrawString(TextBox13.Text.Trim, newFont623, Brushes.Black, New RectangleF(ds_X623, ds_Y623, ds_L623, ds_W623), sf623)
                End If

                '------------------
                Dim ds_tag634 As String = data_row12.Item("taa634")
                ' Columns from taa634 on place TextBox14.
                Dim ds_L634 As String = data_row12.Item("taa635")
                Dim ds_W634 As String = data_row12.Item("taa636")
                Dim ds_Y634 As String = data_row12.Item("taa637")
                Dim ds_X634 As String = data_row12.Item("taa638")
                Dim ds_R634 As String = data_row12.Item("taa639")
                Dim ds_C634 As String = data_row12.Item("taa640")
                Dim ds_pos_tag634 As String = data_row12.Item("taa641")
                Dim ds_size634 As String = data_row12.Item("taa642")
                Dim ds_pos634 As String = data_row12.Item("taa643")
                Dim ds_align634 As String = data_row12.Item("taa644")

                Dim newFont634 As System.Drawing.Font = New System.Drawing.Font(ds_R634, ds_C634, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf634 As New StringFormat()
                If ds_align634 = "1" Then
                    sf634.Alignment = StringAlignment.Far
                ElseIf ds_align634 = 2 Then
                    sf634.Alignment = StringAlignment.Center
                ElseIf ds_align634 = 3 Then
                    sf634.Alignment = StringAlignment.Near
                End If
                ' TextBox14 is the last header field drawn before the paging and item section.
                If ds_tag634 = "1" Then
                    g1.DrawString(TextBox14.Text.Trim, newFont634, Brushes.Black, New RectangleF(ds_X634, ds_Y634, ds_L634, ds_W634), sf634)
                End If

                '------ page number
                Dim ds_tag448 As String = data_row12.Item("taa448")
                ' The page-number box, from taa448–taa458, is only set up here. It is drawn once
                ' the page count is known.
                Dim ds_L448 As String = data_row12.Item("taa449")
                Dim ds_W448 As String = data_row12.Item("taa450")
                Dim ds_Y448 As String = data_row12.Item("taa451")
                Dim ds_X448 As String = data_row12.Item("taa452")
                Dim ds_R448 As String = data_row12.Item("taa453")
                Dim ds_C448 As String = data_row12.Item("taa454")
                Dim ds_pos_tag448 As String = data_row12.Item("taa455")
                Dim ds_size448 As String = data_row12.Item("taa456")
                Dim ds_pos448 As String = data_row12.Item("taa457")
                Dim ds_align448 As String = data_row12.Item("taa458")

                ' newFont448 is built before the page count is known, so the caption later needs
                ' only its text, this font and the taa449 to taa452 box.
                Dim newFont448 As System.Drawing.Font = New System.Drawing.Font(ds_R448, ds_C448, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf448 As New StringFormat()
                ' The alignment chosen here applies to the "page N of M" caption drawn after the
                ' paging values are worked out.
                If ds_align448 = "1" Then
                    sf448.Alignment = StringAlignment.Far
                ElseIf ds_align448 = 2 Then
                    sf448.Alignment = StringAlignment.Center
                ElseIf ds_align448 = 3 Then
                    sf448.Alignment = StringAlignment.Near
                End If

                '------ row number column
                Dim ds_tag459 As String = data_row12.Item("taa459")
                ' Item columns carry no height or top of their own. Width, left, font, size and
                ' alignment come from the row, while the height and running top come from the
                ' column-0 layout. For these columns, alignment codes "1" and 3 both give Far and
                ' 2 gives Center. Every code keeps text at the top of its row. This block,
                ' taa459–taa467, is the serial-number column.
                Dim ds_L459 As String = data_row12.Item("taa460")
                Dim ds_X459 As String = data_row12.Item("taa461")
                Dim ds_R459 As String = data_row12.Item("taa462")
                Dim ds_C459 As String = data_row12.Item("taa463")
                Dim ds_pos_tag459 As String = data_row12.Item("taa464")
                Dim ds_size459 As String = data_row12.Item("taa465")
                Dim ds_pos459 As String = data_row12.Item("taa466")
                Dim ds_align459 As String = data_row12.Item("taa467")

                ' Each item column takes its font from its own layout columns, so every grid
                ' column can use a different family and point size.
                Dim newFont459 As System.Drawing.Font = New System.Drawing.Font(ds_R459, ds_C459, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                ' Starting from StringFormat(0, 1), an alignment code other than 1, 2 or 3 leaves
                ' both alignments at Near. The serial number then sits at the top-left of its box.
                Dim sf459 As New StringFormat(0, 1)
                If ds_align459 = "1" Then
                    sf459.Alignment = StringAlignment.Far
                    sf459.LineAlignment = StringAlignment.Near
                ElseIf ds_align459 = 2 Then
                    sf459.Alignment = StringAlignment.Center
                    sf459.LineAlignment = StringAlignment.Near
                ElseIf ds_align459 = 3 Then
                    sf459.Alignment = StringAlignment.Far
                    sf459.LineAlignment = StringAlignment.Near
                End If

                '------ column 0, row height and start
                Dim ds_tag95 As String = data_row12.Item("taa95")
                ' The column-0 layout, taa95–taa105, also supplies the row height (taa97) and the
                ' first row's top (taa98) used by every item column.
                Dim ds_L95 As String = data_row12.Item("taa96")
                Dim ds_W95 As String = data_row12.Item("taa97")
                Dim ds_Y95 As String = data_row12.Item("taa98")
                Dim ds_X95 As String = data_row12.Item("taa99")
                Dim ds_R95 As String = data_row12.Item("taa100")
                Dim ds_C95 As String = data_row12.Item("taa101")
                Dim ds_pos_tag95 As String = data_row12.Item("taa102")
                Dim ds_size95 As String = data_row12.Item("taa103")
                Dim ds_pos95 As String = data_row12.Item("taa104")
                Dim ds_align95 As String = data_row12.Item("taa105")

                ' The column-0 value has its own font from taa100 and taa101, separate from the
                ' serial-number font, even though both share the row top.
                Dim newFont95 As System.Drawing.Font = New System.Drawing.Font(ds_R95, ds_C95, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf95 As New StringFormat(0, 1)
                If ds_align95 = "1" Then
                    sf95.Alignment = StringAlignment.Far
                    sf95.LineAlignment = StringAlignment.Near
                ElseIf ds_align95 = 2 Then
                    sf95.Alignment = StringAlignment.Center
                    sf95.LineAlignment = StringAlignment.Near
                ElseIf ds_align95 = 3 Then
                    sf95.Alignment = StringAlignment.Far
                    sf95.LineAlignment = StringAlignment.Near
                End If

                '------ item name
                Dim ds_tag106 As String = data_row12.Item("taa106")
                ' The item-name layout, taa106–taa114, serves grid columns 1 and 2 and the end
                ' marker.
                Dim ds_L106 As String = data_row12.Item("taa107")
                Dim ds_X106 As String = data_row12.Item("taa108")
                Dim ds_R106 As String = data_row12.Item("taa109")
                Dim ds_C106 As String = data_row12.Item("taa110")
                Dim ds_pos_tag106 As String = data_row12.Item("taa111")
                Dim ds_size106 As String = data_row12.Item("taa112")
                Dim ds_pos106 As String = data_row12.Item("taa113")
                Dim ds_align106 As String = data_row12.Item("taa114")

                ' newFont106 is reused for the end marker, so its size also sets how large "****
                ' End ****" prints.
                Dim newFont106 As System.Drawing.Font = New System.Drawing.Font(ds_R106, ds_C106, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf106 As New StringFormat(0, 1)
                If ds_align106 = "1" Then
                    sf106.Alignment = StringAlignment.Far
                    sf106.LineAlignment = StringAlignment.Near
                ElseIf ds_align106 = 2 Then
                    sf106.Alignment = StringAlignment.Center
                    sf106.LineAlignment = StringAlignment.Near
                ElseIf ds_align106 = 3 Then
                    sf106.Alignment = StringAlignment.Far
                    sf106.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag115 As String = data_row12.Item("taa115")
                ' Columns taa115–taa123 lay out grid column 4.
                Dim ds_L115 As String = data_row12.Item("taa116")
                Dim ds_X115 As String = data_row12.Item("taa117")
                Dim ds_R115 As String = data_row12.Item("taa118")
                Dim ds_C115 As String = data_row12.Item("taa119")
                Dim ds_pos_tag115 As String = data_row12.Item("taa120")
                Dim ds_size115 As String = data_row12.Item("taa121")
                Dim ds_pos115 As String = data_row12.Item("taa122")
                Dim ds_align115 As String = data_row12.Item("taa123")

                ' For grid column 4, X 100 and L 25 make each cell span 97 to 122 mm after the 3
                ' mm shift.
                Dim newFont115 As System.Drawing.Font = New System.Drawing.Font(ds_R115, ds_C115, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf115 As New StringFormat(0, 1)
                If ds_align115 = "1" Then
                    sf115.Alignment = StringAlignment.Far
                    sf115.LineAlignment = StringAlignment.Near
                ElseIf ds_align115 = 2 Then
                    sf115.Alignment = StringAlignment.Center
                    sf115.LineAlignment = StringAlignment.Near
                ElseIf ds_align115 = 3 Then
                    sf115.Alignment = StringAlignment.Far
                    sf115.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag124 As String = data_row12.Item("taa124")
                ' Columns taa124–taa132 lay out grid column 5.
                Dim ds_L124 As String = data_row12.Item("taa125")
                Dim ds_X124 As String = data_row12.Item("taa126")
                Dim ds_R124 As String = data_row12.Item("taa127")
                Dim ds_C124 As String = data_row12.Item("taa128")
                Dim ds_pos_tag124 As String = data_row12.Item("taa129")
                Dim ds_size124 As String = data_row12.Item("taa130")
                Dim ds_pos124 As String = data_row12.Item("taa131")
                Dim ds_align124 As String = data_row12.Item("taa132")

                ' In grid column 5, code 2 centres the value within L, while code "1" or 3 pushes
                ' it against the right edge.
                Dim newFont124 As System.Drawing.Font = New System.Drawing.Font(ds_R124, ds_C124, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf124 As New StringFormat(0, 1)
                If ds_align124 = "1" Then
                    sf124.Alignment = StringAlignment.Far
                    sf124.LineAlignment = StringAlignment.Near
                ElseIf ds_align124 = 2 Then
                    sf124.Alignment = StringAlignment.Center
                    sf124.LineAlignment = StringAlignment.Near
                ElseIf ds_align124 = 3 Then
                    sf124.Alignment = StringAlignment.Far
                    sf124.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag353 As String = data_row12.Item("taa353")
                ' Columns taa353–taa361 lay out grid column 6.
                Dim ds_L353 As String = data_row12.Item("taa354")
                Dim ds_X353 As String = data_row12.Item("taa355")
                Dim ds_R353 As String = data_row12.Item("taa356")
                Dim ds_C353 As String = data_row12.Item("taa357")
                Dim ds_pos_tag353 As String = data_row12.Item("taa358")
                Dim ds_size353 As String = data_row12.Item("taa359")
                Dim ds_pos353 As String = data_row12.Item("taa360")
                Dim ds_align353 As String = data_row12.Item("taa361")

                ' A switched-off item column still has its font and format built here, so its size
                ' must still convert to a positive number.
                Dim newFont353 As System.Drawing.Font = New System.Drawing.Font(ds_R353, ds_C353, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf353 As New StringFormat(0, 1)
                If ds_align353 = "1" Then
                    sf353.Alignment = StringAlignment.Far
                    sf353.LineAlignment = StringAlignment.Near
                ElseIf ds_align353 = 2 Then
                    sf353.Alignment = StringAlignment.Center
                    sf353.LineAlignment = StringAlignment.Near
                ElseIf ds_align353 = 3 Then
                    sf353.Alignment = StringAlignment.Far
                    sf353.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag362 As String = data_row12.Item("taa362")
                ' Columns taa362–taa370 lay out grid column 8.
                Dim ds_L362 As String = data_row12.Item("taa363")
                Dim ds_X362 As String = data_row12.Item("taa364")
                Dim ds_R362 As String = data_row12.Item("taa365")
                Dim ds_C362 As String = data_row12.Item("taa366")
                Dim ds_pos_tag362 As String = data_row12.Item("taa367")
                Dim ds_size362 As String = data_row12.Item("taa368")
                Dim ds_pos362 As String = data_row12.Item("taa369")
                Dim ds_align362 As String = data_row12.Item("taa370")

                ' The layout block for grid column 8 starts at taa362. Table column numbers follow
                ' the table's own order, not the grid's.
                Dim newFont362 As System.Drawing.Font = New System.Drawing.Font(ds_R362, ds_C362, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf362 As New StringFormat(0, 1)
                If ds_align362 = "1" Then
                    sf362.Alignment = StringAlignment.Far
                    sf362.LineAlignment = StringAlignment.Near
                ElseIf ds_align362 = 2 Then
                    sf362.Alignment = StringAlignment.Center
                    sf362.LineAlignment = StringAlignment.Near
                ElseIf ds_align362 = 3 Then
                    sf362.Alignment = StringAlignment.Far
                    sf362.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag371 As String = data_row12.Item("taa371")
                ' Columns taa371–taa379 lay out grid column 9.
                Dim ds_L371 As String = data_row12.Item("taa372")
                Dim ds_X371 As String = data_row12.Item("taa373")
                Dim ds_R371 As String = data_row12.Item("taa374")
                Dim ds_C371 As String = data_row12.Item("taa375")
                Dim ds_pos_tag371 As String = data_row12.Item("taa376")
                Dim ds_size371 As String = data_row12.Item("taa377")
                Dim ds_pos371 As String = data_row12.Item("taa378")
                Dim ds_align371 As String = data_row12.Item("taa379")

                ' Column 9's font and format are ready here but are used only inside the row loop,
                ' once per printed row.
                Dim newFont371 As System.Drawing.Font = New System.Drawing.Font(ds_R371, ds_C371, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf371 As New StringFormat(0, 1)
                If ds_align371 = "1" Then
                    sf371.Alignment = StringAlignment.Far
                    sf371.LineAlignment = StringAlignment.Near
                ElseIf ds_align371 = 2 Then
                    sf371.Alignment = StringAlignment.Center
                    sf371.LineAlignment = StringAlignment.Near
                ElseIf ds_align371 = 3 Then
                    sf371.Alignment = StringAlignment.Far
                    sf371.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag133 As String = data_row12.Item("taa133")
                ' Columns taa133–taa141 lay out grid column 12.
                Dim ds_L133 As String = data_row12.Item("taa134")
                Dim ds_X133 As String = data_row12.Item("taa135")
                Dim ds_R133 As String = data_row12.Item("taa136")
                Dim ds_C133 As String = data_row12.Item("taa137")
                Dim ds_pos_tag133 As String = data_row12.Item("taa138")
                Dim ds_size133 As String = data_row12.Item("taa139")
                Dim ds_pos133 As String = data_row12.Item("taa140")
                Dim ds_align133 As String = data_row12.Item("taa141")

                ' Grid column 12 draws with this font, using width L from taa134 and the shared
                ' row height t1.
                Dim newFont133 As System.Drawing.Font = New System.Drawing.Font(ds_R133, ds_C133, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf133 As New StringFormat(0, 1)
                If ds_align133 = "1" Then
                    sf133.Alignment = StringAlignment.Far
                    sf133.LineAlignment = StringAlignment.Near
                ElseIf ds_align133 = 2 Then
                    sf133.Alignment = StringAlignment.Center
                    sf133.LineAlignment = StringAlignment.Near
                ElseIf ds_align133 = 3 Then
                    sf133.Alignment = StringAlignment.Far
                    sf133.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag142 As String = data_row12.Item("taa142")
                ' Columns taa142–taa150 lay out grid column 13.
                Dim ds_L142 As String = data_row12.Item("taa143")
                Dim ds_X142 As String = data_row12.Item("taa144")
                Dim ds_R142 As String = data_row12.Item("taa145")
                Dim ds_C142 As String = data_row12.Item("taa146")
                Dim ds_pos_tag142 As String = data_row12.Item("taa147")
                Dim ds_size142 As String = data_row12.Item("taa148")
                Dim ds_pos142 As String = data_row12.Item("taa149")
                Dim ds_align142 As String = data_row12.Item("taa150")

                ' Grid column 13 follows the same pattern, with its left edge taken from taa144
                ' less 3 mm.
                Dim newFont142 As System.Drawing.Font = New System.Drawing.Font(ds_R142, ds_C142, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf142 As New StringFormat(0, 1)
                If ds_align142 = "1" Then
                    sf142.Alignment = StringAlignment.Far
                    sf142.LineAlignment = StringAlignment.Near
                ElseIf ds_align142 = 2 Then
                    sf142.Alignment = StringAlignment.Center
                    sf142.LineAlignment = StringAlignment.Near
                ElseIf ds_align142 = 3 Then
                    sf142.Alignment = StringAlignment.Far
                    sf142.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag151 As String = data_row12.Item("taa151")
                ' Columns taa151–taa159 lay out grid columns 14 and 15.
                Dim ds_L151 As String = data_row12.Item("taa152")
                Dim ds_X151 As String = data_row12.Item("taa153")
                Dim ds_R151 As String = data_row12.Item("taa154")
                Dim ds_C151 As String = data_row12.Item("taa155")
                Dim ds_pos_tag151 As String = data_row12.Item("taa156")
                Dim ds_size151 As String = data_row12.Item("taa157")
                Dim ds_pos151 As String = data_row12.Item("taa158")
                Dim ds_align151 As String = data_row12.Item("taa159")

                ' One box and one font serve grid columns 14 and 15. Their conditions cannot both
                ' hold, so at most one of them draws in any row.
                Dim newFont151 As System.Drawing.Font = New System.Drawing.Font(ds_R151, ds_C151, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf151 As New StringFormat(0, 1)
                If ds_align151 = "1" Then
                    sf151.Alignment = StringAlignment.Far
                    sf151.LineAlignment = StringAlignment.Near
                ElseIf ds_align151 = 2 Then
                    sf151.Alignment = StringAlignment.Center
                    sf151.LineAlignment = StringAlignment.Near
                ElseIf ds_align151 = 3 Then
                    sf151.Alignment = StringAlignment.Far
                    sf151.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag160 As String = data_row12.Item("taa160")
                ' This layout for grid column 16 runs from taa160 to taa169 but passes over
                ' taa164. That column selects the layout row in the query used when temp1 is "d".
                Dim ds_L160 As String = data_row12.Item("taa161")
                Dim ds_X160 As String = data_row12.Item("taa162")
                Dim ds_R160 As String = data_row12.Item("taa163")
                Dim ds_C160 As String = data_row12.Item("taa165")
                Dim ds_pos_tag160 As String = data_row12.Item("taa166")
                Dim ds_size160 As String = data_row12.Item("taa167")
                Dim ds_pos160 As String = data_row12.Item("taa168")
                Dim ds_align160 As String = data_row12.Item("taa169")

                ' Grid column 16's size comes from taa165, and its family from taa163.
                Dim newFont160 As System.Drawing.Font = New System.Drawing.Font(ds_R160, ds_C160, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf160 As New StringFormat(0, 1)
                If ds_align160 = "1" Then
                    sf160.Alignment = StringAlignment.Far
                    sf160.LineAlignment = StringAlignment.Near
                ElseIf ds_align160 = 2 Then
                    sf160.Alignment = StringAlignment.Center
                    sf160.LineAlignment = StringAlignment.Near
                ElseIf ds_align160 = 3 Then
                    sf160.Alignment = StringAlignment.Far
                    sf160.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag170 As String = data_row12.Item("taa170")
                ' Columns taa170–taa178 lay out grid column 17.
                Dim ds_L170 As String = data_row12.Item("taa171")
                Dim ds_X170 As String = data_row12.Item("taa172")
                Dim ds_R170 As String = data_row12.Item("taa173")
                Dim ds_C170 As String = data_row12.Item("taa174")
                Dim ds_pos_tag170 As String = data_row12.Item("taa175")
                Dim ds_size170 As String = data_row12.Item("taa176")
                Dim ds_pos170 As String = data_row12.Item("taa177")
                Dim ds_align170 As String = data_row12.Item("taa178")

                ' Grid column 17 draws with this font whenever taa170 is "1".
                Dim newFont170 As System.Drawing.Font = New System.Drawing.Font(ds_R170, ds_C170, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf170 As New StringFormat(0, 1)
                If ds_align170 = "1" Then
                    sf170.Alignment = StringAlignment.Far
                    sf170.LineAlignment = StringAlignment.Near
                ElseIf ds_align170 = 2 Then
                    sf170.Alignment = StringAlignment.Center
                    sf170.LineAlignment = StringAlignment.Near
                ElseIf ds_align170 = 3 Then
                    sf170.Alignment = StringAlignment.Far
                    sf170.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag179 As String = data_row12.Item("taa179")
                ' Columns taa179–taa187 lay out grid column 18.
                Dim ds_L179 As String = data_row12.Item("taa180")
                Dim ds_X179 As String = data_row12.Item("taa181")
                Dim ds_R179 As String = data_row12.Item("taa182")
                Dim ds_C179 As String = data_row12.Item("taa183")
                Dim ds_pos_tag179 As String = data_row12.Item("taa184")
                Dim ds_size179 As String = data_row12.Item("taa185")
                Dim ds_pos179 As String = data_row12.Item("taa186")
                Dim ds_align179 As String = data_row12.Item("taa187")

                ' Grid column 18 uses width L from taa180 and left edge X from taa181.
                Dim newFont179 As System.Drawing.Font = New System.Drawing.Font(ds_R179, ds_C179, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf179 As New StringFormat(0, 1)
                If ds_align179 = "1" Then
                    sf179.Alignment = StringAlignment.Far
                    sf179.LineAlignment = StringAlignment.Near
                ElseIf ds_align179 = 2 Then
                    sf179.Alignment = StringAlignment.Center
                    sf179.LineAlignment = StringAlignment.Near
                ElseIf ds_align179 = 3 Then
                    sf179.Alignment = StringAlignment.Far
                    sf179.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag645 As String = data_row12.Item("taa645")
                ' Columns taa645–taa653 lay out grid column 20.
                Dim ds_L645 As String = data_row12.Item("taa646")
                Dim ds_X645 As String = data_row12.Item("taa647")
                Dim ds_R645 As String = data_row12.Item("taa648")
                Dim ds_C645 As String = data_row12.Item("taa649")
                Dim ds_pos_tag645 As String = data_row12.Item("taa650")
                Dim ds_size645 As String = data_row12.Item("taa651")
                Dim ds_pos645 As String = data_row12.Item("taa652")
                Dim ds_align645 As String = data_row12.Item("taa653")

                ' Although its layout sits in the 600 range, this block serves grid column 20.
                Dim newFont645 As System.Drawing.Font = New System.Drawing.Font(ds_R645, ds_C645, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf645 As New StringFormat(0, 1)
                If ds_align645 = "1" Then
                    sf645.Alignment = StringAlignment.Far
                    sf645.LineAlignment = StringAlignment.Near
                ElseIf ds_align645 = 2 Then
                    sf645.Alignment = StringAlignment.Center
                    sf645.LineAlignment = StringAlignment.Near
                ElseIf ds_align645 = 3 Then
                    sf645.Alignment = StringAlignment.Far
                    sf645.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag188 As String = data_row12.Item("taa188")
                ' Columns taa188–taa196 lay out grid column 21.
                Dim ds_L188 As String = data_row12.Item("taa189")
                Dim ds_X188 As String = data_row12.Item("taa190")
                Dim ds_R188 As String = data_row12.Item("taa191")
                Dim ds_C188 As String = data_row12.Item("taa192")
                Dim ds_pos_tag188 As String = data_row12.Item("taa193")
                Dim ds_size188 As String = data_row12.Item("taa194")
                Dim ds_pos188 As String = data_row12.Item("taa195")
                Dim ds_align188 As String = data_row12.Item("taa196")

                ' Grid column 21 uses the block from taa188, read in the same shape as the other
                ' item columns.
                Dim newFont188 As System.Drawing.Font = New System.Drawing.Font(ds_R188, ds_C188, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf188 As New StringFormat(0, 1)
                If ds_align188 = "1" Then
                    sf188.Alignment = StringAlignment.Far
                    sf188.LineAlignment = StringAlignment.Near
                ElseIf ds_align188 = 2 Then
                    sf188.Alignment = StringAlignment.Center
                    sf188.LineAlignment = StringAlignment.Near
                ElseIf ds_align188 = 3 Then
                    sf188.Alignment = StringAlignment.Far
                    sf188.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag712 As String = data_row12.Item("taa712")
                ' Columns taa712–taa720 lay out grid column 23.
                Dim ds_L712 As String = data_row12.Item("taa713")
                Dim ds_X712 As String = data_row12.Item("taa714")
                Dim ds_R712 As String = data_row12.Item("taa715")
                Dim ds_C712 As String = data_row12.Item("taa716")
                Dim ds_pos_tag712 As String = data_row12.Item("taa717")
                Dim ds_size712 As String = data_row12.Item("taa718")
                Dim ds_pos712 As String = data_row12.Item("taa719")
                Dim ds_align712 As String = data_row12.Item("taa720")

                ' Grid column 23 draws from this block. Grid column 22 beside it has no branch and
                ' never prints.
                Dim newFont712 As System.Drawing.Font = New System.Drawing.Font(ds_R712, ds_C712, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf712 As New StringFormat(0, 1)
                If ds_align712 = "1" Then
                    sf712.Alignment = StringAlignment.Far
                    sf712.LineAlignment = StringAlignment.Near
                ElseIf ds_align712 = 2 Then
                    sf712.Alignment = StringAlignment.Center
                    sf712.LineAlignment = StringAlignment.Near
                ElseIf ds_align712 = 3 Then
                    sf712.Alignment = StringAlignment.Far
                    sf712.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag197 As String = data_row12.Item("taa197")
                ' Columns taa197–taa205 lay out grid columns 26 and 27.
                Dim ds_L197 As String = data_row12.Item("taa198")
                Dim ds_X197 As String = data_row12.Item("taa199")
                Dim ds_R197 As String = data_row12.Item("taa200")
                Dim ds_C197 As String = data_row12.Item("taa201")
                Dim ds_pos_tag197 As String = data_row12.Item("taa202")
                Dim ds_size197 As String = data_row12.Item("taa203")
                Dim ds_pos197 As String = data_row12.Item("taa204")
                Dim ds_align197 As String = data_row12.Item("taa205")

                ' Grid columns 26 and 27 share this box, in the same way 14 and 15 share theirs.
                Dim newFont197 As System.Drawing.Font = New System.Drawing.Font(ds_R197, ds_C197, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf197 As New StringFormat(0, 1)
                If ds_align197 = "1" Then
                    sf197.Alignment = StringAlignment.Far
                    sf197.LineAlignment = StringAlignment.Near
                ElseIf ds_align197 = 2 Then
                    sf197.Alignment = StringAlignment.Center
                    sf197.LineAlignment = StringAlignment.Near
                ElseIf ds_align197 = 3 Then
                    sf197.Alignment = StringAlignment.Far
                    sf197.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag380 As String = data_row12.Item("taa380")
                ' Columns taa380–taa388 lay out grid column 28.
                Dim ds_L380 As String = data_row12.Item("taa381")
                Dim ds_X380 As String = data_row12.Item("taa382")
                Dim ds_R380 As String = data_row12.Item("taa383")
                Dim ds_C380 As String = data_row12.Item("taa384")
                Dim ds_pos_tag380 As String = data_row12.Item("taa385")
                Dim ds_size380 As String = data_row12.Item("taa386")
                Dim ds_pos380 As String = data_row12.Item("taa387")
                Dim ds_align380 As String = data_row12.Item("taa388")

                ' Grid column 28 uses this font unconditionally whenever its switch is on, with no
                ' bas136 or close_lan test.
                Dim newFont380 As System.Drawing.Font = New System.Drawing.Font(ds_R380, ds_C380, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf380 As New StringFormat(0, 1)
                If ds_align380 = "1" Then
                    sf380.Alignment = StringAlignment.Far
                    sf380.LineAlignment = StringAlignment.Near
                ElseIf ds_align380 = 2 Then
                    sf380.Alignment = StringAlignment.Center
                    sf380.LineAlignment = StringAlignment.Near
                ElseIf ds_align380 = 3 Then
                    sf380.Alignment = StringAlignment.Far
                    sf380.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag389 As String = data_row12.Item("taa389")
                ' Columns taa389–taa397 lay out grid column 29.
                Dim ds_L389 As String = data_row12.Item("taa390")
                Dim ds_X389 As String = data_row12.Item("taa391")
                Dim ds_R389 As String = data_row12.Item("taa392")
                Dim ds_C389 As String = data_row12.Item("taa393")
                Dim ds_pos_tag389 As String = data_row12.Item("taa394")
                Dim ds_size389 As String = data_row12.Item("taa395")
                Dim ds_pos389 As String = data_row12.Item("taa396")
                Dim ds_align389 As String = data_row12.Item("taa397")

                ' Grid column 29 draws with this font only under the bas136 and close_lan
                ' conditions in the row loop.
                Dim newFont389 As System.Drawing.Font = New System.Drawing.Font(ds_R389, ds_C389, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf389 As New StringFormat(0, 1)
                If ds_align389 = "1" Then
                    sf389.Alignment = StringAlignment.Far
                    sf389.LineAlignment = StringAlignment.Near
                ElseIf ds_align389 = 2 Then
                    sf389.Alignment = StringAlignment.Center
                    sf389.LineAlignment = StringAlignment.Near
                ElseIf ds_align389 = 3 Then
                    sf389.Alignment = StringAlignment.Far
                    sf389.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag398 As String = data_row12.Item("taa398")
                ' Columns taa398–taa406 lay out grid column 31.
                Dim ds_L398 As String = data_row12.Item("taa399")
                Dim ds_X398 As String = data_row12.Item("taa400")
                Dim ds_R398 As String = data_row12.Item("taa401")
                Dim ds_C398 As String = data_row12.Item("taa402")
                Dim ds_pos_tag398 As String = data_row12.Item("taa403")
                Dim ds_size398 As String = data_row12.Item("taa404")
                Dim ds_pos398 As String = data_row12.Item("taa405")
                Dim ds_align398 As String = data_row12.Item("taa406")

                ' Grid column 31 draws here, while 30, 32 and 33 have no drawing branch.
                Dim newFont398 As System.Drawing.Font = New System.Drawing.Font(ds_R398, ds_C398, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf398 As New StringFormat(0, 1)
                If ds_align398 = "1" Then
                    sf398.Alignment = StringAlignment.Far
                    sf398.LineAlignment = StringAlignment.Near
                ElseIf ds_align398 = 2 Then
                    sf398.Alignment = StringAlignment.Center
                    sf398.LineAlignment = StringAlignment.Near
                ElseIf ds_align398 = 3 Then
                    sf398.Alignment = StringAlignment.Far
                    sf398.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag407 As String = data_row12.Item("taa407")
                ' Columns taa407–taa415 lay out grid column 3.
                Dim ds_L407 As String = data_row12.Item("taa408")
                Dim ds_X407 As String = data_row12.Item("taa409")
                Dim ds_R407 As String = data_row12.Item("taa410")
                Dim ds_C407 As String = data_row12.Item("taa411")
                Dim ds_pos_tag407 As String = data_row12.Item("taa412")
                Dim ds_size407 As String = data_row12.Item("taa413")
                Dim ds_pos407 As String = data_row12.Item("taa414")
                Dim ds_align407 As String = data_row12.Item("taa415")

                ' Although its layout comes late in the table, this block serves grid column 3,
                ' just after the name pair.
                Dim newFont407 As System.Drawing.Font = New System.Drawing.Font(ds_R407, ds_C407, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf407 As New StringFormat(0, 1)
                If ds_align407 = "1" Then
                    sf407.Alignment = StringAlignment.Far
                    sf407.LineAlignment = StringAlignment.Near
                ElseIf ds_align407 = 2 Then
                    sf407.Alignment = StringAlignment.Center
                    sf407.LineAlignment = StringAlignment.Near
                ElseIf ds_align407 = 3 Then
                    sf407.Alignment = StringAlignment.Far
                    sf407.LineAlignment = StringAlignment.Near
                End If

                '------
                Dim ds_tag428 As String = data_row12.Item("taa428")
                ' Columns taa428–taa436 lay out grid column 34.
                Dim ds_L428 As String = data_row12.Item("taa429")
                Dim ds_X428 As String = data_row12.Item("taa430")
                Dim ds_R428 As String = data_row12.Item("taa431")
                Dim ds_C428 As String = data_row12.Item("taa432")
                Dim ds_pos_tag428 As String = data_row12.Item("taa433")
                Dim ds_size428 As String = data_row12.Item("taa434")
                Dim ds_pos428 As String = data_row12.Item("taa435")
                Dim ds_align428 As String = data_row12.Item("taa436")

                ' Grid column 34 is the highest index with a drawing branch. Cells in any later
                ' column are still read into n but are not drawn.
                Dim newFont428 As System.Drawing.Font = New System.Drawing.Font(ds_R428, ds_C428, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf428 As New StringFormat(0, 1)
                If ds_align428 = "1" Then
                    sf428.Alignment = StringAlignment.Far
                    sf428.LineAlignment = StringAlignment.Near
                ElseIf ds_align428 = 2 Then
                    sf428.Alignment = StringAlignment.Center
                    sf428.LineAlignment = StringAlignment.Near
                ElseIf ds_align428 = 3 Then
                    sf428.Alignment = StringAlignment.Far
                    sf428.LineAlignment = StringAlignment.Near
                End If

                '--------------------------------------------------------

                from_row = to_row + 1
                ' from_row, set just above, starts one row after the last row printed on the
                ' previous call. The first page therefore begins at grid row 0 only when to_row
                ' holds -1 before printing starts. taa319 is the number of item rows per page, and
                ' one is subtracted because the slice below is inclusive at both ends. With taa319
                ' = 10, row_voice is 9, the first page prints rows 0 to 9 and the second starts at
                ' 10.
                row_voice = data_row12.Item("taa319") - 1
                ' Every item row is as tall as the column-0 layout's height (taa97), and the first
                ' row starts at that layout's top (taa98). Both are layout strings converted to
                ' numbers here.
                t1 = ds_W95
                ' With taa98 "80", the first item row on every page starts 80 mm down, whichever
                ' page is printing.
                s1_row = ds_Y95

                ' This is the total page count for the "page N of M" caption, rounded up. With
                ' cr11 = 25 and row_voice = 9, 26 / 10 = 2.6 gives 3 pages: rows 0–9, 10–19 and
                ' 20–25.
                page_row = (cr11 + 1) / (row_voice + 1)
                ' Math.Ceiling rounds any fractional page count up, so 20 rows at 10 per page give
                ' exactly 2 pages, while 21 rows give 3.
                page_row = Math.Ceiling(Val(page_row))
                ' pageNum only ever grows here, so it has to be zeroed before each print job for
                ' the caption to start at page 1.
                pageNum = pageNum + 1

                ' If cr11 is -1 and to_row starts at -1, page_row is 0 / 10 = 0 and the caption
                ' reads page 1 of 0, while the row loop below draws nothing.
                If ds_tag448 = "1" Then
                    ' The caption reads "page N of M" in Arabic. M comes from the row count, so
                    ' with cr11 = 25 and 10 rows per page the third page shows 3 of 3. Only the
                    ' "1" switch in taa448 prints it.
                    g1.DrawString("صفحة " & pageNum & " من " & page_row, newFont448, Brushes.Black, New RectangleF(ds_X448, ds_Y448, ds_L448, ds_W448), sf448)
                End If

                ' More rows remain when the last grid row lies past this page's slice, and
                ' HasMorePages then asks for another call. With from_row 10, row_voice 9 and cr11
                ' 25, 25 > 19, so this page ends at row 19. When cr11 equals from_row + row_voice
                ' exactly, this is the last page.
                If cr11 > from_row + row_voice Then
                    ' to_row becomes the last row index drawn on this page, and the next call
                    ' resumes one row after it.
                    to_row = from_row + row_voice
                    ' new_page is set alongside HasMorePages and is True while more slices remain.
                    new_page = True
                    ' HasMorePages True makes the PrintDocument raise PrintPage again for a new
                    ' page once this handler returns.
                    e.HasMorePages = True
                Else

                    ' On the final page the slice ends at cr11 itself, so cr11 is the index of the
                    ' last grid row to print, not a count. HasMorePages is left at its default of
                    ' False, which ends the job.
                    to_row = cr11
                    ' new_page turns False once the final slice has been drawn.
                    new_page = False

                End If

                ' crow is the grid row index and keeps running across pages. The serial number in
                ' the row-number column therefore continues from page to page rather than
                ' restarting at 1.
                For crow = from_row To to_row
                    ' Columns are visited from last to first, but the order does not change where
                    ' anything lands, since each cell's box comes from its own layout X. Grid
                    ' columns without a drawing branch below never print, such as 7, 10, 11, 19,
                    ' 22, 24, 25, 30, 32 and 33.
                    For mycol As Integer = Me.DataGridView1.ColumnCount - 1 To 0 Step -1
                        ' Every cell value is read as a String, including those in columns that
                        ' print nothing.
                        n = DataGridView1.Item(mycol, crow).Value

                        ' mycol is an Integer, and "0" is converted to a number for the
                        ' comparison, so this branch runs for grid column 0 only.
                        If mycol = "0" Then
                            ' The serial number has its own switch in taa459, independent of
                            ' whether column 0's value is drawn.
                            If ds_tag459 = "1" Then
                                ' Every item cell is drawn 3 mm left of its stored X. All cells in
                                ' a row share the top s1_row and the height t1 from the column-0
                                ' layout. A stored X of 20 puts the box at 17 mm.
                                e.Graphics.DrawString(crow + 1, newFont459, Brushes.Black, New RectangleF(ds_X459 - 3, s1_row, ds_L459, t1), sf459)
                            End If
                            If ds_tag95 = "1" Then
                                ' Column 0's own value goes in its box, on the same top as the
                                ' serial number.
                                e.Graphics.DrawString(n, newFont95, Brushes.Black, New RectangleF(ds_X95 - 3, s1_row, ds_L95, t1), sf95)
                            End If

                        ElseIf mycol = "1" Then
                            ' And evaluates both sides. Column 1 is drawn here only when close_lan
                            ' is not "2", and the column-2 branch needs close_lan "2", so with
                            ' taa106 on exactly one of them fills the name box in each row.
                            If ds_tag106 = "1" And close_lan <> "2" Then
                                ' bas136 "3" stacks grid columns 1 and 2 on two lines in the
                                ' item-name box. "2" shows only column 2, and any other value
                                ' shows column 1. The two-line form is why rows advance by twice
                                ' the row height when bas136 is "3". With close_lan "2" column 2
                                ' fills the box instead.
                                If bas136 = "3" Then
                                    ' mycol + 1 reads grid column 2, so the grid needs at least
                                    ' three columns whenever bas136 is "2" or "3".
                                    name_fun = n & nline & DataGridView1.Item(mycol + 1, crow).Value
                                ElseIf bas136 = "2" Then
                                    ' With bas136 "2", grid column 2 replaces column 1 entirely in
                                    ' the name box.
                                    name_fun = DataGridView1.Item(mycol + 1, crow).Value
                                Else
                                    ' Any other bas136 value, including "0" and "1", shows grid
                                    ' column 1 alone.
                                    name_fun = n
                                End If
                                ' The name box takes its width from taa107, and its height is t1
                                ' even when bas136 "3" places two lines in it.
                                e.Graphics.DrawString(name_fun, newFont106, Brushes.Black, New RectangleF(ds_X106 - 3, s1_row, ds_L106, t1), sf106)
                            End If

                        ElseIf mycol = 2 Then
                            ' Grid column 2 goes into the same item-name box as column 1, and only
                            ' when close_lan is "2".
                            If close_lan = "2" Then
                                If ds_tag106 = "1" Then
                                    If ds_tag106 = "1" Then
                                        If bas136 = "3" Then
                                            ' Here column 2 comes first and column 1 (mycol - 1)
                                            ' second, the reverse of the column-1 branch's order.
                                            name_fun = n & nline & DataGridView1.Item(mycol - 1, crow).Value
                                        ElseIf bas136 = "2" Then
                                            ' For bas136 "2" this reads the same cell as n, so the
                                            ' box shows column 2 alone.
                                            name_fun = DataGridView1.Item(mycol, crow).Value
                                        Else
                                            ' For the other bas136 values, close_lan "2" still
                                            ' shows column 2, not column 1.
                                            name_fun = n
                                        End If
                                        ' Same box and font as the column-1 branch, so close_lan
                                        ' changes the text but not where it lands.
                                        e.Graphics.DrawString(name_fun, newFont106, Brushes.Black, New RectangleF(ds_X106 - 3, s1_row, ds_L106, t1), sf106)
                                    End If
                                End If
                            End If

                        ElseIf mycol = 3 Then
                            ' Columns 3 to 34 follow one pattern: one branch per grid column, its
                            ' own switch, and the shared s1_row and t1.
                            If ds_tag407 = "1" Then
                                e.Graphics.DrawString(n, newFont407, Brushes.Black, New RectangleF(ds_X407 - 3, s1_row, ds_L407, t1), sf407)
                            End If

                        ElseIf mycol = 4 Then
                            If ds_tag115 = "1" Then
                                ' With X 130 and L 20, a grid column 4 value fills the box from
                                ' 127 to 147 mm across, starting at the current row top.
                                e.Graphics.DrawString(n, newFont115, Brushes.Black, New RectangleF(ds_X115 - 3, s1_row, ds_L115, t1), sf115)
                            End If

                        ElseIf mycol = 5 Then
                            If ds_tag124 = "1" Then
                                e.Graphics.DrawString(n, newFont124, Brushes.Black, New RectangleF(ds_X124 - 3, s1_row, ds_L124, t1), sf124)
                            End If

                        ElseIf mycol = 6 Then
                            If ds_tag353 = "1" Then
                                ' Grid column 6 draws only when taa353 is "1", in the same row
                                ' band as every other cell of this row.
                                e.Graphics.DrawString(n, newFont353, Brushes.Black, New RectangleF(ds_X353 - 3, s1_row, ds_L353, t1), sf353)
                            End If

                        ElseIf mycol = 7 Then

                        ElseIf mycol = 8 Then
                            If ds_tag362 = "1" Then
                                e.Graphics.DrawString(n, newFont362, Brushes.Black, New RectangleF(ds_X362 - 3, s1_row, ds_L362, t1), sf362)
                            End If
                        ElseIf mycol = 9 Then
                            If ds_tag371 = "1" Then
                                e.Graphics.DrawString(n, newFont371, Brushes.Black, New RectangleF(ds_X371 - 3, s1_row, ds_L371, t1), sf371)
                            End If

                        ElseIf mycol = 10 Then

                        ElseIf mycol = 11 Then

                        ElseIf mycol = 12 Then
                            If ds_tag133 = "1" Then
                                e.Graphics.DrawString(n, newFont133, Brushes.Black, New RectangleF(ds_X133 - 3, s1_row, ds_L133, t1), sf133)
                            End If
                        ElseIf mycol = 13 Then
                            If ds_tag142 = "1" Then
                                e.Graphics.DrawString(n, newFont142, Brushes.Black, New RectangleF(ds_X142 - 3, s1_row, ds_L142, t1), sf142)
                            End If
                        ElseIf mycol = 14 Then
                            ' Grid columns 14 and 15 share the layout box read from taa151–taa159.
                            ' Column 14 prints when bas136 is "1" or close_lan is "1" or "3".
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If ds_tag151 = "1" Then
                                    ' Column 14 prints for bas136 "1" regardless of close_lan, and
                                    ' for close_lan "1" or "3" regardless of bas136.
                                    e.Graphics.DrawString(n, newFont151, Brushes.Black, New RectangleF(ds_X151 - 3, s1_row, ds_L151, t1), sf151)
                                End If
                            End If
                        ElseIf mycol = 15 Then
                            ' Column 15 prints only when bas136 is "0" and close_lan is "2".
                            If bas136 = "0" And close_lan = "2" Then
                                If ds_tag151 = "1" Then
                                    e.Graphics.DrawString(n, newFont151, Brushes.Black, New RectangleF(ds_X151 - 3, s1_row, ds_L151, t1), sf151)
                                End If
                            End If

                        ElseIf mycol = 16 Then
                            If ds_tag160 = "1" Then
                                ' Grid column 16 has no bas136 or close_lan condition. Only taa160
                                ' decides whether it prints.
                                e.Graphics.DrawString(n, newFont160, Brushes.Black, New RectangleF(ds_X160 - 3, s1_row, ds_L160, t1), sf160)
                            End If

                        ElseIf mycol = 17 Then
                            If ds_tag170 = "1" Then
                                e.Graphics.DrawString(n, newFont170, Brushes.Black, New RectangleF(ds_X170 - 3, s1_row, ds_L170, t1), sf170)
                            End If
                        ElseIf mycol = 18 Then
                            If ds_tag179 = "1" Then
                                e.Graphics.DrawString(n, newFont179, Brushes.Black, New RectangleF(ds_X179 - 3, s1_row, ds_L179, t1), sf179)
                            End If
                        ElseIf mycol = 19 Then

                        ElseIf mycol = 20 Then
                            If ds_tag645 = "1" Then
                                e.Graphics.DrawString(n, newFont645, Brushes.Black, New RectangleF(ds_X645 - 3, s1_row, ds_L645, t1), sf645)
                            End If

                        ElseIf mycol = 21 Then
                            If ds_tag188 = "1" Then
                                e.Graphics.DrawString(n, newFont188, Brushes.Black, New RectangleF(ds_X188 - 3, s1_row, ds_L188, t1), sf188)
                            End If

                        ElseIf mycol = 22 Then

                        ElseIf mycol = 23 Then
                            If ds_tag712 = "1" Then
                                e.Graphics.DrawString(n, newFont712, Brushes.Black, New RectangleF(ds_X712 - 3, s1_row, ds_L712, t1), sf712)
                            End If

                        ElseIf mycol = 25 Then
                        ElseIf mycol = 26 Then
                            ' Grid columns 26 and 27 share the box read from taa197–taa205. Column
                            ' 26 prints when bas136 is "1" or close_lan is "1" or "3".
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If ds_tag197 = "1" Then
                                    ' With close_lan "2" and bas136 "1", column 26 still prints
                                    ' here and column 27 does not.
                                    e.Graphics.DrawString(n, newFont197, Brushes.Black, New RectangleF(ds_X197 - 3, s1_row, ds_L197, t1), sf197)
                                End If
                            End If
                        ElseIf mycol = 27 Then
                            ' Column 27 prints when bas136 is "0" and close_lan is "2", where column 26 does not.
                            If bas136 = "0" And close_lan = "2" Then
                                If ds_tag197 = "1" Then
                                    ' With close_lan "2" and bas136 "2", neither column 26 nor
                                    ' column 27 prints, because each condition fails.
                                    e.Graphics.DrawString(n, newFont197, Brushes.Black, New RectangleF(ds_X197 - 3, s1_row, ds_L197, t1), sf197)
                                End If
                            End If

                        ElseIf mycol = 28 Then
                            If ds_tag380 = "1" Then
                                e.Graphics.DrawString(n, newFont380, Brushes.Black, New RectangleF(ds_X380 - 3, s1_row, ds_L380, t1), sf380)
                            End If

                        ElseIf mycol = 29 Then
                            ' Column 29 prints only for bas136 "1" or close_lan "1" or "3". No
                            ' other setting shows it.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If ds_tag389 = "1" Then
                                    ' With close_lan "2" and bas136 "0", column 29 stays blank,
                                    ' since neither part of its condition holds.
                                    e.Graphics.DrawString(n, newFont389, Brushes.Black, New RectangleF(ds_X389 - 3, s1_row, ds_L389, t1), sf389)
                                End If
                            End If

                        ElseIf mycol = 30 Then

                        ElseIf mycol = 31 Then
                            If ds_tag398 = "1" Then
                                e.Graphics.DrawString(n, newFont398, Brushes.Black, New RectangleF(ds_X398 - 3, s1_row, ds_L398, t1), sf398)
                            End If

                        ElseIf mycol = 34 Then
                            If ds_tag428 = "1" Then
                                ' Column 34 is drawn whenever its switch is on, in the same row
                                ' band as the rest of the row.
                                e.Graphics.DrawString(n, newFont428, Brushes.Black, New RectangleF(ds_X428 - 3, s1_row, ds_L428, t1), sf428)
                            End If

                        End If

                    Next

                    ' Between rows of the same page, the next row starts one row height lower, or
                    ' two when bas136 is "3" because each name then takes two lines. With a top of
                    ' 80 and a height of 6, rows start at 80, 86 and 92, or at 80, 92 and 104 for
                    ' two-line names.
                    If crow < to_row Then

                        ' This test runs only between rows, so the double step never applies after
                        ' the last row of the page.
                        If bas136 = "3" Then
                            s1_row = s1_row + t1 * 2
                        Else
                            s1_row = s1_row + t1
                        End If

                    Else
                        ' After the last row of the page, the position moves down by one row
                        ' height whatever bas136 is. That is where the end marker is drawn.
                        s1_row = s1_row + t1

                    End If

                    ' The end marker appears only on the page that holds the final grid row, one
                    ' step below it and centred.
                    If crow = cr11 Then
                        ' A fresh StringFormat centres the marker, whatever alignment the
                        ' item-name column itself uses.
                        Dim sf222 As New StringFormat(0, 1)
                        sf222.Alignment = StringAlignment.Center
                        sf222.LineAlignment = StringAlignment.Near

                        ' The marker goes in the item-name box whenever that column is switched
                        ' on.
                        If ds_tag106 = "1" Then
                            ' With X 100 and L 60, the marker is centred at 127 mm, in the box
                            ' from 97 to 157 mm, one row step below the final row.
                            e.Graphics.DrawString("**** End ****", newFont106, Brushes.Black, New RectangleF(ds_X106 - 3, s1_row, ds_L106, t1), sf222)
                        Else
                            ' With the item-name column switched off, the marker still uses the
                            ' item-name font but sits in a fixed band from 58 mm to 158 mm across,
                            ' centred at 108 mm.
                            e.Graphics.DrawString("**** End ****", newFont106, Brushes.Black, New RectangleF(58, s1_row, 100, t1), sf222)
                        End If
                    End If

                Next

                '-------------
                Dim ds_tag320 As String = data_row12.Item("taa320")
                ' From here on, every field is drawn on every page, totals included, since nothing
                ' below checks for the last page. This block, taa320–taa330, places Label22.
                Dim ds_L320 As String = data_row12.Item("taa321")
                Dim ds_W320 As String = data_row12.Item("taa322")
                Dim ds_Y320 As String = data_row12.Item("taa323")
                Dim ds_X320 As String = data_row12.Item("taa324")
                Dim ds_R320 As String = data_row12.Item("taa325")
                Dim ds_C320 As String = data_row12.Item("taa326")
                Dim ds_pos_tag320 As String = data_row12.Item("taa327")
                Dim ds_size320 As String = data_row12.Item("taa328")
                Dim ds_pos320 As String = data_row12.Item("taa329")
                Dim ds_align320 As String = data_row12.Item("taa330")

                ' The footer blocks use the same field pattern as the header, with no 3 mm shift
                ' and their own box height instead of t1.
                Dim newFont320 As System.Drawing.Font = New System.Drawing.Font(ds_R320, ds_C320, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf320 As New StringFormat()
                If ds_align320 = "1" Then
                    sf320.Alignment = StringAlignment.Far
                ElseIf ds_align320 = 2 Then
                    sf320.Alignment = StringAlignment.Center
                ElseIf ds_align320 = 3 Then
                    sf320.Alignment = StringAlignment.Near
                End If
                ' Label22 is drawn untrimmed in the box from taa321 to taa324.
                If ds_tag320 = "1" Then
                    g1.DrawString(Label22.Text, newFont320, Brushes.Black, New RectangleF(ds_X320, ds_Y320, ds_L320, ds_W320), sf320)
                End If

                '-------------
                Dim ds_tag206 As String = data_row12.Item("taa206")
                ' Columns taa206–taa216 place TextBox40.
                Dim ds_L206 As String = data_row12.Item("taa207")
                Dim ds_W206 As String = data_row12.Item("taa208")
                Dim ds_Y206 As String = data_row12.Item("taa209")
                Dim ds_X206 As String = data_row12.Item("taa210")
                Dim ds_R206 As String = data_row12.Item("taa211")
                Dim ds_C206 As String = data_row12.Item("taa212")
                Dim ds_pos_tag206 As String = data_row12.Item("taa213")
                Dim ds_size206 As String = data_row12.Item("taa214")
                Dim ds_pos206 As String = data_row12.Item("taa215")
                Dim ds_align206 As String = data_row12.Item("taa216")

                Dim newFont206 As System.Drawing.Font = New System.Drawing.Font(ds_R206, ds_C206, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf206 As New StringFormat()
                If ds_align206 = "1" Then
                    sf206.Alignment = StringAlignment.Far
                ElseIf ds_align206 = 2 Then
                    sf206.Alignment = StringAlignment.Center
                ElseIf ds_align206 = 3 Then
                    sf206.Alignment = StringAlignment.Near
                End If
                ' TextBox40's text is drawn as typed, without Trim.
                If ds_tag206 = "1" Then
                    g1.DrawString(TextBox40.Text, newFont206, Brushes.Black, New RectangleF(ds_X206, ds_Y206, ds_L206, ds_W206), sf206)
                End If

                Try
                    ' Columns taa722–taa732 place Label26. An error here skips only this field.
                    Dim ds_tag722 As String = data_row12.Item("taa722")
                    Dim ds_L722 As String = data_row12.Item("taa723")
                    Dim ds_W722 As String = data_row12.Item("taa724")
                    Dim ds_Y722 As String = data_row12.Item("taa725")
                    Dim ds_X722 As String = data_row12.Item("taa726")
                    Dim ds_R722 As String = data_row12.Item("taa727")
                    Dim ds_C722 As String = data_row12.Item("taa728")
                    Dim ds_pos_tag722 As String = data_row12.Item("taa729")
                    Dim ds_size722 As String = data_row12.Item("taa730")
                    Dim ds_pos722 As String = data_row12.Item("taa731")
                    Dim ds_align722 As String = data_row12.Item("taa732")

                    Dim newFont722 As System.Drawing.Font = New System.Drawing.Font(ds_R722, ds_C722, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim sf722 As New StringFormat()
                    If ds_align722 = "1" Then
                        sf722.Alignment = StringAlignment.Far
                    ElseIf ds_align722 = 2 Then
                        sf722.Alignment = StringAlignment.Center
                    ElseIf ds_align722 = 3 Then
                        sf722.Alignment = StringAlignment.Near
                    End If
                    ' Label26 is drawn untrimmed, and only when taa722 is "1".
                    If ds_tag722 = "1" Then
                        g1.DrawString(Label26.Text, newFont722, Brushes.Black, New RectangleF(ds_X722, ds_Y722, ds_L722, ds_W722), sf722)
                    End If
                Catch ex As Exception

                End Try

                ' Columns taa654–taa664 place Label25.
                Dim ds_tag654 As String = data_row12.Item("taa654")
                ' The Label25 block sits outside any inner Try, so an error here ends the page
                ' even though the Label26 and TextBox41 blocks on either side are guarded.
                Dim ds_L654 As String = data_row12.Item("taa655")
                Dim ds_W654 As String = data_row12.Item("taa656")
                Dim ds_Y654 As String = data_row12.Item("taa657")
                Dim ds_X654 As String = data_row12.Item("taa658")
                Dim ds_R654 As String = data_row12.Item("taa659")
                Dim ds_C654 As String = data_row12.Item("taa660")
                Dim ds_pos_tag654 As String = data_row12.Item("taa661")
                Dim ds_size654 As String = data_row12.Item("taa662")
                Dim ds_pos654 As String = data_row12.Item("taa663")
                Dim ds_align654 As String = data_row12.Item("taa664")

                Dim newFont654 As System.Drawing.Font = New System.Drawing.Font(ds_R654, ds_C654, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

                Dim sf654 As New StringFormat()
                If ds_align654 = "1" Then
                    sf654.Alignment = StringAlignment.Far
                ElseIf ds_align654 = 2 Then
                    sf654.Alignment = StringAlignment.Center
                ElseIf ds_align654 = 3 Then
                    sf654.Alignment = StringAlignment.Near
                End If

                ' Label25's text is trimmed before drawing.
                If ds_tag654 = "1" Then
                    g1.DrawString(Label25.Text.Trim, newFont654, Brushes.Black, New RectangleF(ds_X654, ds_Y654, ds_L654, ds_W654), sf654)
                End If

                Try
                    ' Columns taa733–taa743 place TextBox41. An error here skips only this field.
                    Dim ds_tag733 As String = data_row12.Item("taa733")
                    Dim ds_L733 As String = data_row12.Item("taa734")
                    Dim ds_W733 As String = data_row12.Item("taa735")
                    Dim ds_Y733 As String = data_row12.Item("taa736")
                    Dim ds_X733 As String = data_row12.Item("taa737")
                    Dim ds_R733 As String = data_row12.Item("taa738")
                    Dim ds_C733 As String = data_row12.Item("taa739")
                    Dim ds_pos_tag733 As String = data_row12.Item("taa740")
                    Dim ds_size733 As String = data_row12.Item("taa741")
                    Dim ds_pos733 As String = data_row12.Item("taa742")
                    Dim ds_align733 As String = data_row12.Item("taa743")

                    Dim newFont733 As System.Drawing.Font = New System.Drawing.Font(ds_R733, ds_C733, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

                    Dim sf733 As New StringFormat()
                    If ds_align733 = "1" Then
                        sf733.Alignment = StringAlignment.Far
                    ElseIf ds_align733 = 2 Then
                        sf733.Alignment = StringAlignment.Center
                    ElseIf ds_align733 = 3 Then
                        sf733.Alignment = StringAlignment.Near
                    End If

                    ' TextBox41 is drawn untrimmed. A failure here is absorbed by this block's own
                    ' Catch.
                    If ds_tag733 = "1" Then
                        g1.DrawString(TextBox41.Text, newFont733, Brushes.Black, New RectangleF(ds_X733, ds_Y733, ds_L733, ds_W733), sf733)
                    End If

                Catch ex As Exception

                End Try

                ' Columns taa217–taa227 place TextBox6.
                Dim ds_tag217 As String = data_row12.Item("taa217")
                Dim ds_L217 As String = data_row12.Item("taa218")
                Dim ds_W217 As String = data_row12.Item("taa219")
                Dim ds_Y217 As String = data_row12.Item("taa220")
                Dim ds_X217 As String = data_row12.Item("taa221")
                Dim ds_R217 As String = data_row12.Item("taa222")
                Dim ds_C217 As String = data_row12.Item("taa223")
                Dim ds_pos_tag217 As String = data_row12.Item("taa224")
                Dim ds_size217 As String = data_row12.Item("taa225")
                Dim ds_pos217 As String = data_row12.Item("taa226")
                Dim ds_align217 As String = data_row12.Item("taa227")

                ' TextBox6's font comes from taa222 and taa223, and this block has no inner Try.
                Dim newFont217 As System.Drawing.Font = New System.Drawing.Font(ds_R217, ds_C217, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf217 As New StringFormat()
                If ds_align217 = "1" Then
                    sf217.Alignment = StringAlignment.Far
                ElseIf ds_align217 = 2 Then
                    sf217.Alignment = StringAlignment.Center
                ElseIf ds_align217 = 3 Then
                    sf217.Alignment = StringAlignment.Near
                End If
                ' TextBox6 is drawn as typed, in the box from taa218 to taa221.
                If ds_tag217 = "1" Then
                    g1.DrawString(TextBox6.Text, newFont217, Brushes.Black, New RectangleF(ds_X217, ds_Y217, ds_L217, ds_W217), sf217)
                End If

                '-----
                Dim ds_tag228 As String = data_row12.Item("taa228")
                ' Columns taa228–taa238 place the amount exactly as typed in TextBox17.
                Dim ds_L228 As String = data_row12.Item("taa229")
                Dim ds_W228 As String = data_row12.Item("taa230")
                Dim ds_Y228 As String = data_row12.Item("taa231")
                Dim ds_X228 As String = data_row12.Item("taa232")
                Dim ds_R228 As String = data_row12.Item("taa233")
                Dim ds_C228 As String = data_row12.Item("taa234")
                Dim ds_pos_tag228 As String = data_row12.Item("taa235")
                Dim ds_size228 As String = data_row12.Item("taa236")
                Dim ds_pos228 As String = data_row12.Item("taa237")
                Dim ds_align228 As String = data_row12.Item("taa238")

                ' The raw amount gets its own font from taa233 and taa234, separate from the font
                ' used for its words.
                Dim newFont228 As System.Drawing.Font = New System.Drawing.Font(ds_R228, ds_C228, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf228 As New StringFormat()
                If ds_align228 = "1" Then
                    sf228.Alignment = StringAlignment.Far
                ElseIf ds_align228 = 2 Then
                    sf228.Alignment = StringAlignment.Center
                ElseIf ds_align228 = 3 Then
                    sf228.Alignment = StringAlignment.Near
                End If
                ' The raw amount and its words can sit in different boxes, and both come from
                ' TextBox17 as read on this page.
                If ds_tag228 = "1" Then
                    g1.DrawString(TextBox17.Text.Trim, newFont228, Brushes.Black, New RectangleF(ds_X228, ds_Y228, ds_L228, ds_W228), sf228)
                End If

                '----------- amount in words
                Dim ds_tag239 As String = data_row12.Item("taa239")
                ' Columns taa239–taa249 place the amount in words, ds_M1, built before any layout
                ' was read.
                Dim ds_L239 As String = data_row12.Item("taa240")
                Dim ds_W239 As String = data_row12.Item("taa241")
                Dim ds_Y239 As String = data_row12.Item("taa242")
                Dim ds_X239 As String = data_row12.Item("taa243")
                Dim ds_R239 As String = data_row12.Item("taa244")
                Dim ds_C239 As String = data_row12.Item("taa245")
                Dim ds_pos_tag239 As String = data_row12.Item("taa246")
                Dim ds_size239 As String = data_row12.Item("taa247")
                Dim ds_pos239 As String = data_row12.Item("taa248")
                Dim ds_align239 As String = data_row12.Item("taa249")

                Dim newFont239 As System.Drawing.Font = New System.Drawing.Font(ds_R239, ds_C239, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf239 As New StringFormat()
                If ds_align239 = "1" Then
                    sf239.Alignment = StringAlignment.Far
                ElseIf ds_align239 = 2 Then
                    sf239.Alignment = StringAlignment.Center
                ElseIf ds_align239 = 3 Then
                    sf239.Alignment = StringAlignment.Near
                End If
                ' ds_M1 can be long, so W needs room for wrapped lines. Text below the bottom edge
                ' of the box is clipped.
                If ds_tag239 = "1" Then
                    g1.DrawString(ds_M1, newFont239, Brushes.Black, New RectangleF(ds_X239, ds_Y239, ds_L239, ds_W239), sf239)
                End If

                '--------------------------
                Dim ds_tag250 As String = data_row12.Item("taa250")
                ' Columns taa250–taa260 place ToolStripLabel3.
                Dim ds_L250 As String = data_row12.Item("taa251")
                Dim ds_W250 As String = data_row12.Item("taa252")
                Dim ds_Y250 As String = data_row12.Item("taa253")
                Dim ds_X250 As String = data_row12.Item("taa254")
                Dim ds_R250 As String = data_row12.Item("taa255")
                Dim ds_C250 As String = data_row12.Item("taa256")
                Dim ds_pos_tag250 As String = data_row12.Item("taa257")
                Dim ds_size250 As String = data_row12.Item("taa258")
                Dim ds_pos250 As String = data_row12.Item("taa259")
                Dim ds_align250 As String = data_row12.Item("taa260")

                Dim newFont250 As System.Drawing.Font = New System.Drawing.Font(ds_R250, ds_C250, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf250 As New StringFormat()
                If ds_align250 = "1" Then
                    sf250.Alignment = StringAlignment.Far
                ElseIf ds_align250 = 2 Then
                    sf250.Alignment = StringAlignment.Center
                ElseIf ds_align250 = 3 Then
                    sf250.Alignment = StringAlignment.Near
                End If
                ' ToolStripLabel3's text is drawn as it stands.
                If ds_tag250 = "1" Then
                    g1.DrawString(ToolStripLabel3.Text, newFont250, Brushes.Black, New RectangleF(ds_X250, ds_Y250, ds_L250, ds_W250), sf250)
                End If

                '-------------
                Dim ds_tag261 As String = data_row12.Item("taa261")
                ' Columns taa261–taa271 place ToolStripComboBox3.
                Dim ds_L261 As String = data_row12.Item("taa262")
                Dim ds_W261 As String = data_row12.Item("taa263")
                Dim ds_Y261 As String = data_row12.Item("taa264")
                Dim ds_X261 As String = data_row12.Item("taa265")
                Dim ds_R261 As String = data_row12.Item("taa266")
                Dim ds_C261 As String = data_row12.Item("taa267")
                Dim ds_pos_tag261 As String = data_row12.Item("taa268")
                Dim ds_size261 As String = data_row12.Item("taa269")
                Dim ds_pos261 As String = data_row12.Item("taa270")
                Dim ds_align261 As String = data_row12.Item("taa271")

                Dim newFont261 As System.Drawing.Font = New System.Drawing.Font(ds_R261, ds_C261, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf261 As New StringFormat()
                If ds_align261 = "1" Then
                    sf261.Alignment = StringAlignment.Far
                ElseIf ds_align261 = 2 Then
                    sf261.Alignment = StringAlignment.Center
                ElseIf ds_align261 = 3 Then
                    sf261.Alignment = StringAlignment.Near
                End If
                ' ToolStripComboBox3's displayed text is drawn without trimming.
                If ds_tag261 = "1" Then
                    g1.DrawString(ToolStripComboBox3.Text, newFont261, Brushes.Black, New RectangleF(ds_X261, ds_Y261, ds_L261, ds_W261), sf261)
                End If

                '-----
                f_Total = Val(Label29.Text) + Val(TextBox17.Text.Trim)

                ' The total placed by this block is Val(Label29) plus Val(TextBox17). Val reads
                ' only up to the first character it can't use and always treats "." as the decimal
                ' point. "15" and "100.50" give 115.5, while "1,250.00" counts as 1.
                Dim ds_tag272 As String = data_row12.Item("taa272")
                Dim ds_L272 As String = data_row12.Item("taa273")
                Dim ds_W272 As String = data_row12.Item("taa274")
                Dim ds_Y272 As String = data_row12.Item("taa275")
                Dim ds_X272 As String = data_row12.Item("taa276")
                Dim ds_R272 As String = data_row12.Item("taa277")
                Dim ds_C272 As String = data_row12.Item("taa278")
                Dim ds_pos_tag272 As String = data_row12.Item("taa279")
                Dim ds_size272 As String = data_row12.Item("taa280")
                Dim ds_pos272 As String = data_row12.Item("taa281")
                Dim ds_align272 As String = data_row12.Item("taa282")

                ' The total's font comes from taa277 and taa278.
                Dim newFont272 As System.Drawing.Font = New System.Drawing.Font(ds_R272, ds_C272, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf272 As New StringFormat()
                If ds_align272 = "1" Then
                    sf272.Alignment = StringAlignment.Far
                ElseIf ds_align272 = 2 Then
                    sf272.Alignment = StringAlignment.Center
                ElseIf ds_align272 = 3 Then
                    sf272.Alignment = StringAlignment.Near
                End If
                If ds_tag272 = "1" Then
                    ' f_Total is converted to text with the current culture and no fixed number of
                    ' decimals.
                    g1.DrawString(f_Total, newFont272, Brushes.Black, New RectangleF(ds_X272, ds_Y272, ds_L272, ds_W272), sf272)
                End If

                '---------------------------
                Dim ds_tag283 As String = data_row12.Item("taa283")
                ' Three fixed captions follow, each with its own text in the column right after
                ' its switch: taa284 here, then taa296 and taa308.
                Dim ds_txt283 As String = data_row12.Item("taa284")
                Dim ds_L283 As String = data_row12.Item("taa285")
                Dim ds_W283 As String = data_row12.Item("taa286")
                Dim ds_Y283 As String = data_row12.Item("taa287")
                Dim ds_X283 As String = data_row12.Item("taa288")
                Dim ds_R283 As String = data_row12.Item("taa289")
                Dim ds_C283 As String = data_row12.Item("taa290")
                Dim ds_pos_tag283 As String = data_row12.Item("taa291")
                Dim ds_size283 As String = data_row12.Item("taa292")
                Dim ds_pos283 As String = data_row12.Item("taa293")
                Dim ds_align283 As String = data_row12.Item("taa294")

                Dim newFont283 As System.Drawing.Font = New System.Drawing.Font(ds_R283, ds_C283, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf283 As New StringFormat()
                If ds_align283 = "1" Then
                    sf283.Alignment = StringAlignment.Far
                ElseIf ds_align283 = 2 Then
                    sf283.Alignment = StringAlignment.Center
                ElseIf ds_align283 = 3 Then
                    sf283.Alignment = StringAlignment.Near
                End If
                ' The caption in taa284 is printed exactly as stored in the layout row, so editing
                ' the table changes its wording.
                If ds_tag283 = "1" Then
                    g1.DrawString(ds_txt283, newFont283, Brushes.Black, New RectangleF(ds_X283, ds_Y283, ds_L283, ds_W283), sf283)
                End If

                '---------------------------
                Dim ds_tag295 As String = data_row12.Item("taa295")
                ' The caption text is taa296, placed by taa297–taa306.
                Dim ds_txt295 As String = data_row12.Item("taa296")
                Dim ds_L295 As String = data_row12.Item("taa297")
                Dim ds_W295 As String = data_row12.Item("taa298")
                Dim ds_Y295 As String = data_row12.Item("taa299")
                Dim ds_X295 As String = data_row12.Item("taa300")
                Dim ds_R295 As String = data_row12.Item("taa301")
                Dim ds_C295 As String = data_row12.Item("taa302")
                Dim ds_pos_tag295 As String = data_row12.Item("taa303")
                Dim ds_size295 As String = data_row12.Item("taa304")
                Dim ds_pos295 As String = data_row12.Item("taa305")
                Dim ds_align295 As String = data_row12.Item("taa306")

                Dim newFont295 As System.Drawing.Font = New System.Drawing.Font(ds_R295, ds_C295, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf295 As New StringFormat()
                If ds_align295 = "1" Then
                    sf295.Alignment = StringAlignment.Far
                ElseIf ds_align295 = 2 Then
                    sf295.Alignment = StringAlignment.Center
                ElseIf ds_align295 = 3 Then
                    sf295.Alignment = StringAlignment.Near
                End If
                ' The caption in taa296 is printed as stored whenever taa295 is "1".
                If ds_tag295 = "1" Then
                    g1.DrawString(ds_txt295, newFont295, Brushes.Black, New RectangleF(ds_X295, ds_Y295, ds_L295, ds_W295), sf295)
                End If

                '---------------------------
                Dim ds_tag307 As String = data_row12.Item("taa307")
                ' The caption text is taa308, placed by taa309–taa318.
                Dim ds_txt307 As String = data_row12.Item("taa308")
                Dim ds_L307 As String = data_row12.Item("taa309")
                Dim ds_W307 As String = data_row12.Item("taa310")
                Dim ds_Y307 As String = data_row12.Item("taa311")
                Dim ds_X307 As String = data_row12.Item("taa312")
                Dim ds_R307 As String = data_row12.Item("taa313")
                Dim ds_C307 As String = data_row12.Item("taa314")
                Dim ds_pos_tag307 As String = data_row12.Item("taa315")
                Dim ds_size307 As String = data_row12.Item("taa316")
                Dim ds_pos307 As String = data_row12.Item("taa317")
                Dim ds_align307 As String = data_row12.Item("taa318")

                Dim newFont307 As System.Drawing.Font = New System.Drawing.Font(ds_R307, ds_C307, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf307 As New StringFormat()
                If ds_align307 = "1" Then
                    sf307.Alignment = StringAlignment.Far
                ElseIf ds_align307 = 2 Then
                    sf307.Alignment = StringAlignment.Center
                ElseIf ds_align307 = 3 Then
                    sf307.Alignment = StringAlignment.Near
                End If
                ' This caption's size in taa314 also serves as the fallback size for the next
                ' three captions.
                If ds_tag307 = "1" Then
                    g1.DrawString(ds_txt307, newFont307, Brushes.Black, New RectangleF(ds_X307, ds_Y307, ds_L307, ds_W307), sf307)
                End If

                '---------------------------
                Dim ds_tag665 As String = data_row12.Item("taa665")
                ' The caption text is taa666, with its switch in taa665.
                Dim ds_txt665 As String = data_row12.Item("taa666")
                Dim ds_L665 As String = data_row12.Item("taa667")
                Dim ds_W665 As String = data_row12.Item("taa668")
                Dim ds_Y665 As String = data_row12.Item("taa669")
                Dim ds_X665 As String = data_row12.Item("taa670")
                Dim ds_R665 As String = data_row12.Item("taa671")
                Dim ds_C665 As String = data_row12.Item("taa672")
                Dim ds_pos_tag665 As String = data_row12.Item("taa673")
                Dim ds_size665 As String = data_row12.Item("taa674")
                Dim ds_pos665 As String = data_row12.Item("taa675")
                Dim ds_align665 As String = data_row12.Item("taa676")

                ' An empty size, the stored default of taa672, taa684 and taa696, keeps taa314's size.
                Dim newFont665 As System.Drawing.Font = New System.Drawing.Font(ds_R665, If(Val(ds_C665) = 0, ds_C307, ds_C665), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf665 As New StringFormat()
                If ds_align665 = "1" Then
                    sf665.Alignment = StringAlignment.Far
                ElseIf ds_align665 = 2 Then
                    sf665.Alignment = StringAlignment.Center
                ElseIf ds_align665 = 3 Then
                    sf665.Alignment = StringAlignment.Near
                End If
                ' With taa672 "" and taa314 "11", this caption prints in 11 pt. With taa672 "9",
                ' it prints in 9 pt.
                If ds_tag665 = "1" Then
                    g1.DrawString(ds_txt665, newFont665, Brushes.Black, New RectangleF(ds_X665, ds_Y665, ds_L665, ds_W665), sf665)
                End If

                '---------------------------
                Dim ds_tag677 As String = data_row12.Item("taa677")
                ' The caption text is taa678, with its switch in taa677.
                Dim ds_txt677 As String = data_row12.Item("taa678")
                Dim ds_L677 As String = data_row12.Item("taa679")
                Dim ds_W677 As String = data_row12.Item("taa680")
                Dim ds_Y677 As String = data_row12.Item("taa681")
                Dim ds_X677 As String = data_row12.Item("taa682")
                Dim ds_R677 As String = data_row12.Item("taa683")
                Dim ds_C677 As String = data_row12.Item("taa684")
                Dim ds_pos_tag677 As String = data_row12.Item("taa685")
                Dim ds_size677 As String = data_row12.Item("taa686")
                Dim ds_pos677 As String = data_row12.Item("taa678")
                Dim ds_align677 As String = data_row12.Item("taa688")

                ' Any size that Val reads as 0, such as "0" or "abc", also falls back to taa314's
                ' size.
                Dim newFont677 As System.Drawing.Font = New System.Drawing.Font(ds_R677, If(Val(ds_C677) = 0, ds_C307, ds_C677), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf677 As New StringFormat()
                If ds_align677 = "1" Then
                    sf677.Alignment = StringAlignment.Far
                ElseIf ds_align677 = 2 Then
                    sf677.Alignment = StringAlignment.Center
                ElseIf ds_align677 = 3 Then
                    sf677.Alignment = StringAlignment.Near
                End If
                ' The caption text comes from taa678, drawn as stored when taa677 is "1".
                If ds_tag677 = "1" Then
                    g1.DrawString(ds_txt677, newFont677, Brushes.Black, New RectangleF(ds_X677, ds_Y677, ds_L677, ds_W677), sf677)
                End If

                '---------------------------
                Dim ds_tag689 As String = data_row12.Item("taa689")
                ' The caption text is taa690, with its switch in taa689.
                Dim ds_txt689 As String = data_row12.Item("taa690")
                Dim ds_L689 As String = data_row12.Item("taa691")
                Dim ds_W689 As String = data_row12.Item("taa692")
                Dim ds_Y689 As String = data_row12.Item("taa693")
                Dim ds_X689 As String = data_row12.Item("taa694")
                Dim ds_R689 As String = data_row12.Item("taa695")
                Dim ds_C689 As String = data_row12.Item("taa696")
                Dim ds_pos_tag689 As String = data_row12.Item("taa697")
                Dim ds_size689 As String = data_row12.Item("taa698")
                Dim ds_pos689 As String = data_row12.Item("taa699")
                Dim ds_align689 As String = data_row12.Item("taa700")

                ' The same fallback applies: a zero-valued taa696 takes taa314's size.
                Dim newFont689 As System.Drawing.Font = New System.Drawing.Font(ds_R689, If(Val(ds_C689) = 0, ds_C307, ds_C689), System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                Dim sf689 As New StringFormat()
                If ds_align689 = "1" Then
                    sf689.Alignment = StringAlignment.Far
                ElseIf ds_align689 = 2 Then
                    sf689.Alignment = StringAlignment.Center
                ElseIf ds_align689 = 3 Then
                    sf689.Alignment = StringAlignment.Near
                End If
                ' The taa690 caption is the last fixed caption before the paid and remaining
                ' values.
                If ds_tag689 = "1" Then
                    g1.DrawString(ds_txt689, newFont689, Brushes.Black, New RectangleF(ds_X689, ds_Y689, ds_L689, ds_W689), sf689)
                End If

                '--- paid and remaining
                If data_row12.Item("taa331") = "1" Then
                    ' A hidden Label41 is overwritten with the full amount, so the remaining value
                    ' comes out 0. The new text stays on the form after printing.
                    If Not Label41.Visible Then
                        Label41.Text = TextBox17.Text.Trim
                    End If
                    ' taa331 alone decides whether both the paid and the remaining values print.
                    Dim ds_tag331 As String = data_row12.Item("taa331")
                    Dim ds_L331 As String = data_row12.Item("taa332")
                    Dim ds_W331 As String = data_row12.Item("taa333")
                    Dim ds_Y331 As String = data_row12.Item("taa334")
                    Dim ds_X331 As String = data_row12.Item("taa335")
                    Dim ds_R331 As String = data_row12.Item("taa336")
                    Dim ds_C331 As String = data_row12.Item("taa337")
                    Dim ds_pos_tag331 As String = data_row12.Item("taa338")
                    Dim ds_size331 As String = data_row12.Item("taa339")
                    Dim ds_pos331 As String = data_row12.Item("taa340")
                    Dim ds_align331 As String = data_row12.Item("taa341")
                    ' ds_rest is a Decimal built from two Val results. "500" and "200.25" give
                    ' 299.75.
                    Dim ds_rest As Decimal

                    ' The paid value uses taa336 and taa337 for its font, and the remaining value
                    ' uses taa347 and taa348.
                    Dim newFont331 As System.Drawing.Font = New System.Drawing.Font(ds_R331, ds_C331, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim sf331 As New StringFormat()
                    If ds_align331 = "1" Then
                        sf331.Alignment = StringAlignment.Far
                    ElseIf ds_align331 = 2 Then
                        sf331.Alignment = StringAlignment.Center
                    ElseIf ds_align331 = 3 Then
                        sf331.Alignment = StringAlignment.Near
                    End If

                    ' taa342 to taa352 give the remaining value its own box, font and alignment.
                    Dim ds_tag342 As String = data_row12.Item("taa342")
                    Dim ds_L342 As String = data_row12.Item("taa343")
                    Dim ds_W342 As String = data_row12.Item("taa344")
                    Dim ds_Y342 As String = data_row12.Item("taa345")
                    Dim ds_X342 As String = data_row12.Item("taa346")
                    Dim ds_R342 As String = data_row12.Item("taa347")
                    Dim ds_C342 As String = data_row12.Item("taa348")
                    Dim ds_pos_tag342 As String = data_row12.Item("taa349")
                    Dim ds_size342 As String = data_row12.Item("taa350")
                    Dim ds_pos342 As String = data_row12.Item("taa351")
                    Dim ds_align342 As String = data_row12.Item("taa352")

                    Dim newFont342 As System.Drawing.Font = New System.Drawing.Font(ds_R342, ds_C342, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
                    Dim sf342 As New StringFormat()
                    If ds_align342 = "1" Then
                        sf342.Alignment = StringAlignment.Far
                    ElseIf ds_align342 = 2 Then
                        sf342.Alignment = StringAlignment.Center
                    ElseIf ds_align342 = 3 Then
                        sf342.Alignment = StringAlignment.Near
                    End If

                    ' Label41's trimmed text is drawn as it is, so its number format is whatever
                    ' the label shows, while the remaining value below is reformatted with countn.
                    g1.DrawString(Label41.Text.Trim, newFont331, Brushes.Black, New RectangleF(ds_X331, ds_Y331, ds_L331, ds_W331), sf331)
                    ' The remaining value is the amount minus what Label41 shows, both read with
                    ' Val. For example, 500 and 200 give 300.
                    ds_rest = Val(TextBox17.Text.Trim) - Val(Label41.Text.Trim)
                    ' The Decimal is formatted with countn before it is drawn.
                    g1.DrawString(ds_rest.ToString(countn), newFont342, Brushes.Black, New RectangleF(ds_X342, ds_Y342, ds_L342, ds_W342), sf342)
                End If

            End If

        Catch ex As Exception
            ' Any failure outside the separately guarded fields stops drawing the rest of this
            ' page and shows the message. HasMorePages keeps whatever it was set to before the
            ' failure. A failure in the footer of a middle page therefore still lets the next page
            ' print.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2679")
        End Try

    End Sub

End Class
