' Draws one page of an invoice printout on PrintDocument1. It reads a layout template row from
' drarador014 and draws the form's current values into the boxes that row describes. Before
' drawing, the handler calls ToolStripTextBox1_Leave and Lap_datagridveiw1, then builds the amount
' in words from TextBox17. Header and footer groups are redrawn on every page. DataGridView1 rows
' are split across pages through the form-level from_row, to_row, row_voice and pageNum, and cr11
' marks the last row to print. Because from_row starts at to_row + 1 and pageNum only grows, the
' caller must set to_row to -1 and pageNum to 0 before each print job, so printing begins at row 0
' on page 1.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing


Partial Public Class Form103
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws one page of the invoice. The layout is read from drarador014 on every call. Header and
    ''' footer fields are drawn on every page, while grid rows carry on from the previous page
    ''' through from_row, to_row and pageNum. All positions are in millimetres and all font sizes in
    ''' points.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Everything below runs inside this Try, including the template query, every
        ' text-to-number conversion and every grid read. A failed query, a bad value outside the
        ' inner Try blocks or an out-of-range grid read ends up in the Catch at the bottom instead
        ' of leaving the PrintPage event.
        Try
            ' This runs on every page before any control is read, so whatever the Leave handler
            ' updates for invoice_id1 is in place for the values drawn below.
            ToolStripTextBox1.Text = invoice_id1
            ToolStripTextBox1_Leave(sender, e)

            Dim recordfont_2 As New Font("Arial", "12", FontStyle.Bold, GraphicsUnit.Point)
            Dim stringFormat_2 As New StringFormat(0, 1)
            Dim value_dr As Single = "0"
            Dim value_edit As String
            Dim tot_str1 As String

            ' This also runs on every page, before TextBox17 and DataGridView1 are read.
            Lap_datagridveiw1()
            Dim ware21, ware3, ware6, ware7, ware8 As String
            Dim exit_2 As String
            ' Trim removes surrounding spaces, so " 125.75 " splits the same way as "125.75" in
            ' the loop below. The index arithmetic there works on the trimmed length.
            ware21 = TextBox17.Text.Trim
            Dim length_year2 As Integer
            ' This builds the amount in words. TextBox17 is split at its first "." into an integer
            ' part and a fraction part, and Get_String_A turns each into words. For example,
            ' "125.75" gives 125 and 75, "125.5" gives 125 and 50, "125.05" gives 125 and 5, and
            ' ".5" gives 0 and 50.
            If ware21.Contains(".") Then
                ' length_year2 is the trimmed length, used below to take everything after the dot.
                ' For "125.75" it is 6.
                length_year2 = ware21.Length
                ' The upper bound is never reached. Contains has already shown that a "." exists
                ' below ware21.Length, and Exit For leaves at the first one.
                For i As Integer = 0 To 10000000
                    ' The scan checks one character at a time from the left, so when there are
                    ' several dots the split happens at the first one. For "1.2.3" the integer
                    ' part is "1" and the fraction part is "2.3".
                    If ware21.Substring(i, 1) = "." Then
                        Dim ware As String = ware21.Substring(0, i)
                        ' The fraction is everything after the dot. For "125.75", i is 3, so the
                        ' start is 4 and the length is 6 - 4 = 2, giving "75". For "125." the
                        ' length is 0 and exit_2 is empty.
                        exit_2 = ware21.Substring(i + 1, length_year2 - (i + 1))
                        ' A two-digit fraction goes through Val to drop a leading zero, so "05"
                        ' becomes "5". A one-digit fraction gets a trailing zero. If the text ends
                        ' in ".", the fraction is "" and is worded as zero.
                        If exit_2.Length = 2 Then
                            ' Val returns a Double, which is stored back as text, so "75" stays
                            ' "75" and "05" becomes "5". A fraction of three or more digits skips
                            ' both branches and is worded as a whole number. For example, "1.234"
                            ' gives 234.
                            exit_2 = Val(exit_2)
                        ElseIf exit_2.Length = 1 Then
                            exit_2 = exit_2 & "0"
                        End If
                        ' Val reads digits up to the first character it cannot use. A grouped
                        ' integer part such as "1,250" is therefore read as 1, and an empty
                        ' integer part is read as 0.
                        ware3 = Get_String_A(Val(ware))
                        ' The two parts are worded separately by the same Get_String_A, so the
                        ' fraction is spelled as a whole number of its own, not as a decimal of
                        ' the integer part.
                        ware7 = Get_String_A(Val(exit_2))
                        ' The words line reads: integer words, the text of ComboBox3, the Arabic
                        ' "و", the fraction words, then bas511.
                        tot_str1 = ware3 & " " & ComboBox3.Text & " و " & ware7 & " " & bas511

                        Exit For
                    End If
                Next
            Else
                ' Without a ".", the whole value goes to Get_String_A and only ComboBox3's text
                ' follows; bas511 is not added.
                tot_str1 = Get_String_A(Val(TextBox17.Text.Trim))
                ' ComboBox3's text is appended as it stands. When it is empty, the words line ends
                ' in a single space.
                tot_str1 = tot_str1 & " " & ComboBox3.Text
            End If

            Dim myG_ As Graphics = e.Graphics

            Dim sf_right As New StringFormat()
            sf_right.FormatFlags = StringFormatFlags.DirectionRightToLeft
            Dim sf_center As New StringFormat()
            sf_center.Alignment = StringAlignment.Center
            Dim sf_left As New StringFormat()
            sf_left.Alignment = StringAlignment.Far

            ' myG_ and e.Graphics are the same object, so this sets millimetres for every
            ' coordinate, width and height taken from the template. Font sizes stay in points
            ' because each Font is built with GraphicsUnit.Point.
            myG_.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            ' This must match taa02 in drarador014 exactly; template rows of any other kind are not
            ' selected.
            Dim kind_print_ As String = "فاتورة"

            ' The string "1" is converted to Integer and back with CStr, so the query parameter is
            ' "1".
            Dim ID_NO As Integer = "1"
            ' In a custom format, "/" stands for the current culture's date separator, so the
            ' printed separator follows the culture.
            Dim date1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' "hh" is the 12-hour clock and "tt" is the culture's AM/PM designator, which is empty
            ' in cultures that define none.
            Dim time1 As String = Format(DateTimePicker2.Value, "hh:mm tt")


            ' When temp1 is "d", the template is chosen by taa164 = "1"; any other value is
            ' matched against taa04. Both queries also filter on the kind and snnb3, and order by
            ' serial.
            If temp1 = "d" Then

                ' The template is queried again on every page, so a template saved during a print
                ' job affects the later pages.
                strsql12 = "select * from drarador014 where taa164 = @taa164 and taa02= @taa02 and taa05= @taa05 order by serial"
                ' The adapter gets the query text and CSUD. Fill opens the connection when it
                ' finds it closed and closes it again afterwards. The query runs synchronously on
                ' every page, so slow database access delays each page of the job.
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' In the "d" branch the selector value is the string "1" for taa164. AddWithValue
                ' types each parameter from its .NET value, so all three parameters are sent as
                ' strings.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", CStr(ID_NO))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", kind_print_)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", snnb3)
                ' A new DataSet on each page keeps Tables(0) limited to this query's rows. Filling
                ' the previous DataSet again would add the same rows on top of the old ones, and
                ' kk12 would no longer point at this query's last row.
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' kk12 is the index of the last row, so when several templates match, the one with
                ' the highest serial is used. With no match it is -1, the whole drawing block is
                ' skipped, and the page comes out blank.
                kk12 = data_set12.Tables(0).Rows.Count - 1

            Else
                ' In this branch temp1 itself is the key compared with taa04. A temp1 with no
                ' matching template leaves kk12 at -1 and the page blank.
                strsql12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05 order by serial"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", temp1)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", kind_print_)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", snnb3)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' As in the other branch, when several templates share the same taa04, taa02 and
                ' taa05, the last row by serial is the one drawn.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If

            ' da_ is reused as the show flag for one group after another. Each group overwrites it
            ' before its own test, so a leftover value only matters where a later test reads da_
            ' without assigning it first.
            Dim da_, en_ As String
            Dim da_1, en_1, cen_, cen_1, inch_ As String
            Dim numb9 As String
            ' Everything drawn on the page depends on a template row being found, including the
            ' grid and the paging state. With none, from_row, to_row and pageNum keep their values
            ' and HasMorePages stays False, so the job ends on this blank page.
            If kk12 >= 0 Then

                ' Most groups below follow one column layout. The first column is the show flag
                ' ("1" shows), followed by width, height, y, x, font family and font size, and the
                ' last column is the alignment code. A NULL in any column read outside an inner
                ' Try cannot be converted to String, so the outer Catch stops the page.
                data_row12 = data_set12.Tables(0).Rows(kk12)

                'first Company name
                da_ = data_row12("taa06")
                ' The first group has a layout of its own, with the text in the second column:
                ' flag taa06, text taa07, width taa08, height taa09, y taa10, x taa11, font taa12,
                ' size taa13 and alignment taa17.
                da_1 = data_row12("taa07")
                cen_ = data_row12("taa08")
                cen_1 = data_row12("taa09")
                numb9 = data_row12("taa10")
                en_1 = data_row12("taa11")
                en_ = data_row12("taa12")
                Dim size_1 As String = data_row12("taa13")
                inch_ = data_row12("taa14")
                Dim number5 As String = data_row12("taa15")
                Dim number10 As String = data_row12("taa16")
                Dim number11 As String = data_row12("taa17")

                ' Each field's Font is built before its show flag is checked, so a hidden field
                ' still needs a positive numeric size. A zero or non-numeric size stops the page.
                ' An unknown family name is replaced by a default family rather than failing.
                Dim EN_1_skinj As New Font(en_, CSng(size_1), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_1 As New StringFormat
                ' Alignment codes: 1 puts text against the right edge of its box, 2 centres it,
                ' and 3 puts it against the left. Any other number keeps the default left
                ' alignment. The code is compared with "1" as text and then with 2 and 3 as
                ' numbers, so a non-numeric value fails the comparison and stops the page.
                If number11 = "1" Then
                    sf_1.Alignment = StringAlignment.Far
                ElseIf number11 = 2 Then
                    sf_1.Alignment = StringAlignment.Center
                ElseIf number11 = 3 Then
                    sf_1.Alignment = StringAlignment.Near
                End If
                ' The box is x taa11, y taa10, width taa08 and height taa09, each converted from
                ' text to Single in millimetres. For example, x 20, y 15, width 120 and height 10
                ' give a 120 by 10 mm box whose top-left corner is 20 mm across and 15 mm down
                ' from the drawing origin.
                If da_ = "1" Then
                    ' The printed text is taa07 itself, so this heading's wording is kept in the
                    ' template, not on the form.
                    myG_.DrawString(da_1, EN_1_skinj, Brushes.Black, New RectangleF(en_1, numb9, cen_, cen_1), sf_1)
                End If

                'take data
                da_ = data_row12("taa18")
                ' Second group, in the common layout: flag taa18, width taa19, height taa20, y
                ' taa21, x taa22, font taa23, size taa24 and alignment taa28. It prints
                ' now_number_bill as it stands.
                Dim number12 As String = data_row12("taa19")
                Dim number13 As String = data_row12("taa20")
                Dim number14 As String = data_row12("taa21")
                Dim number15 As String = data_row12("taa22")
                Dim sup_nameen As String = data_row12("taa23")
                Dim sup_nameen_size As String = data_row12("taa24")
                Dim number17 As String = data_row12("taa25")
                Dim number18 As String = data_row12("taa26")
                Dim number19 As String = data_row12("taa27")
                Dim number20 As String = data_row12("taa28")

                ' The size goes through CSng, which follows the current culture. A size such as
                ' "10.5" is read as ten and a half only where "." is the decimal separator, and an
                ' empty size throws into the outer Catch.
                Dim EN_2_skinj As New Font(sup_nameen, CSng(sup_nameen_size), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_2 As New StringFormat

                If number20 = "1" Then
                    sf_2.Alignment = StringAlignment.Far
                ElseIf number20 = 2 Then
                    sf_2.Alignment = StringAlignment.Center
                ElseIf number20 = 3 Then
                    sf_2.Alignment = StringAlignment.Near
                End If

                ' Show flags in these groups are compared as text, so only the exact string "1"
                ' shows a field, and " 1" or "1.0" leave it hidden. The picture flag further down
                ' goes through Val instead, so it accepts those forms.
                If da_ = "1" Then
                    ' Here x is taa22, y is taa21, width is taa19 and height is taa20.
                    myG_.DrawString(now_number_bill, EN_2_skinj, Brushes.Black, New RectangleF(number15, number14, number12, number13), sf_2)
                End If

                'take data
                da_ = data_row12("taa29")
                ' Third group: flag taa29, width taa30, height taa31, y taa32, x taa33, font
                ' taa34, size taa35 and alignment taa39. Its text depends on close_lan, which is
                ' tested further down.
                Dim number21 As String = data_row12("taa30")
                Dim number22 As String = data_row12("taa31")
                Dim number23 As String = data_row12("taa32")
                Dim number24 As String = data_row12("taa33")
                Dim sup_barcodeen As String = data_row12("taa34")
                Dim sup_barcodeen_size As String = data_row12("taa35")
                Dim number26 As String = data_row12("taa36")
                Dim number27 As String = data_row12("taa37")
                Dim number28 As String = data_row12("taa38")
                Dim number29 As String = data_row12("taa39")

                Dim EN_3_skinj As New Font(sup_barcodeen, CSng(sup_barcodeen_size), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_3 As New StringFormat
                If number29 = "1" Then
                    sf_3.Alignment = StringAlignment.Far
                ElseIf number29 = 2 Then
                    sf_3.Alignment = StringAlignment.Center
                ElseIf number29 = 3 Then
                    sf_3.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    ' close_lan chooses the text box to print: "1" or "3" prints TextBox2, and "2"
                    ' prints TextBox20. Any other value prints nothing for this field.
                    If close_lan = "1" Or close_lan = "3" Then
                        ' Both branches share this group's box and font. Switching close_lan
                        ' changes only which text box is read, not where the text lands or how it
                        ' is styled.
                        myG_.DrawString(TextBox2.Text.Trim, EN_3_skinj, Brushes.Black, New RectangleF(number24, number23, number21, number22), sf_3)
                    ElseIf close_lan = "2" Then
                        myG_.DrawString(TextBox20.Text.Trim, EN_3_skinj, Brushes.Black, New RectangleF(number24, number23, number21, number22), sf_3)
                    End If

                End If

                'take data
                da_ = data_row12("taa40")
                ' Fourth group: flag taa40, width taa41, height taa42, y taa43, x taa44, font
                ' taa45, size taa46 and alignment taa50. It prints TextBox3 trimmed.
                Dim number31 As String = data_row12("taa41")
                Dim number32 As String = data_row12("taa42")
                Dim number33 As String = data_row12("taa43")
                Dim number34 As String = data_row12("taa44")
                Dim sup_datnameen As String = data_row12("taa45")
                Dim sup_datnameen_size As String = data_row12("taa46")
                Dim number36 As String = data_row12("taa47")
                Dim number37 As String = data_row12("taa48")
                Dim number38 As String = data_row12("taa49")
                Dim number39 As String = data_row12("taa50")
                Dim EN_4_skinj As New Font(sup_datnameen, CSng(sup_datnameen_size), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_4 As New StringFormat
                If number39 = "1" Then
                    sf_4.Alignment = StringAlignment.Far
                ElseIf number39 = 2 Then
                    sf_4.Alignment = StringAlignment.Center
                ElseIf number39 = 3 Then
                    sf_4.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(TextBox3.Text.Trim, EN_4_skinj, Brushes.Black, New RectangleF(number34, number33, number31, number32), sf_4)
                End If
                ' The inner Try groups read columns that a template table may not have. A missing
                ' column, a NULL or a bad value there skips only that field and leaves the rest of
                ' the page intact.
                Try
                    'ددیکۆد

                    'take data
                    Dim number1001 As String = data_row12("taa417")
                    ' This group's flag is taa417 and the rest follow the common order: width
                    ' taa418, height taa419, y taa420, x taa421, font taa422, size taa423 and
                    ' alignment taa427. It prints TextBox15 trimmed.
                    Dim number1002 As String = data_row12("taa418")
                    Dim number1003 As String = data_row12("taa419")
                    Dim number1004 As String = data_row12("taa420")
                    Dim number1005 As String = data_row12("taa421")
                    Dim number1006 As String = data_row12("taa422")
                    Dim number1007 As String = data_row12("taa423")
                    Dim number1008 As String = data_row12("taa424")
                    Dim number1009 As String = data_row12("taa425")
                    Dim number1010 As String = data_row12("taa426")
                    Dim number1011 As String = data_row12("taa427")

                    ' The Font is built inside the Try, so a bad family size here skips only this
                    ' field. Outside an inner Try, the same bad size would end the whole page.
                    Dim EN_77_skinj As New Font(number1006, CSng(number1007), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_77 As New StringFormat
                    If number1011 = "1" Then
                        sf_77.Alignment = StringAlignment.Far
                    ElseIf number1011 = 2 Then
                        sf_77.Alignment = StringAlignment.Center
                    ElseIf number1011 = 3 Then
                        sf_77.Alignment = StringAlignment.Near
                    End If
                    If number1001 = "1" Then
                        myG_.DrawString(TextBox15.Text.Trim, EN_77_skinj, Brushes.Black, New RectangleF(number1005, number1004, number1002, number1003), sf_77)
                    End If

                Catch ex As Exception

                End Try
                Try
                    'ادارة

                    'take data
                    Dim number10011 As String = data_row12("taa701")
                    ' Flag taa701, width taa702, height taa703, y taa704, x taa705, font taa706,
                    ' size taa707 and alignment taa711. It prints TextBox28 trimmed, and any
                    ' failure inside this Try leaves out only this field.
                    Dim number10012 As String = data_row12("taa702")
                    Dim number10013 As String = data_row12("taa703")
                    Dim number10014 As String = data_row12("taa704")
                    Dim number10015 As String = data_row12("taa705")
                    Dim number10016 As String = data_row12("taa706")
                    Dim number10017 As String = data_row12("taa707")
                    Dim number10018 As String = data_row12("taa708")
                    Dim number10019 As String = data_row12("taa709")
                    Dim number10110 As String = data_row12("taa710")
                    Dim number10111 As String = data_row12("taa711")

                    Dim EN_788_skinj As New Font(number10016, CSng(number10017), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_788 As New StringFormat
                    If number10111 = "1" Then
                        sf_788.Alignment = StringAlignment.Far
                    ElseIf number10111 = 2 Then
                        sf_788.Alignment = StringAlignment.Center
                    ElseIf number10111 = 3 Then
                        sf_788.Alignment = StringAlignment.Near
                    End If
                    If number10011 = "1" Then
                        myG_.DrawString(TextBox28.Text.Trim, EN_788_skinj, Brushes.Black, New RectangleF(number10015, number10014, number10012, number10013), sf_788)
                    End If

                Catch ex As Exception

                End Try
                Try

                    ' The flag goes through Val, so surrounding spaces do not matter; the other
                    ' four values are converted to Integer. x is taa748, y is taa747, width is
                    ' taa745 and height is taa746, all in millimetres.
                    Dim number4111 As Integer = Val(data_row12("taa744"))
                    ' Conversion to Integer rounds a fractional value to a whole millimetre, with
                    ' halves going to the even number: "12.5" gives 12 and "13.5" gives 14.
                    ' DrawImage then scales the picture to fill the given width and height.
                    Dim number4112 As Integer = data_row12("taa745")
                    Dim number4113 As Integer = data_row12("taa746")
                    Dim number4114 As Integer = data_row12("taa747")
                    Dim number4115 As Integer = data_row12("taa748")

                    ' Val reads the flag as a number, so "1", " 1" and "01" all draw the picture,
                    ' while "2" or an empty flag do not.
                    If number4111 = 1 Then
                        ' If PictureBox7 has no image, DrawImage throws and the surrounding Catch
                        ' skips only the picture.
                        myG_.DrawImage(PictureBox7.Image, number4115, number4114, number4112, number4113)
                    End If
                Catch ex As Exception

                End Try
                ' This group uses a different column layout: width taa438, height taa439, y
                ' taa440, x taa441, font taa442 with size taa443, and alignment taa447.
                Try
                    Dim show_store As String = data_row12("taa437")
                    Dim stapnameen As String = data_row12("taa438")
                    Dim stapnameen_size As String = data_row12("taa439")
                    Dim number41 As String = data_row12("taa440")
                    Dim number42 As String = data_row12("taa441")
                    Dim number43 As String = data_row12("taa442")
                    Dim number44 As String = data_row12("taa443")
                    Dim number45 As String = data_row12("taa444")
                    Dim number46 As String = data_row12("taa445")
                    Dim number47 As String = data_row12("taa446")
                    Dim number48 As String = data_row12("taa447")

                    Dim EN_7_skinj As New Font(number43, CSng(number44), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_7 As New StringFormat
                    If number48 = "1" Then
                        sf_7.Alignment = StringAlignment.Far
                    ElseIf number48 = 2 Then
                        sf_7.Alignment = StringAlignment.Center
                    ElseIf number48 = 3 Then
                        sf_7.Alignment = StringAlignment.Near
                    End If
                    ' k stays Nothing when close_lan is not 1, 2 or 3, and DrawString then draws
                    ' nothing.
                    Dim k As String
                    ' The store-name flag is compared as text, so only the exact string "1" shows
                    ' it. The surrounding Try means that a template without columns taa437 to
                    ' taa447 just loses this field.
                    If show_store = "1" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ' ComboBox19 is read for close_lan "1" and "3" and ComboBox20 for "2".
                            ' This matches the TextBox2 and TextBox20 choice made for the third
                            ' group.
                            k = ComboBox19.Text.Trim
                        ElseIf close_lan = "2" Then
                            k = ComboBox20.Text.Trim
                        End If
                        myG_.DrawString(k, EN_7_skinj, Brushes.Black, New RectangleF(number42, number41, stapnameen, stapnameen_size), sf_7)
                    End If

                Catch ex As Exception

                End Try
                'take data
                da_ = data_row12("taa51")
                ' Flag taa51, width taa52, height taa53, y taa54, x taa55, font taa56, size taa57
                ' and alignment taa61. number9 holds this alignment only until the row-number
                ' group overwrites it, which happens after this label is drawn.
                Dim number1 As String = data_row12("taa52")
                Dim number2 As String = data_row12("taa53")
                Dim number3 As String = data_row12("taa54")
                Dim number4 As String = data_row12("taa55")
                Dim numbe_1 As String = data_row12("taa56")
                Dim numbe_2 As String = data_row12("taa57")
                Dim number6 As String = data_row12("taa58")
                Dim number7 As String = data_row12("taa59")
                Dim number8 As String = data_row12("taa60")
                Dim number9 As String = data_row12("taa61")

                Dim EN_8_skinj As New Font(numbe_1, CSng(numbe_2), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_8 As New StringFormat
                If number9 = "1" Then
                    sf_8.Alignment = StringAlignment.Far
                ElseIf number9 = 2 Then
                    sf_8.Alignment = StringAlignment.Center
                ElseIf number9 = 3 Then
                    sf_8.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(Me.Label48.Text, EN_8_skinj, Brushes.Black, New RectangleF(number4, number3, number1, number2), sf_8)
                End If

                'take data
                da_ = data_row12("taa62")
                ' Flag taa62, width taa63, height taa64, y taa65, x taa66, font taa67, size taa68
                ' and alignment taa72.
                Dim n63 As String = data_row12("taa63")
                Dim n64 As String = data_row12("taa64")
                Dim n65 As String = data_row12("taa65")
                Dim n66 As String = data_row12("taa66")
                Dim n67 As String = data_row12("taa67")
                Dim n68 As String = data_row12("taa68")
                Dim n69 As String = data_row12("taa69")
                Dim n70 As String = data_row12("taa70")
                Dim n71 As String = data_row12("taa71")
                Dim n72 As String = data_row12("taa72")

                Dim EN_9_skinj As New Font(n67, CSng(n68), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_9 As New StringFormat
                If n72 = "1" Then
                    sf_9.Alignment = StringAlignment.Far
                ElseIf n72 = 2 Then
                    sf_9.Alignment = StringAlignment.Center
                ElseIf n72 = 3 Then
                    sf_9.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    ' ComboBox1.Text is drawn without Trim. Leading or trailing spaces in it take
                    ' up room in the box and shift centred or edge-aligned text.
                    myG_.DrawString(ComboBox1.Text, EN_9_skinj, Brushes.Black, New RectangleF(n66, n65, n63, n64), sf_9)
                End If

                'take data
                da_ = data_row12("taa73")
                ' Flag taa73, width taa74, height taa75, y taa76, x taa77, font taa78, size taa79
                ' and alignment taa83. The text is the formatted date from DateTimePicker1.
                Dim n74 As String = data_row12("taa74")
                Dim n75 As String = data_row12("taa75")
                Dim n76 As String = data_row12("taa76")
                Dim n77 As String = data_row12("taa77")
                Dim n78 As String = data_row12("taa78")
                Dim n79 As String = data_row12("taa79")
                Dim n80 As String = data_row12("taa80")
                Dim n81 As String = data_row12("taa81")
                Dim n82 As String = data_row12("taa82")
                Dim n83 As String = data_row12("taa83")

                Dim EN_10_skinj As New Font(n78, CSng(n79), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_10 As New StringFormat
                If n83 = "1" Then
                    sf_10.Alignment = StringAlignment.Far
                ElseIf n83 = 2 Then
                    sf_10.Alignment = StringAlignment.Center
                ElseIf n83 = 3 Then
                    sf_10.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    ' date1 was formatted once at the top of this handler from DateTimePicker1.
                    myG_.DrawString(date1, EN_10_skinj, Brushes.Black, New RectangleF(n77, n76, n74, n75), sf_10)
                End If
                '--------------------------------------------------------
                'take data
                da_ = data_row12("taa468")
                ' Flag taa468, width taa469, height taa470, y taa471, x taa472, font taa473, size
                ' taa474 and alignment taa478. It prints ToolStripComboBox2 trimmed.
                Dim number1121 As String = data_row12("taa469")
                Dim number1122 As String = data_row12("taa470")
                Dim number1123 As String = data_row12("taa471")
                Dim number1124 As String = data_row12("taa472")
                Dim number1125 As String = data_row12("taa473")
                Dim number1126 As String = data_row12("taa474")
                Dim number1127 As String = data_row12("taa475")
                Dim number1128 As String = data_row12("taa476")
                Dim number1129 As String = data_row12("taa477")
                Dim number1130 As String = data_row12("taa478")

                Dim EN_lap_skinj As New Font(number1125, CSng(number1126), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_lap As New StringFormat
                If number1130 = "1" Then
                    sf_lap.Alignment = StringAlignment.Far
                ElseIf number1130 = 2 Then
                    sf_lap.Alignment = StringAlignment.Center
                ElseIf number1130 = 3 Then
                    sf_lap.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(ToolStripComboBox2.Text.Trim, EN_lap_skinj, Brushes.Black, New RectangleF(number1124, number1123, number1121, number1122), sf_lap)
                End If

                da_ = data_row12("taa84")
                ' Flag taa84, width taa85, height taa86, y taa87, x taa88, font taa89, size taa90
                ' and alignment taa94. The text is the formatted time from DateTimePicker2.
                Dim number51 As String = data_row12("taa85")
                Dim number52 As String = data_row12("taa86")
                Dim number53 As String = data_row12("taa87")
                Dim number54 As String = data_row12("taa88")
                Dim number55 As String = data_row12("taa89")
                Dim number56 As String = data_row12("taa90")
                Dim number57 As String = data_row12("taa91")
                Dim number58 As String = data_row12("taa92")
                Dim number59 As String = data_row12("taa93")
                Dim number60 As String = data_row12("taa94")

                Dim EN_11_skinj As New Font(number55, CSng(number56), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_11 As New StringFormat
                If number60 = "1" Then
                    sf_11.Alignment = StringAlignment.Far
                ElseIf number60 = 2 Then
                    sf_11.Alignment = StringAlignment.Center
                ElseIf number60 = 3 Then
                    sf_11.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    ' time1 was formatted once at the top of this handler from DateTimePicker2.
                    myG_.DrawString(time1, EN_11_skinj, Brushes.Black, New RectangleF(number54, number53, number51, number52), sf_11)
                End If

                '-----------------------------------------------------------
                'take data
                da_ = data_row12("taa480")
                ' From here through taa644 the groups sit in consecutive blocks of eleven columns:
                ' flag, width, height, y, x, font, size, three more columns, then alignment. This
                ' block runs from taa480 to taa490 and prints TextBox31.
                Dim number73 As String = data_row12("taa481")
                Dim number74 As String = data_row12("taa482")
                Dim number75 As String = data_row12("taa483")
                Dim number76 As String = data_row12("taa484")
                Dim number77 As String = data_row12("taa485")
                Dim number78 As String = data_row12("taa486")
                Dim number79 As String = data_row12("taa487")
                Dim number80 As String = data_row12("taa488")
                Dim number81 As String = data_row12("taa489")
                Dim number82 As String = data_row12("taa490")

                Dim EN_35_skinj As New Font(number77, CSng(number78), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_35 As New StringFormat
                If number82 = "1" Then
                    sf_35.Alignment = StringAlignment.Far
                ElseIf number82 = 2 Then
                    sf_35.Alignment = StringAlignment.Center
                ElseIf number82 = 3 Then
                    sf_35.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox31.Text.Trim, EN_35_skinj, Brushes.Black, New RectangleF(number76, number75, number73, number74), sf_35)
                End If
                'take data
                da_ = data_row12("taa491")
                ' Block taa491 to taa501 prints TextBox19 trimmed. Its box is x taa495, y taa494,
                ' width taa492 and height taa493.
                Dim number83 As String = data_row12("taa492")
                Dim number84 As String = data_row12("taa493")
                Dim number85 As String = data_row12("taa494")
                Dim number86 As String = data_row12("taa495")
                Dim number87 As String = data_row12("taa496")
                Dim number88 As String = data_row12("taa497")
                Dim number89 As String = data_row12("taa498")
                Dim number90 As String = data_row12("taa499")
                Dim number91 As String = data_row12("taa500")
                Dim number92 As String = data_row12("taa501")

                Dim EN_36_skinj As New Font(number87, CSng(number88), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_36 As New StringFormat
                If number92 = "1" Then
                    sf_36.Alignment = StringAlignment.Far
                ElseIf number92 = 2 Then
                    sf_36.Alignment = StringAlignment.Center
                ElseIf number92 = 3 Then
                    sf_36.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox19.Text.Trim, EN_36_skinj, Brushes.Black, New RectangleF(number86, number85, number83, number84), sf_36)
                End If

                'take data
                da_ = data_row12("taa502")
                ' Block taa502 to taa512 prints TextBox32 trimmed. Its box is x taa506, y taa505,
                ' width taa503 and height taa504, with font taa507 at size taa508.
                Dim number93 As String = data_row12("taa503")
                Dim number94 As String = data_row12("taa504")
                Dim number95 As String = data_row12("taa505")
                Dim number96 As String = data_row12("taa506")
                Dim number97 As String = data_row12("taa507")
                Dim number98 As String = data_row12("taa508")
                Dim number99 As String = data_row12("taa509")
                Dim number100 As String = data_row12("taa510")
                Dim number101 As String = data_row12("taa511")
                Dim number102 As String = data_row12("taa512")

                Dim EN_37_skinj As New Font(number97, CSng(number98), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_37 As New StringFormat
                If number102 = "1" Then
                    sf_37.Alignment = StringAlignment.Far
                ElseIf number102 = 2 Then
                    sf_37.Alignment = StringAlignment.Center
                ElseIf number102 = 3 Then
                    sf_37.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox32.Text.Trim, EN_37_skinj, Brushes.Black, New RectangleF(number96, number95, number93, number94), sf_37)
                End If

                'take data
                da_ = data_row12("taa513")
                ' Block taa513 to taa523 prints Label78's text as it stands, without trimming,
                ' with alignment code taa523.
                Dim number103 As String = data_row12("taa514")
                Dim number104 As String = data_row12("taa515")
                Dim number105 As String = data_row12("taa516")
                Dim number106 As String = data_row12("taa517")
                Dim number107 As String = data_row12("taa518")
                Dim number108 As String = data_row12("taa519")
                Dim number109 As String = data_row12("taa520")
                Dim number110 As String = data_row12("taa521")
                Dim number111 As String = data_row12("taa522")
                Dim number112 As String = data_row12("taa523")

                Dim EN_38_skinj As New Font(number107, CSng(number108), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_38 As New StringFormat
                If number112 = "1" Then
                    sf_38.Alignment = StringAlignment.Far
                ElseIf number112 = 2 Then
                    sf_38.Alignment = StringAlignment.Center
                ElseIf number112 = 3 Then
                    sf_38.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(Me.Label78.Text, EN_38_skinj, Brushes.Black, New RectangleF(number106, number105, number103, number104), sf_38)
                End If
                'take data
                da_ = data_row12("taa524")
                ' Block taa524 to taa534 prints Label84's text untrimmed. Its box is x taa528, y
                ' taa527, width taa525 and height taa526.
                Dim number113 As String = data_row12("taa525")
                Dim number114 As String = data_row12("taa526")
                Dim number115 As String = data_row12("taa527")
                Dim number116 As String = data_row12("taa528")
                Dim number117 As String = data_row12("taa529")
                Dim number118 As String = data_row12("taa530")
                Dim number119 As String = data_row12("taa531")
                Dim number120 As String = data_row12("taa532")
                Dim number121 As String = data_row12("taa533")
                Dim number122 As String = data_row12("taa534")

                Dim EN_39_skinj As New Font(number117, CSng(number118), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_39 As New StringFormat
                If number122 = "1" Then
                    sf_39.Alignment = StringAlignment.Far
                ElseIf number122 = 2 Then
                    sf_39.Alignment = StringAlignment.Center
                ElseIf number122 = 3 Then
                    sf_39.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(Me.Label84.Text, EN_39_skinj, Brushes.Black, New RectangleF(number116, number115, number113, number114), sf_39)
                End If
                'take data
                da_ = data_row12("taa535")
                ' Block taa535 to taa545 prints TextBox33 trimmed, with font taa540 at size taa541
                ' and alignment code taa545.
                Dim number123 As String = data_row12("taa536")
                Dim number124 As String = data_row12("taa537")
                Dim number125 As String = data_row12("taa538")
                Dim number126 As String = data_row12("taa539")
                Dim number127 As String = data_row12("taa540")
                Dim number128 As String = data_row12("taa541")
                Dim number129 As String = data_row12("taa542")
                Dim number130 As String = data_row12("taa543")
                Dim number131 As String = data_row12("taa544")
                Dim number132 As String = data_row12("taa545")

                Dim EN_40_skinj As New Font(number127, CSng(number128), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_40 As New StringFormat
                If number132 = "1" Then
                    sf_40.Alignment = StringAlignment.Far
                ElseIf number132 = 2 Then
                    sf_40.Alignment = StringAlignment.Center
                ElseIf number132 = 3 Then
                    sf_40.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox33.Text.Trim, EN_40_skinj, Brushes.Black, New RectangleF(number126, number125, number123, number124), sf_40)
                End If
                'take data
                da_ = data_row12("taa546")
                ' Block taa546 to taa556 prints TextBox34 trimmed. Its box is x taa550, y taa549,
                ' width taa547 and height taa548.
                Dim number133 As String = data_row12("taa547")
                Dim number134 As String = data_row12("taa548")
                Dim number135 As String = data_row12("taa549")
                Dim number136 As String = data_row12("taa550")
                Dim number137 As String = data_row12("taa551")
                Dim number138 As String = data_row12("taa552")
                Dim number139 As String = data_row12("taa553")
                Dim number140 As String = data_row12("taa554")
                Dim number141 As String = data_row12("taa555")
                Dim number142 As String = data_row12("taa556")

                Dim EN_41_skinj As New Font(number137, CSng(number138), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_41 As New StringFormat
                If number142 = "1" Then
                    sf_41.Alignment = StringAlignment.Far
                ElseIf number142 = 2 Then
                    sf_41.Alignment = StringAlignment.Center
                ElseIf number142 = 3 Then
                    sf_41.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox34.Text.Trim, EN_41_skinj, Brushes.Black, New RectangleF(number136, number135, number133, number134), sf_41)
                End If
                'take data
                da_ = data_row12("taa557")
                ' Block taa557 to taa567 prints TextBox36, and the next block prints TextBox35.
                ' Block order follows the template columns, not the control numbers.
                Dim number143 As String = data_row12("taa558")
                Dim number144 As String = data_row12("taa559")
                Dim number145 As String = data_row12("taa560")
                Dim number146 As String = data_row12("taa561")
                Dim number147 As String = data_row12("taa562")
                Dim number148 As String = data_row12("taa563")
                Dim number149 As String = data_row12("taa564")
                Dim number150 As String = data_row12("taa565")
                Dim number151 As String = data_row12("taa566")
                Dim number152 As String = data_row12("taa567")

                Dim EN_42_skinj As New Font(number147, CSng(number148), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_42 As New StringFormat
                If number152 = "1" Then
                    sf_42.Alignment = StringAlignment.Far
                ElseIf number152 = 2 Then
                    sf_42.Alignment = StringAlignment.Center
                ElseIf number152 = 3 Then
                    sf_42.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox36.Text.Trim, EN_42_skinj, Brushes.Black, New RectangleF(number146, number145, number143, number144), sf_42)
                End If
                'take data
                da_ = data_row12("taa568")
                ' Block taa568 to taa578 prints TextBox35 trimmed, with font taa573 at size
                ' taa574.
                Dim number153 As String = data_row12("taa569")
                Dim number154 As String = data_row12("taa570")
                Dim number155 As String = data_row12("taa571")
                Dim number156 As String = data_row12("taa572")
                Dim number157 As String = data_row12("taa573")
                Dim number158 As String = data_row12("taa574")
                Dim number159 As String = data_row12("taa575")
                Dim number160 As String = data_row12("taa576")
                Dim number161 As String = data_row12("taa577")
                Dim number162 As String = data_row12("taa578")

                Dim EN_43_skinj As New Font(number157, CSng(number158), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_43 As New StringFormat
                If number162 = "1" Then
                    sf_43.Alignment = StringAlignment.Far
                ElseIf number162 = 2 Then
                    sf_43.Alignment = StringAlignment.Center
                ElseIf number162 = 3 Then
                    sf_43.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox35.Text.Trim, EN_43_skinj, Brushes.Black, New RectangleF(number156, number155, number153, number154), sf_43)
                End If

                'take data
                da_ = data_row12("taa579")
                ' Block taa579 to taa589 prints datese4. It is not assigned in this handler, so it
                ' shows whatever value it holds when the page is drawn.
                Dim number163 As String = data_row12("taa580")
                Dim number164 As String = data_row12("taa581")
                Dim number165 As String = data_row12("taa582")
                Dim number166 As String = data_row12("taa583")
                Dim number167 As String = data_row12("taa584")
                Dim number168 As String = data_row12("taa585")
                Dim number169 As String = data_row12("taa586")
                Dim number170 As String = data_row12("taa587")
                Dim number171 As String = data_row12("taa588")
                Dim number172 As String = data_row12("taa589")

                Dim EN_44_skinj As New Font(number167, CSng(number168), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_44 As New StringFormat
                If number172 = "1" Then
                    sf_44.Alignment = StringAlignment.Far
                ElseIf number172 = 2 Then
                    sf_44.Alignment = StringAlignment.Center
                ElseIf number172 = 3 Then
                    sf_44.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(datese4, EN_44_skinj, Brushes.Black, New RectangleF(number166, number165, number163, number164), sf_44)
                End If
                'take data
                da_ = data_row12("taa590")
                ' Block taa590 to taa600 prints tt_time1. Like datese4, it is read here but not
                ' set.
                Dim number173 As String = data_row12("taa591")
                Dim number174 As String = data_row12("taa592")
                Dim number175 As String = data_row12("taa593")
                Dim number176 As String = data_row12("taa594")
                Dim number177 As String = data_row12("taa595")
                Dim number178 As String = data_row12("taa596")
                Dim number179 As String = data_row12("taa597")
                Dim number180 As String = data_row12("taa598")
                Dim number181 As String = data_row12("taa599")
                Dim number182 As String = data_row12("taa600")

                Dim EN_45_skinj As New Font(number177, CSng(number178), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_45 As New StringFormat
                If number182 = "1" Then
                    sf_45.Alignment = StringAlignment.Far
                ElseIf number182 = 2 Then
                    sf_45.Alignment = StringAlignment.Center
                ElseIf number182 = 3 Then
                    sf_45.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(tt_time1, EN_45_skinj, Brushes.Black, New RectangleF(number176, number175, number173, number174), sf_45)
                End If
                'take data
                da_ = data_row12("taa601")
                ' Block taa601 to taa611 prints TextBox11 trimmed. Its box is x taa605, y taa604,
                ' width taa602 and height taa603.
                Dim number183 As String = data_row12("taa602")
                Dim number184 As String = data_row12("taa603")
                Dim number185 As String = data_row12("taa604")
                Dim number186 As String = data_row12("taa605")
                Dim number187 As String = data_row12("taa606")
                Dim number188 As String = data_row12("taa607")
                Dim number189 As String = data_row12("taa608")
                Dim number190 As String = data_row12("taa609")
                Dim number191 As String = data_row12("taa610")
                Dim number192 As String = data_row12("taa611")

                Dim EN_46_skinj As New Font(number187, CSng(number188), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_46 As New StringFormat
                If number192 = "1" Then
                    sf_46.Alignment = StringAlignment.Far
                ElseIf number192 = 2 Then
                    sf_46.Alignment = StringAlignment.Center
                ElseIf number192 = 3 Then
                    sf_46.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox11.Text.Trim, EN_46_skinj, Brushes.Black, New RectangleF(number186, number185, number183, number184), sf_46)
                End If

                'take data
                da_ = data_row12("taa612")
                ' Block taa612 to taa622 prints TextBox12 trimmed. Its box is x taa616, y taa615,
                ' width taa613 and height taa614.
                Dim number193 As String = data_row12("taa613")
                Dim number194 As String = data_row12("taa614")
                Dim number195 As String = data_row12("taa615")
                Dim number196 As String = data_row12("taa616")
                Dim number197 As String = data_row12("taa617")
                Dim number198 As String = data_row12("taa618")
                Dim number199 As String = data_row12("taa619")
                Dim number200 As String = data_row12("taa620")
                Dim number201 As String = data_row12("taa621")
                Dim number202 As String = data_row12("taa622")

                Dim EN_47_skinj As New Font(number197, CSng(number198), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_47 As New StringFormat
                If number202 = "1" Then
                    sf_47.Alignment = StringAlignment.Far
                ElseIf number202 = 2 Then
                    sf_47.Alignment = StringAlignment.Center
                ElseIf number202 = 3 Then
                    sf_47.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox12.Text.Trim, EN_47_skinj, Brushes.Black, New RectangleF(number196, number195, number193, number194), sf_47)
                End If

                'take data
                da_ = data_row12("taa623")
                ' Block taa623 to taa633 prints TextBox13 trimmed. Its box is x taa627, y taa626,
                ' width taa624 and height taa625.
                Dim number203 As String = data_row12("taa624")
                Dim number204 As String = data_row12("taa625")
                Dim number205 As String = data_row12("taa626")
                Dim number206 As String = data_row12("taa627")
                Dim number207 As String = data_row12("taa628")
                Dim number208 As String = data_row12("taa629")
                Dim number209 As String = data_row12("taa630")
                Dim number210 As String = data_row12("taa631")
                Dim number211 As String = data_row12("taa632")
                Dim number212 As String = data_row12("taa633")

                Dim EN_48_skinj As New Font(number207, CSng(number208), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_48 As New StringFormat
                If number212 = "1" Then
                    sf_48.Alignment = StringAlignment.Far
                ElseIf number212 = 2 Then
                    sf_48.Alignment = StringAlignment.Center
                ElseIf number212 = 3 Then
                    sf_48.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox13.Text.Trim, EN_48_skinj, Brushes.Black, New RectangleF(number206, number205, number203, number204), sf_48)
                End If

                'take data
                da_ = data_row12("taa634")
                ' Block taa634 to taa644 prints TextBox14 trimmed. The block that starts at taa645
                ' belongs to grid column 20, not to the header.
                Dim number213 As String = data_row12("taa635")
                Dim number214 As String = data_row12("taa636")
                Dim number215 As String = data_row12("taa637")
                Dim number216 As String = data_row12("taa638")
                Dim number217 As String = data_row12("taa639")
                Dim number218 As String = data_row12("taa640")
                Dim number219 As String = data_row12("taa641")
                Dim number220 As String = data_row12("taa642")
                Dim number221 As String = data_row12("taa643")
                Dim number222 As String = data_row12("taa644")

                Dim EN_49_skinj As New Font(number217, CSng(number218), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_49 As New StringFormat
                If number222 = "1" Then
                    sf_49.Alignment = StringAlignment.Far
                ElseIf number222 = 2 Then
                    sf_49.Alignment = StringAlignment.Center
                ElseIf number222 = 3 Then
                    sf_49.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(TextBox14.Text.Trim, EN_49_skinj, Brushes.Black, New RectangleF(number216, number215, number213, number214), sf_49)
                End If
                '-----------------------------------------------------------
                'take data
                da_ = data_row12("taa448")
                ' Page-number group: flag taa448, width taa449, height taa450, y taa451, x taa452,
                ' font taa453, size taa454 and alignment taa458. Only its font and format are
                ' built here; the text is drawn once the page count is known.
                Dim number01 As String = data_row12("taa449")
                Dim number02 As String = data_row12("taa450")
                Dim number03 As String = data_row12("taa451")
                Dim number04 As String = data_row12("taa452")
                Dim number05 As String = data_row12("taa453")
                Dim number06 As String = data_row12("taa454")
                Dim number07 As String = data_row12("taa455")
                Dim number08 As String = data_row12("taa456")
                Dim number09 As String = data_row12("taa457")
                Dim number010 As String = data_row12("taa458")

                Dim EN_50_skinj As New Font(number05, CSng(number06), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_50 As New StringFormat
                If number010 = "1" Then
                    sf_50.Alignment = StringAlignment.Far
                ElseIf number010 = 2 Then
                    sf_50.Alignment = StringAlignment.Center
                ElseIf number010 = 3 Then
                    sf_50.Alignment = StringAlignment.Near
                End If

                ' Row-number column: flag taa459, width taa460, x taa461, font taa462 with size
                ' taa463, and alignment taa467. number9 is reused here and no longer holds the
                ' Label48 alignment.
                Dim number0011 As String = data_row12("taa459")
                Dim number0012 As String = data_row12("taa460")
                Dim number0013 As String = data_row12("taa461")
                Dim number0014 As String = data_row12("taa462")
                Dim number0015 As String = data_row12("taa463")
                Dim stapnam_size_detail_calss As String = data_row12("taa464")
                Dim number9_1 As String = data_row12("taa465")
                Dim stapnam_style_detail_calss As String = data_row12("taa466")
                number9 = data_row12("taa467")
                Dim EN_51_skinj As New Font(number0014, CSng(number0015), FontStyle.Bold, GraphicsUnit.Point)
                ' The grid formats are built with StringFormat(0, 1) and set LineAlignment to
                ' Near, so each cell's text starts at the top of its row box rather than being
                ' centred in it.
                Dim sf_51 As New StringFormat(0, 1)
                If number9 = "1" Then
                    sf_51.Alignment = StringAlignment.Far
                    sf_51.LineAlignment = StringAlignment.Near
                ElseIf number9 = 2 Then
                    sf_51.Alignment = StringAlignment.Center
                    sf_51.LineAlignment = StringAlignment.Near
                ElseIf number9 = 3 Then
                    sf_51.Alignment = StringAlignment.Far
                    sf_51.LineAlignment = StringAlignment.Near
                End If

                ' The grid-column groups list the flag, width, x, font and size, with the
                ' alignment code last. Their y and height come from the shared row position and
                ' row height. Column 0's group also holds the row height (taa97) and the first-row
                ' y (taa98).
                Dim number010072 As String = data_row12("taa95")
                ' Column 0: flag taa95, width taa96, row height taa97, first-row y taa98, x taa99,
                ' font taa100 with size taa101, and alignment taa105.
                Dim number010073 As String = data_row12("taa96")
                Dim number010074 As String = data_row12("taa97")

                Dim stapnameenstype1222 As String = data_row12("taa98")
                Dim number010071 As String = data_row12("taa99")
                Dim stapnameenstape2222 As String = data_row12("taa100")
                Dim stapnameenstape2222size As String = data_row12("taa101")
                Dim numberverme As String = data_row12("taa102")
                Dim number10001 As String = data_row12("taa103")
                Dim number10002 As String = data_row12("taa104")
                Dim number10003 As String = data_row12("taa105")
                Dim EN_1222_skinj As New Font(stapnameenstape2222, CSng(stapnameenstape2222size), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_52 As New StringFormat(0, 1)

                If number10003 = "1" Then
                    sf_52.Alignment = StringAlignment.Far
                    sf_52.LineAlignment = StringAlignment.Near
                ElseIf number10003 = 2 Then
                    sf_52.Alignment = StringAlignment.Center
                    sf_52.LineAlignment = StringAlignment.Near
                ElseIf number10003 = 3 Then
                    sf_52.Alignment = StringAlignment.Far
                    sf_52.LineAlignment = StringAlignment.Near
                End If

                ' Column 1 (and column 2): flag taa106, width taa107, x taa108, font taa109 with
                ' size taa110, and alignment taa114.
                Dim number6007 As String = data_row12("taa106")
                Dim number6008 As String = data_row12("taa107")
                Dim number6009 As String = data_row12("taa108")

                Dim stapnameenstype1621 As String = data_row12("taa109")
                Dim number6010 As String = data_row12("taa110")
                Dim stapnameenstape621 As String = data_row12("taa111")
                Dim stapnameenstape621size As String = data_row12("taa112")
                Dim number6000612 As String = data_row12("taa113")
                Dim number6012 As String = data_row12("taa114")

                ' Columns 1 and 2 and the end marker all draw with this font, so taa109 and taa110
                ' also set the marker's family and size.
                Dim EN_6012_skinj As New Font(stapnameenstype1621, CSng(number6010), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_6012 As New StringFormat(0, 1)

                If number6012 = "1" Then
                    sf_6012.Alignment = StringAlignment.Far
                    sf_6012.LineAlignment = StringAlignment.Near
                ElseIf number6012 = 2 Then
                    sf_6012.Alignment = StringAlignment.Center
                    sf_6012.LineAlignment = StringAlignment.Near
                ElseIf number6012 = 3 Then
                    sf_6012.Alignment = StringAlignment.Far
                    sf_6012.LineAlignment = StringAlignment.Near
                End If

                ' Column 4: flag taa115, width taa116, x taa117, font taa118 with size taa119, and
                ' alignment taa123.
                Dim number6013 As String = data_row12("taa115")
                Dim number6014 As String = data_row12("taa116")
                Dim number6015 As String = data_row12("taa117")

                Dim stapnameenstype1721 As String = data_row12("taa118")
                Dim number6016 As String = data_row12("taa119")
                Dim stapnameenstape721 As String = data_row12("taa120")
                Dim stapnameenstape721size As String = data_row12("taa121")
                Dim number60007 As String = data_row12("taa122")
                Dim number6017 As String = data_row12("taa123")

                Dim EN_6017_skinj As New Font(stapnameenstype1721, CSng(number6016), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_6017 As New StringFormat(0, 1)

                If number6017 = "1" Then
                    sf_6017.Alignment = StringAlignment.Far
                    sf_6017.LineAlignment = StringAlignment.Near
                ElseIf number6017 = 2 Then
                    sf_6017.Alignment = StringAlignment.Center
                    sf_6017.LineAlignment = StringAlignment.Near
                ElseIf number6017 = 3 Then
                    sf_6017.Alignment = StringAlignment.Far
                    sf_6017.LineAlignment = StringAlignment.Near
                End If

                ' Column 5: flag taa124, width taa125, x taa126, font taa127 with size taa128, and
                ' alignment taa132.
                Dim number6018 As String = data_row12("taa124")
                Dim number6019 As String = data_row12("taa125")
                Dim number6020 As String = data_row12("taa126")

                Dim stapnameenstype18211 As String = data_row12("taa127")
                Dim number60207 As String = data_row12("taa128")
                Dim stapnameenstape8211 As String = data_row12("taa129")
                Dim stapnameenstape2111size As String = data_row12("taa130")
                Dim number602007 As String = data_row12("taa131")
                Dim number602017 As String = data_row12("taa132")
                Dim EN_6021_skinj As New Font(stapnameenstype18211, CSng(number60207), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_6021 As New StringFormat(0, 1)

                If number602017 = "1" Then
                    sf_6021.Alignment = StringAlignment.Far
                    sf_6021.LineAlignment = StringAlignment.Near
                ElseIf number602017 = 2 Then
                    sf_6021.Alignment = StringAlignment.Center
                    sf_6021.LineAlignment = StringAlignment.Near
                ElseIf number602017 = 3 Then
                    sf_6021.Alignment = StringAlignment.Far
                    sf_6021.LineAlignment = StringAlignment.Near
                End If

                ' Column 6 takes its group from taa353: flag taa353, width taa354, x taa355, font
                ' taa356 with size taa357, and alignment taa361.
                Dim number50070127 As String = data_row12("taa353")
                Dim number500702 As String = data_row12("taa354")
                Dim number5aa007 As String = data_row12("taa355")

                Dim stapnameenstape As String = data_row12("taa356")
                Dim sf_10001_size4 As String = data_row12("taa357")
                Dim stapnameenstape321 As String = data_row12("taa358")
                Dim stapnameenstape321size As String = data_row12("taa359")
                Dim number6aa002012 As String = data_row12("taa360")
                Dim number601201 As String = data_row12("taa361")

                Dim EN_601201_skinj As New Font(stapnameenstape, CSng(sf_10001_size4), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_601201 As New StringFormat(0, 1)

                If number601201 = "1" Then
                    sf_601201.Alignment = StringAlignment.Far
                    sf_601201.LineAlignment = StringAlignment.Near
                ElseIf number601201 = 2 Then
                    sf_601201.Alignment = StringAlignment.Center
                    sf_601201.LineAlignment = StringAlignment.Near
                ElseIf number601201 = 3 Then
                    sf_601201.Alignment = StringAlignment.Far
                    sf_601201.LineAlignment = StringAlignment.Near
                End If

                ' Column 8: flag taa362, width taa363, x taa364, font taa365 with size taa366, and
                ' alignment taa370.
                Dim number60juus12701 As String = data_row12("taa362")
                Dim number60jth002 As String = data_row12("taa363")
                Dim number60hdrjuu3007 As String = data_row12("taa364")

                Dim stapnameenst24235ujpe As String = data_row12("taa365")
                Dim stwss4ujpe321 As String = data_row12("taa366")
                Dim stjs4upe321 As String = data_row12("taa367")
                Dim stjs4upe3212121927 As String = data_row12("taa368")
                Dim numberjus012 As String = data_row12("taa369")
                Dim numberyhrj00120101 As String = data_row12("taa370")

                Dim hfgjueeujpe72 As New Font(stapnameenst24235ujpe, CSng(stwss4ujpe321), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_0101 As New StringFormat(0, 1)
                If numberyhrj00120101 = "1" Then
                    sf_0101.Alignment = StringAlignment.Far
                    sf_0101.LineAlignment = StringAlignment.Near
                ElseIf numberyhrj00120101 = 2 Then
                    sf_0101.Alignment = StringAlignment.Center
                    sf_0101.LineAlignment = StringAlignment.Near
                ElseIf numberyhrj00120101 = 3 Then
                    sf_0101.Alignment = StringAlignment.Far
                    sf_0101.LineAlignment = StringAlignment.Near
                End If

                ' Column 9: flag taa371, width taa372, x taa373, font taa374 with size taa375, and
                ' alignment taa379.
                Dim number6hg5hjs4ujpe As String = data_row12("taa371")
                Dim number53275hjs4ujpe As String = data_row12("taa372")
                Dim number657huj1s4ujpe As String = data_row12("taa373")
                Dim stapnameenst9787jpe As String = data_row12("taa374")
                Dim sftghjs4ujpe321 As String = data_row12("taa375")
                Dim sfhjs4upe3212121927 As String = data_row12("taa376")
                Dim isfbjkl4upe231927 As String = data_row12("taa377")
                Dim alsjdfjs4upe231927 As String = data_row12("taa378")
                Dim numberhjkdsjus01009 As String = data_row12("taa379")

                Dim hgidjpe7242 As New Font(stapnameenst9787jpe, CSng(sftghjs4ujpe321), FontStyle.Bold, GraphicsUnit.Point)
                Dim sfhgpruc9724 As New StringFormat(0, 1)
                If numberhjkdsjus01009 = "1" Then
                    sfhgpruc9724.Alignment = StringAlignment.Far
                    sfhgpruc9724.LineAlignment = StringAlignment.Near
                ElseIf numberhjkdsjus01009 = 2 Then
                    sfhgpruc9724.Alignment = StringAlignment.Center
                    sfhgpruc9724.LineAlignment = StringAlignment.Near
                ElseIf numberhjkdsjus01009 = 3 Then
                    sfhgpruc9724.Alignment = StringAlignment.Far
                    sfhgpruc9724.LineAlignment = StringAlignment.Near
                End If

                ' Column 12: flag taa133, width taa134, x taa135, font taa136 with size taa137,
                ' and alignment taa141.
                Dim n133 As String = data_row12("taa133")
                Dim n134 As String = data_row12("taa134")
                Dim n135 As String = data_row12("taa135")
                Dim n136 As String = data_row12("taa136")
                Dim n137 As String = data_row12("taa137")
                Dim n138 As String = data_row12("taa138")
                Dim n139 As String = data_row12("taa139")
                Dim n140 As String = data_row12("taa140")
                Dim n141 As String = data_row12("taa141")
                Dim EN_133_skinj As New Font(n136, CSng(n137), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_133 As New StringFormat(0, 1)
                If n141 = "1" Then
                    sf_133.Alignment = StringAlignment.Far
                    sf_133.LineAlignment = StringAlignment.Near
                ElseIf n141 = 2 Then
                    sf_133.Alignment = StringAlignment.Center
                    sf_133.LineAlignment = StringAlignment.Near
                ElseIf n141 = 3 Then
                    sf_133.Alignment = StringAlignment.Far
                    sf_133.LineAlignment = StringAlignment.Near
                End If

                ' Column 13: flag taa142, width taa143, x taa144, font taa145 with size taa146,
                ' and alignment taa150.
                Dim n142 As String = data_row12("taa142")
                Dim n143 As String = data_row12("taa143")
                Dim n144 As String = data_row12("taa144")
                Dim n145 As String = data_row12("taa145")
                Dim n146 As String = data_row12("taa146")
                Dim n147 As String = data_row12("taa147")
                Dim n148 As String = data_row12("taa148")
                Dim n149 As String = data_row12("taa149")
                Dim n150 As String = data_row12("taa150")
                Dim EN_142_skinj As New Font(n145, CSng(n146), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_142 As New StringFormat(0, 1)
                If n150 = "1" Then
                    sf_142.Alignment = StringAlignment.Far
                    sf_142.LineAlignment = StringAlignment.Near
                ElseIf n150 = 2 Then
                    sf_142.Alignment = StringAlignment.Center
                    sf_142.LineAlignment = StringAlignment.Near
                ElseIf n150 = 3 Then
                    sf_142.Alignment = StringAlignment.Far
                    sf_142.LineAlignment = StringAlignment.Near
                End If

                ' This group serves both column 14 and column 15: flag taa151, width taa152, x
                ' taa153, font taa154 with size taa155, and alignment taa159.
                Dim n151 As String = data_row12("taa151")
                Dim n152 As String = data_row12("taa152")
                Dim n153 As String = data_row12("taa153")
                Dim n154 As String = data_row12("taa154")
                Dim n155 As String = data_row12("taa155")
                Dim n156 As String = data_row12("taa156")
                Dim n157 As String = data_row12("taa157")
                Dim n158 As String = data_row12("taa158")
                Dim n159 As String = data_row12("taa159")
                Dim EN_151_skinj As New Font(n154, CSng(n155), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_151 As New StringFormat(0, 1)
                If n159 = "1" Then
                    sf_151.Alignment = StringAlignment.Far
                    sf_151.LineAlignment = StringAlignment.Near
                ElseIf n159 = 2 Then
                    sf_151.Alignment = StringAlignment.Center
                    sf_151.LineAlignment = StringAlignment.Near
                ElseIf n159 = 3 Then
                    sf_151.Alignment = StringAlignment.Far
                    sf_151.LineAlignment = StringAlignment.Near
                End If

                ' Column 16 skips taa164, the column the template query filters on when temp1 is
                ' "d". Its group is flag taa160, width taa161, x taa162, font taa163, size taa165
                ' and alignment taa169.
                Dim n160 As String = data_row12("taa160")
                Dim n161 As String = data_row12("taa161")
                Dim n162 As String = data_row12("taa162")
                Dim n163 As String = data_row12("taa163")
                Dim n165 As String = data_row12("taa165")
                Dim n166 As String = data_row12("taa166")
                Dim n167 As String = data_row12("taa167")
                Dim n168 As String = data_row12("taa168")
                Dim n169 As String = data_row12("taa169")
                Dim EN_160_skinj As New Font(n163, CSng(n165), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_160 As New StringFormat(0, 1)
                If n169 = "1" Then
                    sf_160.Alignment = StringAlignment.Far
                    sf_160.LineAlignment = StringAlignment.Near
                ElseIf n169 = 2 Then
                    sf_160.Alignment = StringAlignment.Center
                    sf_160.LineAlignment = StringAlignment.Near
                ElseIf n169 = 3 Then
                    sf_160.Alignment = StringAlignment.Far
                    sf_160.LineAlignment = StringAlignment.Near
                End If

                ' Column 17: flag taa170, width taa171, x taa172, font taa173 with size taa174,
                ' and alignment taa178.
                Dim n170 As String = data_row12("taa170")
                Dim n171 As String = data_row12("taa171")
                Dim n172 As String = data_row12("taa172")
                Dim n173 As String = data_row12("taa173")
                Dim n174 As String = data_row12("taa174")
                Dim n175 As String = data_row12("taa175")
                Dim n176 As String = data_row12("taa176")
                Dim n177 As String = data_row12("taa177")
                Dim n178 As String = data_row12("taa178")
                Dim EN_170_skinj As New Font(n173, CSng(n174), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_170 As New StringFormat(0, 1)
                If n178 = "1" Then
                    sf_170.Alignment = StringAlignment.Far
                    sf_170.LineAlignment = StringAlignment.Near
                ElseIf n178 = 2 Then
                    sf_170.Alignment = StringAlignment.Center
                    sf_170.LineAlignment = StringAlignment.Near
                ElseIf n178 = 3 Then
                    sf_170.Alignment = StringAlignment.Far
                    sf_170.LineAlignment = StringAlignment.Near
                End If

                ' Column 18: flag taa179, width taa180, x taa181, font taa182 with size taa183,
                ' and alignment taa187.
                Dim n179 As String = data_row12("taa179")
                Dim n180 As String = data_row12("taa180")
                Dim n181 As String = data_row12("taa181")
                Dim n182 As String = data_row12("taa182")
                Dim n183 As String = data_row12("taa183")
                Dim n184 As String = data_row12("taa184")
                Dim n185 As String = data_row12("taa185")
                Dim n186 As String = data_row12("taa186")
                Dim n187 As String = data_row12("taa187")
                Dim EN_179_skinj As New Font(n182, CSng(n183), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_179 As New StringFormat(0, 1)
                If n187 = "1" Then
                    sf_179.Alignment = StringAlignment.Far
                    sf_179.LineAlignment = StringAlignment.Near
                ElseIf n187 = 2 Then
                    sf_179.Alignment = StringAlignment.Center
                    sf_179.LineAlignment = StringAlignment.Near
                ElseIf n187 = 3 Then
                    sf_179.Alignment = StringAlignment.Far
                    sf_179.LineAlignment = StringAlignment.Near
                End If

                ' Column 20: flag taa645, width taa646, x taa647, font taa648 with size taa649,
                ' and alignment taa653.
                Dim n645 As String = data_row12("taa645")
                Dim n646 As String = data_row12("taa646")
                Dim n647 As String = data_row12("taa647")
                Dim n648 As String = data_row12("taa648")
                Dim n649 As String = data_row12("taa649")
                Dim n650 As String = data_row12("taa650")
                Dim n651 As String = data_row12("taa651")
                Dim n652 As String = data_row12("taa652")
                Dim n653 As String = data_row12("taa653")
                Dim EN_645_skinj As New Font(n648, CSng(n649), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_645 As New StringFormat(0, 1)
                If n653 = "1" Then
                    sf_645.Alignment = StringAlignment.Far
                    sf_645.LineAlignment = StringAlignment.Near
                ElseIf n653 = 2 Then
                    sf_645.Alignment = StringAlignment.Center
                    sf_645.LineAlignment = StringAlignment.Near
                ElseIf n653 = 3 Then
                    sf_645.Alignment = StringAlignment.Far
                    sf_645.LineAlignment = StringAlignment.Near
                End If

                ' Column 21: flag taa188, width taa189, x taa190, font taa191 with size taa192,
                ' and alignment taa196.
                Dim n188 As String = data_row12("taa188")
                Dim n189 As String = data_row12("taa189")
                Dim n190 As String = data_row12("taa190")
                Dim n191 As String = data_row12("taa191")
                Dim n192 As String = data_row12("taa192")
                Dim n193 As String = data_row12("taa193")
                Dim n194 As String = data_row12("taa194")
                Dim n195 As String = data_row12("taa195")
                Dim n196 As String = data_row12("taa196")
                Dim EN_188_skinj As New Font(n191, CSng(n192), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_188 As New StringFormat(0, 1)
                If n196 = "1" Then
                    sf_188.Alignment = StringAlignment.Far
                    sf_188.LineAlignment = StringAlignment.Near
                ElseIf n196 = 2 Then
                    sf_188.Alignment = StringAlignment.Center
                    sf_188.LineAlignment = StringAlignment.Near
                ElseIf n196 = 3 Then
                    sf_188.Alignment = StringAlignment.Far
                    sf_188.LineAlignment = StringAlignment.Near
                End If

                ' Column 23: flag taa712, width taa713, x taa714, font taa715 with size taa716,
                ' and alignment taa720. These columns are read outside an inner Try, so the
                ' template table must have them.
                Dim n712 As String = data_row12("taa712")
                Dim n713 As String = data_row12("taa713")
                Dim n714 As String = data_row12("taa714")
                Dim n715 As String = data_row12("taa715")
                Dim n716 As String = data_row12("taa716")
                Dim n717 As String = data_row12("taa717")
                Dim n718 As String = data_row12("taa718")
                Dim n719 As String = data_row12("taa719")
                Dim n720 As String = data_row12("taa720")
                Dim EN_712_skinj As New Font(n715, CSng(n716), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_712 As New StringFormat(0, 1)
                If n720 = "1" Then
                    sf_712.Alignment = StringAlignment.Far
                    sf_712.LineAlignment = StringAlignment.Near
                ElseIf n720 = 2 Then
                    sf_712.Alignment = StringAlignment.Center
                    sf_712.LineAlignment = StringAlignment.Near
                ElseIf n720 = 3 Then
                    sf_712.Alignment = StringAlignment.Far
                    sf_712.LineAlignment = StringAlignment.Near
                End If

                ' This group serves columns 26 and 27: flag taa197, width taa198, x taa199, font
                ' taa200 with size taa201, and alignment taa205.
                Dim n197 As String = data_row12("taa197")
                Dim n198 As String = data_row12("taa198")
                Dim n199 As String = data_row12("taa199")
                Dim n200 As String = data_row12("taa200")
                Dim n201 As String = data_row12("taa201")
                Dim n202 As String = data_row12("taa202")
                Dim n203 As String = data_row12("taa203")
                Dim n204 As String = data_row12("taa204")
                Dim n205 As String = data_row12("taa205")
                Dim EN_197_skinj As New Font(n200, CSng(n201), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_197 As New StringFormat(0, 1)
                If n205 = "1" Then
                    sf_197.Alignment = StringAlignment.Far
                    sf_197.LineAlignment = StringAlignment.Near
                ElseIf n205 = 2 Then
                    sf_197.Alignment = StringAlignment.Center
                    sf_197.LineAlignment = StringAlignment.Near
                ElseIf n205 = 3 Then
                    sf_197.Alignment = StringAlignment.Far
                    sf_197.LineAlignment = StringAlignment.Near
                End If

                ' Column 28: flag taa380, width taa381, x taa382, font taa383 with size taa384,
                ' and alignment taa388.
                Dim n380 As String = data_row12("taa380")
                Dim n381 As String = data_row12("taa381")
                Dim n382 As String = data_row12("taa382")
                Dim n383 As String = data_row12("taa383")
                Dim n384 As String = data_row12("taa384")
                Dim n385 As String = data_row12("taa385")
                Dim n386 As String = data_row12("taa386")
                Dim n387 As String = data_row12("taa387")
                Dim n388 As String = data_row12("taa388")
                Dim EN_380_skinj As New Font(n383, CSng(n384), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_380 As New StringFormat(0, 1)
                If n388 = "1" Then
                    sf_380.Alignment = StringAlignment.Far
                    sf_380.LineAlignment = StringAlignment.Near
                ElseIf n388 = 2 Then
                    sf_380.Alignment = StringAlignment.Center
                    sf_380.LineAlignment = StringAlignment.Near
                ElseIf n388 = 3 Then
                    sf_380.Alignment = StringAlignment.Far
                    sf_380.LineAlignment = StringAlignment.Near
                End If

                ' Column 29: flag taa389, width taa390, x taa391, font taa392 with size taa393,
                ' and alignment taa397.
                Dim n389 As String = data_row12("taa389")
                Dim n390 As String = data_row12("taa390")
                Dim n391 As String = data_row12("taa391")
                Dim n392 As String = data_row12("taa392")
                Dim n393 As String = data_row12("taa393")
                Dim n394 As String = data_row12("taa394")
                Dim n395 As String = data_row12("taa395")
                Dim n396 As String = data_row12("taa396")
                Dim n397 As String = data_row12("taa397")
                Dim EN_389_skinj As New Font(n392, CSng(n393), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_389 As New StringFormat(0, 1)
                If n397 = "1" Then
                    sf_389.Alignment = StringAlignment.Far
                    sf_389.LineAlignment = StringAlignment.Near
                ElseIf n397 = 2 Then
                    sf_389.Alignment = StringAlignment.Center
                    sf_389.LineAlignment = StringAlignment.Near
                ElseIf n397 = 3 Then
                    sf_389.Alignment = StringAlignment.Far
                    sf_389.LineAlignment = StringAlignment.Near
                End If

                ' Column 31: flag taa398, width taa399, x taa400, font taa401 with size taa402,
                ' and alignment taa406.
                Dim n398 As String = data_row12("taa398")
                Dim n399 As String = data_row12("taa399")
                Dim n400 As String = data_row12("taa400")
                Dim n401 As String = data_row12("taa401")
                Dim n402 As String = data_row12("taa402")
                Dim n403 As String = data_row12("taa403")
                Dim n404 As String = data_row12("taa404")
                Dim n405 As String = data_row12("taa405")
                Dim n406 As String = data_row12("taa406")
                Dim EN_398_skinj As New Font(n401, CSng(n402), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_398 As New StringFormat(0, 1)
                If n406 = "1" Then
                    sf_398.Alignment = StringAlignment.Far
                    sf_398.LineAlignment = StringAlignment.Near
                ElseIf n406 = 2 Then
                    sf_398.Alignment = StringAlignment.Center
                    sf_398.LineAlignment = StringAlignment.Near
                ElseIf n406 = 3 Then
                    sf_398.Alignment = StringAlignment.Far
                    sf_398.LineAlignment = StringAlignment.Near
                End If

                ' Grid column 3 uses this group even though it is read near the end: flag taa407,
                ' width taa408, x taa409, font taa410 with size taa411, and alignment taa415.
                Dim n407 As String = data_row12("taa407")
                Dim n408 As String = data_row12("taa408")
                Dim n409 As String = data_row12("taa409")
                Dim n410 As String = data_row12("taa410")
                Dim n411 As String = data_row12("taa411")
                Dim n412 As String = data_row12("taa412")
                Dim n413 As String = data_row12("taa413")
                Dim n414 As String = data_row12("taa414")
                Dim n415 As String = data_row12("taa415")
                Dim EN_407_skinj As New Font(n410, CSng(n411), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_407 As New StringFormat(0, 1)
                If n415 = "1" Then
                    sf_407.Alignment = StringAlignment.Far
                    sf_407.LineAlignment = StringAlignment.Near
                ElseIf n415 = 2 Then
                    sf_407.Alignment = StringAlignment.Center
                    sf_407.LineAlignment = StringAlignment.Near
                ElseIf n415 = 3 Then
                    sf_407.Alignment = StringAlignment.Far
                    sf_407.LineAlignment = StringAlignment.Near
                End If

                ' Column 34: flag taa428, width taa429, x taa430, font taa431 with size taa432,
                ' and alignment taa436.
                Dim n428 As String = data_row12("taa428")
                Dim n429 As String = data_row12("taa429")
                Dim n430 As String = data_row12("taa430")
                Dim n431 As String = data_row12("taa431")
                Dim n432 As String = data_row12("taa432")
                Dim n433 As String = data_row12("taa433")
                Dim n434 As String = data_row12("taa434")
                Dim n435 As String = data_row12("taa435")
                Dim n436 As String = data_row12("taa436")
                Dim EN_428_skinj As New Font(n431, CSng(n432), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_428 As New StringFormat(0, 1)
                If n436 = "1" Then
                    sf_428.Alignment = StringAlignment.Far
                    sf_428.LineAlignment = StringAlignment.Near
                ElseIf n436 = 2 Then
                    sf_428.Alignment = StringAlignment.Center
                    sf_428.LineAlignment = StringAlignment.Near
                ElseIf n436 = 3 Then
                    sf_428.Alignment = StringAlignment.Far
                    sf_428.LineAlignment = StringAlignment.Near
                End If

                '---------------------------------------------------------

                Dim staptype1 As String
                ' stapno is the row height in millimetres and stapno1 is the y of the next row to
                ' draw. stapno1 moves down as rows are drawn, and after the loop it sits just
                ' below the last row of the page.
                Dim stapno As Decimal
                Dim stapno1 As Single
                Dim numberee As Decimal

                ' from_row, to_row and pageNum are not declared in this method, so they keep their
                ' values between PrintPage calls. Each page starts one row past the to_row left by
                ' the previous page. For example, with taa319 = 11 (row_voice 10), cr11 = 25 and a
                ' start at from_row 0, the pages cover rows 0–10, 11–21 and 22–25.
                from_row = to_row + 1
                ' row_voice is one less than taa319 because to_row = from_row + row_voice is
                ' inclusive, so a full page holds taa319 grid rows. A taa319 of 1 makes row_voice
                ' zero, so each page holds one row.
                row_voice = data_row12("taa319") - 1
                ' The row height (taa97) and first-row y (taa98) come from the column-0 group and
                ' are shared by every grid column. Both go through implicit string-to-number
                ' conversion, which reads the decimal separator of the current culture.
                stapno = number010074
                ' stapno1 is reset to taa98 on every call. The grid therefore begins at the same
                ' height on every page, not below where the previous page's rows stopped.
                stapno1 = stapnameenstype1222

                ' The total in "page X of Y" is recomputed on every page from cr11 and row_voice.
                ' With cr11 = 25 and row_voice = 10 it is Ceiling(26 / 11) = 3, matching the three
                ' pages in the example above.
                numberee = (cr11 + 1) / (row_voice + 1)
                ' When the rows divide evenly, Ceiling changes nothing. cr11 = 21 and row_voice =
                ' 10 give 22 / 11 = 2 pages, covering rows 0–10 and 11–21.
                numberee = Math.Ceiling(Val(numberee))

                ' pageNum is never reset in this method, so it must start from zero for each print
                ' job. It is incremented before the page number is drawn, so the first page prints
                ' as 1.
                pageNum += 1

                ' da_ still holds taa448 from the page-number group, because none of the
                ' grid-column groups in between assign it. A new group that sets da_ between those
                ' points would change whether the page number shows.
                If da_ = "1" Then
                    ' On the second of three pages this draws "صفحة 2 من 3", in the box given by
                    ' taa449 to taa452.
                    e.Graphics.DrawString("صفحة " & pageNum & " من " & numberee, EN_50_skinj, Brushes.Black, New RectangleF(number04, number03, number01, number02), sf_50)
                End If

                ' The test is strict. When the remaining rows end exactly at from_row + row_voice,
                ' this page takes them all and printing stops, instead of starting one more page.
                If cr11 > from_row + row_voice Then
                    ' A full page ends at from_row + row_voice. With from_row 11 and row_voice 10
                    ' that is row 21, and the next call starts at row 22.
                    to_row = from_row + row_voice
                    ' new_page records the same decision as HasMorePages: True while rows remain
                    ' after this page.
                    new_page = True
                    ' HasMorePages is set before the rows and footer fields are drawn. If a later
                    ' step on this page fails, the flag stays set and the next page is still
                    ' requested.
                    e.HasMorePages = True
                Else
                    ' The last page stops at cr11 itself. cr11 must be a valid row index of
                    ' DataGridView1, because each row up to it is read through Item below. An
                    ' index past the grid's rows throws into the outer Catch.
                    to_row = cr11
                    ' HasMorePages keeps its per-page default of False here, which ends the print
                    ' job after this page.
                    new_page = False
                End If

                ' cr11 is the index of the last row to print, inclusive. The end marker below is
                ' drawn on the page whose range reaches it.
                For row_no As Integer = from_row To to_row
                    ' Columns are visited from last to first. Each draws into its own box, so the
                    ' order does not change the output. Columns 7, 10, 11, 19, 22, 24, 25, 30, 32,
                    ' 33 and any past 34 are never printed.
                    For j As Integer = DataGridView1.ColumnCount - 1 To 0 Step -1

                        ' Cells are read as Item(column, row). A cell whose value is Nothing gives
                        ' Nothing here, and DrawString then draws nothing.
                        value_edit = DataGridView1.Item(j, row_no).Value

                        ' j is an Integer compared with "0" and "1". Implicit conversion makes
                        ' these comparisons numeric, the same as the other branches.
                        If j = "0" Then
                            If number0011 = "1" Then
                                ' Printed row numbers are one-based, so grid row 0 prints as 1.
                                ' Every grid cell box starts 3 mm left of its template x; a
                                ' template x of 20 gives a box at 17 mm. All columns take their y
                                ' from stapno1 and their height from stapno.
                                e.Graphics.DrawString(CStr(row_no + 1), EN_51_skinj, Brushes.Black, New RectangleF(number0013 - 3, stapno1, number0012, Convert.ToSingle(stapno)), sf_51)
                            End If
                            ' The column-0 value goes in the box at x taa99 and width taa96, next
                            ' to the row number, which has its own x taa461 and width taa460. For
                            ' example, taa99 = 30 and taa96 = 25 give a box from 27 to 52 mm
                            ' across.
                            If number010072 = "1" Then
                                e.Graphics.DrawString(value_edit, EN_1222_skinj, Brushes.Black, New RectangleF(number010071 - 3, stapno1, number010073, Convert.ToSingle(stapno)), sf_52)
                            End If
                        ElseIf j = "1" Then
                            ' When close_lan is "2", this box is filled from the column-2 branch
                            ' instead. For each row, at most one of the two columns writes into
                            ' it.
                            If number6007 = "1" And close_lan <> "2" Then
                                ' bas136 chooses what column 1's box shows. "3" stacks this cell
                                ' and column 2 on two lines joined by nline, "2" shows column 2
                                ' only, and anything else shows column 1 only.
                                If Module1.bas136 = "3" Then
                                    ' This reads column 2 of the same row, so the grid needs at
                                    ' least three columns when bas136 is "2" or "3".
                                    staptype1 = value_edit & nline & DataGridView1(j + 1, row_no).Value
                                ElseIf Module1.bas136 = "2" Then
                                    ' With bas136 "2", column 1's turn prints column 2's value in
                                    ' column 1's box, and column 1's own value is not printed.
                                    staptype1 = DataGridView1(j + 1, row_no).Value
                                Else
                                    staptype1 = value_edit
                                End If

                                ' All three bas136 choices draw into the same box: x taa108 less 3
                                ' mm, width taa107 and one row height, in the taa109 font.
                                e.Graphics.DrawString(staptype1, EN_6012_skinj, Brushes.Black, New RectangleF(number6009 - 3, stapno1, number6008, Convert.ToSingle(stapno)), sf_6012)
                            End If
                        ElseIf j = 2 Then
                            ' Column 2 is drawn only when close_lan is "2". It uses the same
                            ' template box and font as column 1 (taa106 to taa114).
                            If close_lan = "2" Then
                                ' Column 2 reuses column 1's flag taa106, so turning that flag off
                                ' hides both columns.
                                If number6007 = "1" Then
                                    If Module1.bas136 = "3" Then
                                        ' Here "3" puts column 2 on the first line and column 1 on
                                        ' the second.
                                        staptype1 = value_edit & nline & DataGridView1(j - 1, row_no).Value
                                    ElseIf Module1.bas136 = "2" Then
                                        ' With bas136 "2" this reads column 2 again, the same
                                        ' value as value_edit, so it prints column 2 alone.
                                        staptype1 = DataGridView1(j, row_no).Value
                                    Else
                                        staptype1 = value_edit
                                    End If

                                    ' The box matches column 1's, so with close_lan "2" the second
                                    ' column's text takes column 1's place on the page.
                                    e.Graphics.DrawString(staptype1, EN_6012_skinj, Brushes.Black, New RectangleF(number6009 - 3, stapno1, number6008, Convert.ToSingle(stapno)), sf_6012)
                                End If
                            End If
                        ElseIf j = 3 Then
                            If n407 = "1" Then
                                ' Column 3 draws with the taa407 group, in the same row band as
                                ' the other columns.
                                e.Graphics.DrawString(value_edit, EN_407_skinj, Brushes.Black, New RectangleF(n409 - 3, stapno1, n408, Convert.ToSingle(stapno)), sf_407)
                            End If
                        ElseIf j = 4 Then
                            If number6013 = "1" Then
                                ' Column 4 draws with the taa115 group at x taa117 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_6017_skinj, Brushes.Black, New RectangleF(number6015 - 3, stapno1, number6014, Convert.ToSingle(stapno)), sf_6017)
                            End If
                        ElseIf j = 5 Then
                            If number6018 = "1" Then
                                ' Column 5 draws with the taa124 group at x taa126 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_6021_skinj, Brushes.Black, New RectangleF(number6020 - 3, stapno1, number6019, Convert.ToSingle(stapno)), sf_6021)
                            End If
                        ElseIf j = 6 Then
                            If number50070127 = "1" Then
                                ' Column 6 draws with the taa353 group at x taa355 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_601201_skinj, Brushes.Black, New RectangleF(number5aa007 - 3, stapno1, number500702, Convert.ToSingle(stapno)), sf_601201)
                            End If
                        ElseIf j = 7 Then

                        ElseIf j = 8 Then
                            If number60juus12701 = "1" Then
                                ' Column 8 draws with the taa362 group at x taa364 less 3 mm.
                                e.Graphics.DrawString(value_edit, hfgjueeujpe72, Brushes.Black, New RectangleF(number60hdrjuu3007 - 3, stapno1, number60jth002, Convert.ToSingle(stapno)), sf_0101)
                            End If
                        ElseIf j = 9 Then
                            If number6hg5hjs4ujpe = "1" Then
                                ' Column 9 draws with the taa371 group at x taa373 less 3 mm.
                                e.Graphics.DrawString(value_edit, hgidjpe7242, Brushes.Black, New RectangleF(number657huj1s4ujpe - 3, stapno1, number53275hjs4ujpe, Convert.ToSingle(stapno)), sfhgpruc9724)
                            End If
                        ElseIf j = 10 Or j = 11 Then

                        ElseIf j = 12 Then
                            If n133 = "1" Then
                                ' Column 12 draws with the taa133 group at x taa135 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_133_skinj, Brushes.Black, New RectangleF(n135 - 3, stapno1, n134, Convert.ToSingle(stapno)), sf_133)
                            End If
                        ElseIf j = 13 Then
                            If n142 = "1" Then
                                ' Column 13 draws with the taa142 group at x taa144 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_142_skinj, Brushes.Black, New RectangleF(n144 - 3, stapno1, n143, Convert.ToSingle(stapno)), sf_142)
                            End If
                        ElseIf j = 14 Then
                            ' Columns 14 and 15 share the n151 box, and their conditions exclude
                            ' each other. Column 15 needs bas136 "0" and close_lan "2", which
                            ' makes the column-14 test false. With bas136 "2" and close_lan "2",
                            ' neither prints.
                            If Module1.bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                ' Column 14 fills the shared taa151 box when close_lan is "1" or
                                ' "3", or when bas136 is "1".
                                If n151 = "1" Then
                                    e.Graphics.DrawString(value_edit, EN_151_skinj, Brushes.Black, New RectangleF(n153 - 3, stapno1, n152, Convert.ToSingle(stapno)), sf_151)
                                End If
                            End If
                        ElseIf j = 15 Then
                            If Module1.bas136 = "0" And close_lan = "2" Then
                                If n151 = "1" Then
                                    ' Column 15 fills the same box only when bas136 is "0" and
                                    ' close_lan is "2".
                                    e.Graphics.DrawString(value_edit, EN_151_skinj, Brushes.Black, New RectangleF(n153 - 3, stapno1, n152, Convert.ToSingle(stapno)), sf_151)
                                End If
                            End If
                        ElseIf j = 16 Then
                            If n160 = "1" Then
                                ' Column 16 draws with the taa160 group at x taa162 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_160_skinj, Brushes.Black, New RectangleF(n162 - 3, stapno1, n161, Convert.ToSingle(stapno)), sf_160)
                            End If
                        ElseIf j = 17 Then
                            If n170 = "1" Then
                                ' Column 17 draws with the taa170 group at x taa172 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_170_skinj, Brushes.Black, New RectangleF(n172 - 3, stapno1, n171, Convert.ToSingle(stapno)), sf_170)
                            End If
                        ElseIf j = 18 Then
                            If n179 = "1" Then
                                ' Column 18 draws with the taa179 group at x taa181 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_179_skinj, Brushes.Black, New RectangleF(n181 - 3, stapno1, n180, Convert.ToSingle(stapno)), sf_179)
                            End If
                        ElseIf j = 19 Then

                        ElseIf j = 20 Then
                            If n645 = "1" Then
                                ' Column 20 draws with the taa645 group at x taa647 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_645_skinj, Brushes.Black, New RectangleF(n647 - 3, stapno1, n646, Convert.ToSingle(stapno)), sf_645)
                            End If
                        ElseIf j = 21 Then
                            If n188 = "1" Then
                                ' Column 21 draws with the taa188 group at x taa190 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_188_skinj, Brushes.Black, New RectangleF(n190 - 3, stapno1, n189, Convert.ToSingle(stapno)), sf_188)
                            End If
                        ElseIf j = 22 Then

                        ElseIf j = 23 Then
                            If n712 = "1" Then
                                ' Column 23 draws with the taa712 group at x taa714 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_712_skinj, Brushes.Black, New RectangleF(n714 - 3, stapno1, n713, Convert.ToSingle(stapno)), sf_712)
                            End If
                        ElseIf j = 25 Then

                        ElseIf j = 26 Then
                            ' Columns 26 and 27 share the n197 box. Which of them prints depends
                            ' on bas136 and close_lan.
                            If Module1.bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                ' For example, bas136 "1" with close_lan "1" prints column 26
                                ' here. With bas136 "2" and close_lan "2", this branch draws
                                ' nothing and column 27 fills the box.
                                If n197 = "1" Then
                                    e.Graphics.DrawString(value_edit, EN_197_skinj, Brushes.Black, New RectangleF(n199 - 3, stapno1, n198, Convert.ToSingle(stapno)), sf_197)
                                End If
                            End If
                        ElseIf j = 27 Then
                            If Module1.bas136 = "0" Or close_lan = "2" Then
                                If n197 = "1" Then
                                    ' Column 27 draws when bas136 is "0" or close_lan is "2". With
                                    ' bas136 "2" and close_lan "2", it is the column that fills
                                    ' the taa197 box.
                                    e.Graphics.DrawString(value_edit, EN_197_skinj, Brushes.Black, New RectangleF(n199 - 3, stapno1, n198, Convert.ToSingle(stapno)), sf_197)
                                End If
                            End If
                        ElseIf j = 28 Then
                            If n380 = "1" Then
                                e.Graphics.DrawString(value_edit, EN_380_skinj, Brushes.Black, New RectangleF(n382 - 3, stapno1, n381, Convert.ToSingle(stapno)), sf_380)
                            End If
                        ElseIf j = 29 Then
                            If Module1.bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If n389 = "1" Then
                                    ' Column 29 draws with the taa389 group when bas136 is "1" or
                                    ' close_lan is "1" or "3".
                                    e.Graphics.DrawString(value_edit, EN_389_skinj, Brushes.Black, New RectangleF(n391 - 3, stapno1, n390, Convert.ToSingle(stapno)), sf_389)
                                End If
                            End If
                        ElseIf j = 29 Then
                            If Module1.bas136 = "0" Or close_lan = "2" Then
                                If n389 = "1" Then
                                    e.Graphics.DrawString(value_edit, EN_389_skinj, Brushes.Black, New RectangleF(n391 - 3, stapno1, n390, Convert.ToSingle(stapno)), sf_389)
                                End If
                            End If
                        ElseIf j = 30 Then

                        ElseIf j = 31 Then
                            If n398 = "1" Then
                                ' Column 31 draws with the taa398 group at x taa400 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_398_skinj, Brushes.Black, New RectangleF(n400 - 3, stapno1, n399, Convert.ToSingle(stapno)), sf_398)
                            End If
                        ElseIf j = 34 Then
                            If n428 = "1" Then
                                ' Column 34 draws with the taa428 group at x taa430 less 3 mm.
                                e.Graphics.DrawString(value_edit, EN_428_skinj, Brushes.Black, New RectangleF(n430 - 3, stapno1, n429, Convert.ToSingle(stapno)), sf_428)
                            End If
                        End If

                    Next
                    ' Between rows, the y moves down one row height, or two when bas136 is "3",
                    ' because column 1 then holds two lines. After the last row of the page it
                    ' moves down one height, so the end marker sits right under it. For example,
                    ' with first y 80 mm, height 5 mm and bas136 "3", rows land at 80 and 90, and
                    ' the marker at 95 when the row at 90 is the last.
                    If row_no < to_row Then
                        If Module1.bas136 = "3" Then
                            stapno1 = stapno1 + Convert.ToSingle(stapno * 2)
                        Else
                            stapno1 = stapno1 + Convert.ToSingle(stapno)
                        End If
                    Else
                        stapno1 = stapno1 + Convert.ToSingle(stapno)
                    End If

                    ' The end marker appears only on the page that contains row cr11.
                    If row_no = cr11 Then
                        ' The marker is centred across its box and drawn at the y just below the
                        ' last row, with one row height as its box height.
                        Dim sfsdfjkkds74kjds As New StringFormat(0, 1)
                        sfsdfjkkds74kjds.Alignment = StringAlignment.Center
                        sfsdfjkkds74kjds.LineAlignment = StringAlignment.Near
                        ' Whether the marker follows column 1's box depends only on flag taa106,
                        ' not on close_lan, so it stays in place even when column 2 fills that
                        ' box.
                        If number6007 = "1" Then
                            ' The marker uses column 1's font and box so it lines up under the
                            ' description text.
                            e.Graphics.DrawString("**** End ****", EN_6012_skinj, Brushes.Black, New RectangleF(number6009 - 3, stapno1, number6008, Convert.ToSingle(stapno)), sfsdfjkkds74kjds)
                        Else
                            ' When column 1's box is turned off, the marker uses a fixed box 58 mm
                            ' from the left and 100 mm wide, centred.
                            e.Graphics.DrawString("**** End ****", EN_6012_skinj, Brushes.Black, New RectangleF(58, stapno1, 100, Convert.ToSingle(stapno)), sfsdfjkkds74kjds)
                        End If
                    End If
                Next

                'الصاف
                da_ = data_row12("taa320")
                ' The footer groups return to the common layout. This one is flag taa320, width
                ' taa321, height taa322, y taa323, x taa324, font taa325, size taa326 and
                ' alignment taa330, and it prints Label22's text untrimmed.
                Dim n321 As String = data_row12("taa321")
                Dim n322 As String = data_row12("taa322")
                Dim n323 As String = data_row12("taa323")
                Dim n324 As String = data_row12("taa324")
                Dim n325 As String = data_row12("taa325")
                Dim n326 As String = data_row12("taa326")
                Dim n327 As String = data_row12("taa327")
                Dim n328 As String = data_row12("taa328")
                Dim n329 As String = data_row12("taa329")
                Dim n330 As String = data_row12("taa330")
                Dim EN_0444441_skinj As New Font(n325, CSng(n326), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_0015487 As New StringFormat
                If n330 = "1" Then
                    sf_0015487.Alignment = StringAlignment.Far
                ElseIf n330 = 2 Then
                    sf_0015487.Alignment = StringAlignment.Center
                ElseIf n330 = 3 Then
                    sf_0015487.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(Me.Label22.Text, EN_0444441_skinj, Brushes.Black, New RectangleF(n324, n323, n321, n322), sf_0015487)
                End If

                'رقم الطلب
                da_ = data_row12("taa206")
                ' Flag taa206, width taa207, height taa208, y taa209, x taa210, font taa211, size
                ' taa212 and alignment taa216. TextBox40 is printed without Trim.
                Dim n207 As String = data_row12("taa207")
                Dim n208 As String = data_row12("taa208")
                Dim n209 As String = data_row12("taa209")
                Dim n210 As String = data_row12("taa210")
                Dim n211 As String = data_row12("taa211")
                Dim n212 As String = data_row12("taa212")
                Dim n213 As String = data_row12("taa213")
                Dim n214 As String = data_row12("taa214")
                Dim n215 As String = data_row12("taa215")
                Dim n216 As String = data_row12("taa216")

                Dim sfsjdemdjs74kjds As New Font(n211, CSng(n212), FontStyle.Bold, GraphicsUnit.Point)
                Dim sfdemjfs74kjds As New StringFormat

                If n216 = "1" Then
                    sfdemjfs74kjds.Alignment = StringAlignment.Far
                ElseIf n216 = 2 Then
                    sfdemjfs74kjds.Alignment = StringAlignment.Center
                ElseIf n216 = 3 Then
                    sfdemjfs74kjds.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(Me.TextBox40.Text, sfsjdemdjs74kjds, Brushes.Black, New RectangleF(n210, n209, n207, n208), sfdemjfs74kjds)
                End If

                Try
                    'رقم الادارة
                    Dim n722 As String = data_row12("taa722")
                    ' Flag taa722, width taa723, height taa724, y taa725, x taa726, font taa727,
                    ' size taa728 and alignment taa732, printing Label26. A template without these
                    ' columns loses only this field.
                    Dim n723 As String = data_row12("taa723")
                    Dim n724 As String = data_row12("taa724")
                    Dim n725 As String = data_row12("taa725")
                    Dim n726 As String = data_row12("taa726")
                    Dim n727 As String = data_row12("taa727")
                    Dim n728 As String = data_row12("taa728")
                    Dim n729 As String = data_row12("taa729")
                    Dim n730 As String = data_row12("taa730")
                    Dim n731 As String = data_row12("taa731")
                    Dim n732 As String = data_row12("taa732")

                    Dim sfjdsnfjkl74kjds As New Font(n727, CSng(n728), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfdmnfjkds74kjds As New StringFormat
                    If n732 = "1" Then
                        sfdmnfjkds74kjds.Alignment = StringAlignment.Far
                    ElseIf n732 = 2 Then
                        sfdmnfjkds74kjds.Alignment = StringAlignment.Center
                    ElseIf n732 = 3 Then
                        sfdmnfjkds74kjds.Alignment = StringAlignment.Near
                    End If
                    If n722 = "1" Then
                        myG_.DrawString(Me.Label26.Text, sfjdsnfjkl74kjds, Brushes.Black, New RectangleF(n726, n725, n723, n724), sfdmnfjkds74kjds)
                    End If

                Catch ex As Exception

                End Try

                'اسم الاكاديميه
                da_ = data_row12("taa654")
                ' Flag taa654, width taa655, height taa656, y taa657, x taa658, font taa659, size
                ' taa660 and alignment taa664, printing Label25 trimmed.
                Dim n655 As String = data_row12("taa655")
                Dim n656 As String = data_row12("taa656")
                Dim n657 As String = data_row12("taa657")
                Dim n658 As String = data_row12("taa658")
                Dim n659 As String = data_row12("taa659")
                Dim n660 As String = data_row12("taa660")
                Dim n661 As String = data_row12("taa661")
                Dim n662 As String = data_row12("taa662")
                Dim n663 As String = data_row12("taa663")
                Dim n664 As String = data_row12("taa664")

                Dim sfsjdemdjs74kjds_1 As New Font(n659, CSng(n660), FontStyle.Bold, GraphicsUnit.Point)
                Dim sfdemjfs74kjds_1 As New StringFormat
                If n664 = "1" Then
                    sfdemjfs74kjds_1.Alignment = StringAlignment.Far
                ElseIf n664 = 2 Then
                    sfdemjfs74kjds_1.Alignment = StringAlignment.Center
                ElseIf n664 = 3 Then
                    sfdemjfs74kjds_1.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(Me.Label25.Text.Trim, sfsjdemdjs74kjds_1, Brushes.Black, New RectangleF(n658, n657, n655, n656), sfdemjfs74kjds_1)
                End If

                Try

                    'اسم المعن
                    Dim n733 As String = data_row12("taa733")
                    ' Flag taa733, width taa734, height taa735, y taa736, x taa737, font taa738,
                    ' size taa739 and alignment taa743, printing TextBox41 untrimmed. Failures
                    ' stay inside this Try.
                    Dim n734 As String = data_row12("taa734")
                    Dim n735 As String = data_row12("taa735")
                    Dim n736 As String = data_row12("taa736")
                    Dim n737 As String = data_row12("taa737")
                    Dim n738 As String = data_row12("taa738")
                    Dim n739 As String = data_row12("taa739")
                    Dim n740 As String = data_row12("taa740")
                    Dim n741 As String = data_row12("taa741")
                    Dim n742 As String = data_row12("taa742")
                    Dim n743 As String = data_row12("taa743")

                    Dim sfjdsnfjkl74kjds_1 As New Font(n738, CSng(n739), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfdmnfjkds74kjds_1 As New StringFormat
                    If n743 = "1" Then
                        sfdmnfjkds74kjds_1.Alignment = StringAlignment.Far
                    ElseIf n743 = 2 Then
                        sfdmnfjkds74kjds_1.Alignment = StringAlignment.Center
                    ElseIf n743 = 3 Then
                        sfdmnfjkds74kjds_1.Alignment = StringAlignment.Near
                    End If
                    If n733 = "1" Then
                        myG_.DrawString(Me.TextBox41.Text, sfjdsnfjkl74kjds_1, Brushes.Black, New RectangleF(n737, n736, n734, n735), sfdmnfjkds74kjds_1)
                    End If

                Catch ex As Exception

                End Try

                'To
                da_ = data_row12("taa217")
                ' Flag taa217, width taa218, height taa219, y taa220, x taa221, font taa222, size
                ' taa223 and alignment taa227, printing TextBox6 untrimmed.
                Dim n218 As String = data_row12("taa218")
                Dim n219 As String = data_row12("taa219")
                Dim n220 As String = data_row12("taa220")
                Dim n221 As String = data_row12("taa221")
                Dim n222 As String = data_row12("taa222")
                Dim n223 As String = data_row12("taa223")
                Dim n224 As String = data_row12("taa224")
                Dim n225 As String = data_row12("taa225")
                Dim n226 As String = data_row12("taa226")
                Dim n227 As String = data_row12("taa227")

                Dim sfsjdemdjs As New Font(n222, CSng(n223), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_to As New StringFormat
                If n227 = "1" Then
                    sf_to.Alignment = StringAlignment.Far
                ElseIf n227 = 2 Then
                    sf_to.Alignment = StringAlignment.Center
                ElseIf n227 = 3 Then
                    sf_to.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(Me.TextBox6.Text, sfsjdemdjs, Brushes.Black, New RectangleF(n221, n220, n218, n219), sf_to)
                End If


                'From
                da_ = data_row12("taa228")
                ' Flag taa228, width taa229, height taa230, y taa231, x taa232, font taa233, size
                ' taa234 and alignment taa238. The amount prints as typed after trimming, so
                ' "130.5" appears as 130.5 and is not reformatted.
                Dim n229 As String = data_row12("taa229")
                Dim n230 As String = data_row12("taa230")
                Dim n231 As String = data_row12("taa231")
                Dim n232 As String = data_row12("taa232")
                Dim n233 As String = data_row12("taa233")
                Dim n234 As String = data_row12("taa234")
                Dim n235 As String = data_row12("taa235")
                Dim n236 As String = data_row12("taa236")
                Dim n237 As String = data_row12("taa237")
                Dim n238 As String = data_row12("taa238")

                Dim EN_01201_skinj As New Font(n233, CSng(n234), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_0011201 As New StringFormat

                If n238 = "1" Then
                    sf_0011201.Alignment = StringAlignment.Far
                ElseIf n238 = 2 Then
                    sf_0011201.Alignment = StringAlignment.Center
                ElseIf n238 = 3 Then
                    sf_0011201.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(Me.TextBox17.Text.Trim, EN_01201_skinj, Brushes.Black, New RectangleF(n232, n231, n229, n230), sf_0011201)
                End If

                'Abrickt
                da_ = data_row12("taa239")
                ' Flag taa239, with box x taa243, y taa242, width taa240 and height taa241, font
                ' taa244 at size taa245, and alignment taa249. A words line wider than the box
                ' wraps inside it, and lines below its height are clipped.
                Dim n240 As String = data_row12("taa240")
                Dim n241 As String = data_row12("taa241")
                Dim n242 As String = data_row12("taa242")
                Dim n243 As String = data_row12("taa243")
                Dim n244 As String = data_row12("taa244")
                Dim n245 As String = data_row12("taa245")
                Dim n246 As String = data_row12("taa246")
                Dim n247 As String = data_row12("taa247")
                Dim n248 As String = data_row12("taa248")
                Dim n249 As String = data_row12("taa249")

                Dim Ab_4_skinj As New Font(n244, CSng(n245), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_Ab_4 As New StringFormat
                If n249 = "1" Then
                    sf_Ab_4.Alignment = StringAlignment.Far
                ElseIf n249 = 2 Then
                    sf_Ab_4.Alignment = StringAlignment.Center
                ElseIf n249 = 3 Then
                    sf_Ab_4.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    ' tot_str1 was built at the start of this handler from the same TextBox17
                    ' value that is printed as the amount.
                    myG_.DrawString(tot_str1, Ab_4_skinj, Brushes.Black, New RectangleF(n243, n242, n240, n241), sf_Ab_4)
                End If

                'INVices2
                da_ = data_row12("taa250")
                ' Flag taa250, width taa251, height taa252, y taa253, x taa254, font taa255, size
                ' taa256 and alignment taa260, printing ToolStripLabel3's text.
                Dim n251 As String = data_row12("taa251")
                Dim n252 As String = data_row12("taa252")
                Dim n253 As String = data_row12("taa253")
                Dim n254 As String = data_row12("taa254")
                Dim n255 As String = data_row12("taa255")
                Dim n256 As String = data_row12("taa256")
                Dim n257 As String = data_row12("taa257")
                Dim n258 As String = data_row12("taa258")
                Dim n259 As String = data_row12("taa259")
                Dim n260 As String = data_row12("taa260")

                Dim sihvoce_skinj As New Font(n255, CSng(n256), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_invoce3 As New StringFormat

                If n260 = "1" Then
                    sf_invoce3.Alignment = StringAlignment.Far
                ElseIf n260 = 2 Then
                    sf_invoce3.Alignment = StringAlignment.Center
                ElseIf n260 = 3 Then
                    sf_invoce3.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(ToolStripLabel3.Text, sihvoce_skinj, Brushes.Black, New RectangleF(n254, n253, n251, n252), sf_invoce3)
                End If

                'account

                da_ = data_row12("taa261")
                ' Flag taa261, width taa262, height taa263, y taa264, x taa265, font taa266, size
                ' taa267 and alignment taa271, printing ToolStripComboBox3's text untrimmed.
                Dim n262 As String = data_row12("taa262")
                Dim n263 As String = data_row12("taa263")
                Dim n264 As String = data_row12("taa264")
                Dim n265 As String = data_row12("taa265")
                Dim n266 As String = data_row12("taa266")
                Dim n267 As String = data_row12("taa267")
                Dim n268 As String = data_row12("taa268")
                Dim n269 As String = data_row12("taa269")
                Dim n270 As String = data_row12("taa270")
                Dim n271 As String = data_row12("taa271")

                Dim acount_skinj As New Font(n266, CSng(n267), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_acount As New StringFormat
                If n271 = "1" Then
                    sf_acount.Alignment = StringAlignment.Far
                ElseIf n271 = 2 Then
                    sf_acount.Alignment = StringAlignment.Center
                ElseIf n271 = 3 Then
                    sf_acount.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(ToolStripComboBox3.Text, acount_skinj, Brushes.Black, New RectangleF(n265, n264, n262, n263), sf_acount)
                End If

                '===================================================
                'total price
                Dim number5_total As Decimal = Val(Label29.Text) + Val(TextBox17.Text.Trim)
                ' number5_total adds Label29 and TextBox17 through Val, which reads "." as the
                ' decimal point in any culture and stops at other characters. "20" and "130.5"
                ' give 150.5, while "1,250" counts as 1. Its group is flag taa272, width taa273,
                ' height taa274, y taa275, x taa276, font taa277, size taa278 and alignment
                ' taa282.
                da_ = data_row12("taa272")
                Dim n273 As String = data_row12("taa273")
                Dim n274 As String = data_row12("taa274")
                Dim n275 As String = data_row12("taa275")
                Dim n276 As String = data_row12("taa276")
                Dim n277 As String = data_row12("taa277")
                Dim n278 As String = data_row12("taa278")
                Dim n279 As String = data_row12("taa279")
                Dim n280 As String = data_row12("taa280")
                Dim n281 As String = data_row12("taa281")
                Dim n282 As String = data_row12("taa282")

                Dim toatal_skinj8 As New Font(n277, CSng(n278), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_toatal71 As New StringFormat
                If n282 = "1" Then
                    sf_toatal71.Alignment = StringAlignment.Far
                ElseIf n282 = 2 Then
                    sf_toatal71.Alignment = StringAlignment.Center
                ElseIf n282 = 3 Then
                    sf_toatal71.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    ' The Decimal is turned into text implicitly, using the current culture's
                    ' number format.
                    myG_.DrawString(number5_total, toatal_skinj8, Brushes.Black, New RectangleF(n276, n275, n273, n274), sf_toatal71)
                End If

                'lastas7
                da_ = data_row12("taa283")
                ' This group stores its text in the template. The layout is flag taa283, text
                ' taa284, width taa285, height taa286, y taa287, x taa288, font taa289, size
                ' taa290 and alignment taa294.
                Dim n284 As String = data_row12("taa284")
                Dim n285 As String = data_row12("taa285")
                Dim n286 As String = data_row12("taa286")
                Dim n287 As String = data_row12("taa287")
                Dim n288 As String = data_row12("taa288")
                Dim n289 As String = data_row12("taa289")
                Dim n290 As String = data_row12("taa290")
                Dim n291 As String = data_row12("taa291")
                Dim n292 As String = data_row12("taa292")
                Dim n293 As String = data_row12("taa293")
                Dim n294 As String = data_row12("taa294")

                Dim EN_12001_skinj As New Font(n289, CSng(n290), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_12001 As New StringFormat
                If n294 = "1" Then
                    sf_12001.Alignment = StringAlignment.Far
                ElseIf n294 = 2 Then
                    sf_12001.Alignment = StringAlignment.Center
                ElseIf n294 = 3 Then
                    sf_12001.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    ' This footer group and those that follow draw the template's own text
                    ' (taa284, taa296, taa308, taa666, taa678, taa690), so their wording is kept
                    ' in drarador014.
                    myG_.DrawString(n284, EN_12001_skinj, Brushes.Black, New RectangleF(n288, n287, n285, n286), sf_12001)
                End If

                '-------------------------------------------------------------
                da_ = data_row12("taa295")
                ' Text-first layout starting at taa295: text taa296, box x taa300, y taa299, width
                ' taa297 and height taa298, font taa301 at size taa302, and alignment taa306.
                Dim n296 As String = data_row12("taa296")
                Dim n297 As String = data_row12("taa297")
                Dim n298 As String = data_row12("taa298")
                Dim n299 As String = data_row12("taa299")
                Dim n300 As String = data_row12("taa300")
                Dim n301 As String = data_row12("taa301")
                Dim n302 As String = data_row12("taa302")
                Dim n303 As String = data_row12("taa303")
                Dim n304 As String = data_row12("taa304")
                Dim n305 As String = data_row12("taa305")
                Dim n306 As String = data_row12("taa306")

                Dim twee_skinj As New Font(n301, CSng(n302), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_twee As New StringFormat
                If n306 = "1" Then
                    sf_twee.Alignment = StringAlignment.Far
                ElseIf n306 = 2 Then
                    sf_twee.Alignment = StringAlignment.Center
                ElseIf n306 = 3 Then
                    sf_twee.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(n296, twee_skinj, Brushes.Black, New RectangleF(n300, n299, n297, n298), sf_twee)
                End If
                '---------------

                da_ = data_row12("taa307")
                ' Text-first layout starting at taa307: text taa308, box x taa312, y taa311, width
                ' taa309 and height taa310, font taa313 at size taa314, and alignment taa318.
                ' taa314 is also the fallback size for the next three groups.
                Dim n308 As String = data_row12("taa308")
                Dim n309 As String = data_row12("taa309")
                Dim n310 As String = data_row12("taa310")
                Dim n311 As String = data_row12("taa311")
                Dim n312 As String = data_row12("taa312")
                Dim n313 As String = data_row12("taa313")
                Dim n314 As String = data_row12("taa314")
                Dim n315 As String = data_row12("taa315")
                Dim n316 As String = data_row12("taa316")
                Dim n317 As String = data_row12("taa317")
                Dim n318 As String = data_row12("taa318")

                Dim comp_name11_skinj As New Font(n313, CSng(n314), FontStyle.Bold, GraphicsUnit.Point)
                Dim sf_comp_name11 As New StringFormat
                If n318 = "1" Then
                    sf_comp_name11.Alignment = StringAlignment.Far
                ElseIf n318 = 2 Then
                    sf_comp_name11.Alignment = StringAlignment.Center
                ElseIf n318 = 3 Then
                    sf_comp_name11.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(n308, comp_name11_skinj, Brushes.Black, New RectangleF(n312, n311, n309, n310), sf_comp_name11)
                End If
                'خصم الى
                da_ = data_row12("taa665")
                ' Text-first layout starting at taa665: text taa666, x taa670, y taa669, width
                ' taa667, height taa668, font taa671 and alignment taa676.
                Dim n666 As String = data_row12("taa666")
                Dim n667 As String = data_row12("taa667")
                Dim n668 As String = data_row12("taa668")
                Dim n669 As String = data_row12("taa669")
                Dim n670 As String = data_row12("taa670")
                Dim n671 As String = data_row12("taa671")
                Dim n672 As String = data_row12("taa672")
                Dim n673 As String = data_row12("taa673")
                Dim n674 As String = data_row12("taa674")
                Dim n675 As String = data_row12("taa675")
                Dim n676 As String = data_row12("taa676")

                ' A size that Val reads as zero, including an empty taa672, falls back to taa314.
                ' taa672 "0" with taa314 "9" gives a 9-point font, while "11" keeps 11 points.
                Dim a1_skinj43To As New Font(n671, CSng(If(Val(n672) = 0, n314, n672)), FontStyle.Bold, GraphicsUnit.Point)
                Dim sfa14To As New StringFormat
                If n676 = "1" Then
                    sfa14To.Alignment = StringAlignment.Far
                ElseIf n676 = 2 Then
                    sfa14To.Alignment = StringAlignment.Center
                ElseIf n676 = 3 Then
                    sfa14To.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(n666, a1_skinj43To, Brushes.Black, New RectangleF(n670, n669, n667, n668), sfa14To)
                End If
                'خصم من
                da_ = data_row12("taa677")
                ' Text-first layout starting at taa677: text taa678, x taa682, y taa681, width
                ' taa679, height taa680, font taa683, size taa684 and alignment taa688.
                Dim n678 As String = data_row12("taa678")
                Dim n679 As String = data_row12("taa679")
                Dim n680 As String = data_row12("taa680")
                Dim n681 As String = data_row12("taa681")
                Dim n682 As String = data_row12("taa682")
                Dim n683 As String = data_row12("taa683")
                Dim n684 As String = data_row12("taa684")
                Dim n685 As String = data_row12("taa685")
                Dim n686 As String = data_row12("taa686")
                Dim n678b As String = data_row12("taa678")
                Dim n688 As String = data_row12("taa688")

                ' The same fallback applies here: a zero or empty taa684 takes taa314's size.
                Dim a1_skinj43From As New Font(n683, CSng(If(Val(n684) = 0, n314, n684)), FontStyle.Bold, GraphicsUnit.Point)
                Dim sfa14From As New StringFormat
                If n688 = "1" Then
                    sfa14From.Alignment = StringAlignment.Far
                ElseIf n688 = 2 Then
                    sfa14From.Alignment = StringAlignment.Center
                ElseIf n688 = 3 Then
                    sfa14From.Alignment = StringAlignment.Near
                End If
                If da_ = "1" Then
                    myG_.DrawString(n678, a1_skinj43From, Brushes.Black, New RectangleF(n682, n681, n679, n680), sfa14From)
                End If

                'خصم تحت الحساب
                da_ = data_row12("taa689")
                ' Text-first layout starting at taa689: text taa690, x taa694, y taa693, width
                ' taa691, height taa692, font taa695, size taa696 and alignment taa700.
                Dim n690 As String = data_row12("taa690")
                Dim n691 As String = data_row12("taa691")
                Dim n692 As String = data_row12("taa692")
                Dim n693 As String = data_row12("taa693")
                Dim n694 As String = data_row12("taa694")
                Dim n695 As String = data_row12("taa695")
                Dim n696 As String = data_row12("taa696")
                Dim n697 As String = data_row12("taa697")
                Dim n698 As String = data_row12("taa698")
                Dim n699 As String = data_row12("taa699")
                Dim n700 As String = data_row12("taa700")

                ' taa696 falls back to taa314 when Val reads it as zero, as in the two groups
                ' above.
                Dim a2_skinj21under As New Font(n695, CSng(If(Val(n696) = 0, n314, n696)), FontStyle.Bold, GraphicsUnit.Point)
                Dim sfa22under As New StringFormat
                If n700 = "1" Then
                    sfa22under.Alignment = StringAlignment.Far
                ElseIf n700 = 2 Then
                    sfa22under.Alignment = StringAlignment.Center
                ElseIf n700 = 3 Then
                    sfa22under.Alignment = StringAlignment.Near
                End If

                If da_ = "1" Then
                    myG_.DrawString(n690, a2_skinj21under, Brushes.Black, New RectangleF(n694, n693, n691, n692), sfa22under)
                End If

                'Date
                If data_row12("taa331") = "1" Then


                    ' When Label41 is hidden, its text is replaced with TextBox17, so the balance
                    ' prints as 0, and the label keeps that value after printing. For example,
                    ' TextBox17 "130.5" with a visible Label41 of "100" prints 30.5 as the
                    ' balance.
                    If Label41.Visible = False Then
                        Label41.Text = TextBox17.Text.Trim
                    End If
                    da_ = data_row12("taa331")
                    ' Label41's box is width taa332, height taa333, y taa334, x taa335, font
                    ' taa336, size taa337 and alignment taa341. No separate flag is tested: taa331
                    ' alone controls both this label and the balance.
                    Dim n332 As String = data_row12("taa332")
                    Dim n333 As String = data_row12("taa333")
                    Dim n334 As String = data_row12("taa334")
                    Dim n335 As String = data_row12("taa335")
                    Dim n336 As String = data_row12("taa336")
                    Dim n337 As String = data_row12("taa337")
                    Dim n338 As String = data_row12("taa338")
                    Dim n339 As String = data_row12("taa339")
                    Dim n340 As String = data_row12("taa340")
                    Dim n341 As String = data_row12("taa341")
                    Dim Qty_bal As Decimal
                    Dim a2_skinj As New Font(n336, CSng(n337), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfa23 As New StringFormat
                    If n341 = "1" Then
                        sfa23.Alignment = StringAlignment.Far
                    ElseIf n341 = 2 Then
                        sfa23.Alignment = StringAlignment.Center
                    ElseIf n341 = 3 Then
                        sfa23.Alignment = StringAlignment.Near
                    End If
                    Dim n342 As String = data_row12("taa342")
                    'Left Head
                    Dim n343 As String = data_row12("taa343")
                    ' The balance box is width taa343, height taa344, y taa345, x taa346, font
                    ' taa347, size taa348 and alignment taa352.
                    Dim n344 As String = data_row12("taa344")
                    Dim n345 As String = data_row12("taa345")
                    Dim n346 As String = data_row12("taa346")
                    Dim n347 As String = data_row12("taa347")
                    Dim n348 As String = data_row12("taa348")
                    Dim n349 As String = data_row12("taa349")
                    Dim n350 As String = data_row12("taa350")
                    Dim n351 As String = data_row12("taa351")
                    Dim n352 As String = data_row12("taa352")
                    Dim a0_skinj As New Font(n347, CSng(n348), FontStyle.Bold, GraphicsUnit.Point)
                    Dim sfa220 As New StringFormat
                    If n352 = "1" Then
                        sfa220.Alignment = StringAlignment.Far
                    ElseIf n352 = 2 Then
                        sfa220.Alignment = StringAlignment.Center
                    ElseIf n352 = 3 Then
                        sfa220.Alignment = StringAlignment.Near
                    End If

                    ' Label41 prints whenever taa331 is "1". This happens after the hidden-label
                    ' substitution above, so a hidden label prints the amount from TextBox17.
                    myG_.DrawString(Label41.Text.Trim, a2_skinj, Brushes.Black, New RectangleF(n335, n334, n332, n333), sfa23)

                    ' Both sides go through Val, so the same culture-independent reading applies
                    ' as for the total.
                    Qty_bal = Val(TextBox17.Text.Trim) - Val(Label41.Text.Trim)
                    ' countn is a numeric format string held on the form, and it sets the decimals
                    ' and grouping of the printed balance. With a format of "0.00", a balance of
                    ' 30.5 prints as 30.50, using the current culture's decimal separator.
                    Dim Qty_bal_text As String = Qty_bal.ToString(countn)

                    'Left Head
                    myG_.DrawString(Qty_bal_text, a0_skinj, Brushes.Black, New RectangleF(n346, n345, n343, n344), sfa220)

                End If

            End If

        Catch ex As Exception
            ' A failure before the row section leaves HasMorePages False, so the job ends after
            ' this page, carrying only what was drawn before the failure.
            MsgBox(ex.Message, vbExclamation + vbDefaultButton1, "DorroRio - A2679")

        End Try


    End Sub

End Class
