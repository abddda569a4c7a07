' Renders a printed invoice with GDI+, placing each field by the millimetre coordinates, font
' names, sizes and alignment codes stored in one drarador014 layout row. Form controls supply the
' header and totals text, DataGridView1 supplies the item rows, and Get_String_A turns the
' TextBox17 amount into words. Work runs in a fixed order: ToolStripTextBox1_Leave first, then the
' amount in words, the layout query, the header blocks, the row loop and the totals blocks. A
' single outer Try stops the rest of the drawing at the first failure. Before the rows are drawn,
' HasMorePages is set when cr11 lies beyond the rows this page can hold.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.Shared


Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one printed page per call. The invoice layout is queried again and every header and
    ''' totals field is redrawn on each page; only the item rows move on. Paging state (to_row,
    ''' pageNum, new_page) lives outside this method and carries from one call to the next.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Drawing happens in source order. When a line outside the inner Try blocks throws, fields
        ' already drawn stay on the page, and every later header field, item row and total is
        ' missing from it.
        Try
            ' Every page, invoice_id1 is put in the toolbar box and its Leave handler runs before
            ' anything else is read. All form controls drawn below are read after that handler has
            ' finished.
            ToolStripTextBox1.Text = invoice_id1
            ' The print event's sender and arguments are passed on unchanged. Because this method
            ' runs once per printed page, whatever the handler does to the form is repeated on
            ' every page, not once per print job.
            ToolStripTextBox1_Leave(sender, e)
            ' The font size is given as the text "12" and is converted to a Single when the Font
            ' is built.
            Dim font11 As Font = New Font("Arial", "12", FontStyle.Bold, GraphicsUnit.Point)
            ' create string format
            Dim drawformat1 As New StringFormat(CType(0, StringFormatFlags), 1)
            Dim left1 As Single
            left1 = "0"
            '*****************************************************************
            Lap_datagridveiw1()
            ' Lap_datagridveiw1, called on the line above, runs before any grid cell is read, and
            ' it runs again on every page. l1 and l2 will hold the whole and fraction text of the
            ' amount, and s1 and ss1 their words.
            Dim m1, s1, ss1, l1, l2 As String
            ' dig1 holds the one character examined on each pass of the scan below. It starts
            ' empty, so it is never Nothing.
            Dim dig1 As String = ""
            ' ind is the scan position and lstr1 the length of the trimmed amount text, which
            ' sizes the fraction substring.
            Dim ind, lstr1 As Integer
            ' m11 is filled by one of the two branches below. It is the only text later given to
            ' the taa239 slot.
            Dim m11 As String
            ' duplicate_type11 is filled in the taa437 block from ComboBox19 or ComboBox20,
            ' depending on close_lan.
            Dim duplicate_type11 As String

            ' Amount in words. The text of TextBox17 is split at its first "." into a whole part
            ' l1 and a fraction part l2. Each part goes through Get_String_A, and the results are
            ' joined with the currency text in ComboBox3, the Arabic conjunction "و" and bas511.
            ' Example: "125.5" gives l1 = "125" and l2 = "5", padded to "50". "125.07" gives l2 =
            ' "07", which Val turns into 7.
            m1 = TextBox17.Text.Trim
            ' Contains looks for a full stop only. An amount written with a comma, such as
            ' "125,5", takes the Else branch, where Val stops reading at the comma and gives 125.
            If m1.Contains(".") Then
                ' Example: "125.5" gives lstr1 = 5.
                lstr1 = m1.Length()
                ' Contains has already shown there is a ".", so the loop always leaves through
                ' Exit For at the first one. The large upper bound is never reached.
                For ind = 0 To 10000000
                    ' Substring(ind, 1) reads one character. For "125.5" the pass at ind = 3 finds
                    ' the point. Because the scan stops at the first point, ind never runs past
                    ' the end of the string.
                    dig1 = m1.Substring(ind, 1)
                    If dig1 = "." Then
                        ' l1 is everything before the point, "125" for "125.5". A leading point,
                        ' as in ".5", leaves l1 empty, and Val reads that as 0.
                        l1 = m1.Substring(0, ind)

                        ' The fraction starts at ind + 1 and has length lstr1 - (ind + 1). For
                        ' "125.5" that is Substring(4, 1) = "5". A trailing point, as in "125.",
                        ' leaves l2 empty, which matches neither length test below and reads as 0.
                        l2 = m1.Substring(ind + 1, lstr1 - (ind + 1))
                        ' A two-digit fraction is taken as written, with a leading zero dropped by
                        ' Val. A single digit gets a trailing zero, so "5" is read as fifty
                        ' hundredths, not five.
                        If l2.Length = 2 Then
                            ' Val returns a Double that is stored back in the String l2, so "07"
                            ' becomes "7". Fractions of three or more digits match neither test
                            ' and pass through unchanged: "125.567" sends 567 to Get_String_A.
                            l2 = Val(l2)
                        ElseIf l2.Length = 1 Then
                            l2 = l2 & "0"
                        End If


                        ' Both parts are converted from text by Val. For "125.5" the calls are
                        ' Get_String_A(125) and Get_String_A(50).
                        s1 = Get_String_A(Val(l1))
                        ss1 = Get_String_A(Val(l2))


                        ' The pieces are joined with single spaces. An empty ComboBox3 or bas511
                        ' still leaves the spaces around it in the text.
                        m11 = s1 & " " & ComboBox3.Text & " " & "و" & " " & ss1 & " " & bas511
                        ' Exit For ends the scan at the first point, so any later characters,
                        ' including a second point, stay inside l2. "1.2.3" gives l2 = "2.3",
                        ' three characters long, which Val reads as 2.3.
                        Exit For

                    End If

                Next
            Else


                ' With no decimal point, the whole amount goes to Get_String_A and only the
                ' currency text follows. The "و" part and bas511 are left out.
                m11 = Get_String_A(Val(TextBox17.Text.Trim))


                ' Example: "300" gives the words from Get_String_A(300), then a space and the
                ' ComboBox3 text.
                m11 = m11 & " " & ComboBox3.Text
            End If
            ''''''''''''''''''''''''''''''''''''''''''My add
            Dim graphicsObj41 As Graphics
            ' Header and totals blocks draw through graphicsObj41, and item rows draw through
            ' e.Graphics. Both names refer to one page surface, so all output shares the same
            ' PageUnit and lands on the same page.
            graphicsObj41 = e.Graphics
            '******************************************************************

            ' create string format
            Dim drawFormat As New StringFormat
            ' drawFormat sets right-to-left direction. The field blocks further down each build
            ' their own StringFormat rather than this one.
            drawFormat.FormatFlags = StringFormatFlags.DirectionRightToLeft

            ' create string format
            Dim drawFormat16 As New StringFormat
            drawFormat16.Alignment = StringAlignment.Center

            ' create string format
            Dim drawFormat7 As New StringFormat
            drawFormat7.Alignment = StringAlignment.Far

            ' All positions and sizes read from drarador014 are therefore millimetres. Font sizes
            ' stay in points because every Font is built with GraphicsUnit.Point. graphicsObj41
            ' and e.Graphics refer to the same object, so both assignments set one property.
            graphicsObj41.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            ' taa02 is bound to the taa02 column and is set below to the Arabic word for invoice.
            ' Only layout rows stored under that word are found.
            Dim taa02 As String
            ' taa05 is an Integer, so the "1" assigned below is converted to the number 1. CStr
            ' turns it back into "1" when the query parameter is bound.
            Dim taa05 As Integer
            ' taa02 and taa05 select the invoice layout in the query below. The local taa05 is
            ' bound to column taa164, not to column taa05. Column taa05 is matched against snnb3.
            taa02 = "فاتورة"
            taa05 = "1"
            ' Both texts are built once here, before the layout query, and are drawn later in the
            ' taa73 and taa84 slots.
            Dim str_date11, str_date12 As String
            ' The "/" in the pattern is the culture's date separator, so the printed date uses
            ' whatever separator the current culture has.
            str_date11 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' "hh" is the 12-hour clock and "tt" the AM/PM designator, both taken from the current
            ' culture.
            str_date12 = Format(DateTimePicker2.Value, "hh:mm tt")

            ' temp1 = "d" loads the default layout, rows with taa164 = "1". Any other temp1 value
            ' is matched against taa04 to load that layout instead. Both branches bind every value
            ' as a parameter and sort by serial.
            If temp1 = "d" Then
                ' strsql12, the adapter, the DataSet, kk12 and data_row12 are assigned without a
                ' local declaration. They are kept outside this method and still hold this page's
                ' query results after it returns.
                strsql12 = "select * from drarador014 where taa164 = @taa164 and taa02= @taa02 and taa05= @taa05 order by serial"


                ' Fill opens and closes the connection itself. A new adapter and DataSet are built
                ' on every page because this whole method runs once per page.
                data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
                ' AddWithValue takes each parameter's type from the .NET value passed. Every value
                ' bound in both branches is a String, so all of them are sent as text.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", CStr(taa05))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", taa02)
                ' Concatenating with "" turns a Nothing snnb3 into an empty string, so the
                ' parameter always carries a value.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", "" & snnb3)
                data_set12 = New DataSet()
                ' Fill puts the result in Tables(0) of the new DataSet. The query selects every
                ' column, so each column the unwrapped blocks below read by name has to exist in
                ' drarador014, or the read throws.
                data_adapter12.Fill(data_set12)
                ' kk12 is the index of the last matching row, or -1 when nothing matched. With no
                ' row, nothing is drawn and HasMorePages stays False, so the job ends after one
                ' empty page.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                ' Unlike the default branch, taa164 is not tested here. The layout named by temp1
                ' is used whatever its taa164 value is.
                strsql12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05 order by serial"


                data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
                ' The same "" concatenation keeps a Nothing temp1 from being bound as Nothing.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", "" & temp1)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", taa02)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", "" & snnb3)
                data_set12 = New DataSet()
                data_adapter12.Fill(data_set12)
                ' Same count rule as the default branch: -1 means no layout row was found.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If
            ' pageNum, to_row and new_page are only updated inside this test. A page with no
            ' layout row leaves the paging state exactly as it was.
            If kk12 >= 0 Then

                ' When several layouts match, the one with the highest serial is used, because the
                ' rows are sorted by serial and the last one is taken.
                data_row12 = data_set12.Tables(0).Rows(kk12)


                'flag show
                Dim taa06, taa07, taa08, taa09, taa10, taa11, taa12, taa13, taa14, taa15, taa16, taa17 As String
                Dim taa18, taa19, taa20, taa21, taa22, taa23, taa24, taa25, taa26, taa27, taa28 As String
                Dim taa29, taa30, taa31, taa32, taa33, taa34, taa35, taa36, taa37, taa38, taa39 As String
                Dim taa40, taa41, taa42, taa43, taa44, taa45, taa46, taa47, taa48, taa49, taa50 As String
                Dim taa51, taa52, taa53, taa54, taa55, taa56, taa57, taa58, taa59, taa60, taa61 As String
                Dim taa62, taa63, taa64, taa65, taa66, taa67, taa68, taa69, taa70, taa71, taa72 As String
                Dim taa73, taa74, taa75, taa76, taa77, taa78, taa79, taa80, taa81, taa82, taa83 As String
                Dim taa84, taa85, taa86, taa87, taa88, taa89, taa90, taa91, taa92, taa93, taa94 As String
                Dim taa95, taa96, taa97, taa98, taa99, taa100, taa101, taa102, taa103, taa104, taa105 As String
                Dim taa106, taa107, taa108, taa109, taa110, taa111, taa112, taa113, taa114, taa115, taa116 As String
                Dim taa117, taa118, taa119, taa120, taa121, taa122, taa123, taa124, taa125, taa126, taa127 As String
                Dim taa128, taa129, taa130, taa131, taa132, taa133, taa134, taa135, taa136, taa137, taa138 As String
                Dim taa139, taa140, taa141, taa142, taa143, taa144, taa145, taa146, taa147, taa148, taa149 As String
                Dim taa150, taa151, taa152, taa153, taa154, taa155, taa156, taa157, taa158, taa159, taa160 As String
                Dim taa161, taa162, taa163, taa165, taa166, taa167, taa168, taa169, taa170, taa171, taa172 As String
                Dim taa173, taa174, taa175, taa176, taa177, taa178, taa179, taa180, taa181, taa182, taa183 As String
                Dim taa184, taa185, taa186, taa187, taa188, taa189, taa190, taa191, taa192, taa193, taa194 As String
                Dim taa195, taa196, taa197, taa198, taa199, taa200, taa201, taa202, taa203, taa204, taa205 As String
                Dim taa206, taa207, taa208, taa209, taa210, taa211, taa212, taa213, taa214, taa215, taa216 As String
                Dim taa217, taa218, taa219, taa220, taa221, taa222, taa223, taa224, taa225, taa226, taa227 As String
                Dim taa228, taa229, taa230, taa231, taa232, taa233, taa234, taa235, taa236, taa237, taa238 As String
                Dim taa239, taa240, taa241, taa242, taa243, taa244, taa245, taa246, taa247, taa248, taa249 As String
                Dim taa250, taa251, taa252, taa253, taa254, taa255, taa256, taa257, taa258, taa259, taa260 As String
                Dim taa261, taa262, taa263, taa264, taa265, taa266, taa267, taa268, taa269, taa270, taa271 As String
                Dim taa272, taa273, taa274, taa275, taa276, taa277, taa278, taa279, taa280, taa281, taa282 As String
                Dim taa283, taa284, taa285, taa286, taa287, taa288, taa289, taa290, taa291, taa292, taa293 As String
                Dim taa294, taa295, taa296, taa297, taa298, taa299, taa300, taa301, taa302, taa303, taa304 As String
                Dim taa305, taa306, taa307, taa308, taa309, taa310, taa311, taa312, taa313, taa314, taa315, taa316, taa317, taa318 As String
                ' count_taa319 is filled later from Label29 plus TextBox17 and drawn in the taa272
                ' slot.
                Dim count_taa319 As Decimal
                ' One header field per block: taa06 is the show flag, taa07 the text drawn, taa08
                ' and taa09 width and height, taa10 top, taa11 left, taa12 and taa13 font name and
                ' size, and taa17 the alignment code.
                taa06 = data_row12("taa06")
                ' taa07 is the text itself. This first field prints whatever is stored in the
                ' layout row, not a value from the form.
                taa07 = data_row12("taa07")
                ' Position and size stay as text here. They are converted to Single only when the
                ' RectangleF is built inside the flag test, so a non-numeric position does no harm
                ' in a hidden field.
                taa08 = data_row12("taa08")
                taa09 = data_row12("taa09")
                taa10 = data_row12("taa10")
                taa11 = data_row12("taa11")
                taa12 = data_row12("taa12")
                taa13 = data_row12("taa13")
                taa14 = data_row12("taa14")
                taa15 = data_row12("taa15")
                taa16 = data_row12("taa16")
                taa17 = data_row12("taa17")
                ' A font size of zero or less, or size text that does not convert to a number,
                ' throws here and ends the page through the outer Catch.
                Dim font111 As Font = New Font(taa12, taa13, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat111 As New StringFormat
                ' Alignment code "1" gives Far, 2 gives Center and 3 gives Near. Any other value
                ' keeps the StringFormat default, Near. The first test compares text and the next
                ' two compare numbers, so a code that is neither "1" nor numeric throws at the
                ' numeric comparison.
                If taa17 = "1" Then
                    drawFormat111.Alignment = StringAlignment.Far
                ElseIf taa17 = 2 Then
                    drawFormat111.Alignment = StringAlignment.Center
                ElseIf taa17 = 3 Then
                    drawFormat111.Alignment = StringAlignment.Near
                End If

                If taa06 = "1" Then
                    ' RectangleF takes x, y, width, height, so left is passed first even though
                    ' its column is read after top. The text values convert to Single using the
                    ' current culture.
                    graphicsObj41.DrawString(taa07, font111, Brushes.Black, New RectangleF(taa11, taa10, taa08, taa09), drawFormat111)
                End If

                ' The second block has the same shape as the first, starting at taa18. taa19 and
                ' taa20 are width and height, taa21 top, taa22 left, taa23 and taa24 the font, and
                ' taa28 the alignment code.
                taa18 = data_row12("taa18")
                taa19 = data_row12("taa19")
                taa20 = data_row12("taa20")
                taa21 = data_row12("taa21")
                taa22 = data_row12("taa22")
                taa23 = data_row12("taa23")
                taa24 = data_row12("taa24")
                taa25 = data_row12("taa25")
                taa26 = data_row12("taa26")
                taa27 = data_row12("taa27")
                taa28 = data_row12("taa28")
                ' As in every block, the Font is built before the flag test. taa23 and taa24 must
                ' hold a usable font name and a positive size even when the bill number is hidden.
                Dim font112 As Font = New Font(taa23, taa24, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat112 As New StringFormat
                If taa28 = "1" Then
                    drawFormat112.Alignment = StringAlignment.Far
                ElseIf taa28 = 2 Then
                    drawFormat112.Alignment = StringAlignment.Center
                ElseIf taa28 = 3 Then
                    drawFormat112.Alignment = StringAlignment.Near
                End If

                If taa18 = "1" Then
                    ' The layout supplies only position, size, font and alignment here. The text
                    ' is always now_number_bill.
                    graphicsObj41.DrawString(now_number_bill, font112, Brushes.Black, New RectangleF(taa22, taa21, taa19, taa20), drawFormat112)
                End If

                ' The TextBox2/TextBox20 slot. taa30 and taa31 are width and height, taa32 top,
                ' taa33 left, taa34 and taa35 the font, and taa39 the alignment code.
                taa29 = data_row12("taa29")
                taa30 = data_row12("taa30")
                taa31 = data_row12("taa31")
                taa32 = data_row12("taa32")
                taa33 = data_row12("taa33")
                taa34 = data_row12("taa34")
                taa35 = data_row12("taa35")
                taa36 = data_row12("taa36")
                taa37 = data_row12("taa37")
                taa38 = data_row12("taa38")
                taa39 = data_row12("taa39")
                ' Both language variants share this one font and rectangle; only the source text
                ' changes.
                Dim font113 As Font = New Font(taa34, taa35, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat113 As New StringFormat
                If taa39 = "1" Then
                    drawFormat113.Alignment = StringAlignment.Far
                ElseIf taa39 = 2 Then
                    drawFormat113.Alignment = StringAlignment.Center
                ElseIf taa39 = 3 Then
                    drawFormat113.Alignment = StringAlignment.Near
                End If

                If taa29 = "1" Then
                    ' close_lan "1" or "3" prints TextBox2 and "2" prints TextBox20. Any other
                    ' value prints nothing in this slot, even with the flag on.
                    If close_lan = "1" Or close_lan = "3" Then
                        graphicsObj41.DrawString(TextBox2.Text.Trim, font113, Brushes.Black, New RectangleF(taa33, taa32, taa30, taa31), drawFormat113)
                    ElseIf close_lan = "2" Then

                        graphicsObj41.DrawString(TextBox20.Text.Trim, font113, Brushes.Black, New RectangleF(taa33, taa32, taa30, taa31), drawFormat113)
                    End If
                End If


                ' The TextBox3 slot. taa41 and taa42 are width and height, taa43 top, taa44 left,
                ' taa45 and taa46 the font, and taa50 the alignment code.
                taa40 = data_row12("taa40")
                taa41 = data_row12("taa41")
                taa42 = data_row12("taa42")
                taa43 = data_row12("taa43")
                taa44 = data_row12("taa44")
                taa45 = data_row12("taa45")
                taa46 = data_row12("taa46")
                taa47 = data_row12("taa47")
                taa48 = data_row12("taa48")
                taa49 = data_row12("taa49")
                taa50 = data_row12("taa50")
                Dim font114 As Font = New Font(taa45, taa46, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat114 As New StringFormat
                If taa50 = "1" Then
                    drawFormat114.Alignment = StringAlignment.Far
                ElseIf taa50 = 2 Then
                    drawFormat114.Alignment = StringAlignment.Center
                ElseIf taa50 = 3 Then
                    drawFormat114.Alignment = StringAlignment.Near
                End If
                If taa40 = "1" Then
                    ' TextBox3 is trimmed before drawing, so spaces do not shift centred or
                    ' Far-aligned text.
                    graphicsObj41.DrawString(TextBox3.Text.Trim, font114, Brushes.Black, New RectangleF(taa44, taa43, taa41, taa42), drawFormat114)
                End If

                ' taa427 is declared before the Try. If the block fails before its column is read,
                ' taa427 stays Nothing.
                Dim taa427 As String

                ' Blocks wrapped in an empty Try are optional. If a column is missing from
                ' drarador014 or holds DBNull, only that field is skipped and the page goes on. The
                ' unwrapped blocks have no such fallback and end the page.
                Try
                    Dim taa417, taa418, taa419, taa420, taa421, taa422, taa423, taa424, taa425, taa426 As String

                    ' Block order: taa417 flag, taa418 width, taa419 height, taa420 top, taa421
                    ' left, taa422 and taa423 font, and taa427 alignment.
                    taa417 = data_row12("taa417")
                    taa418 = data_row12("taa418")
                    taa419 = data_row12("taa419")
                    taa420 = data_row12("taa420")
                    taa421 = data_row12("taa421")
                    taa422 = data_row12("taa422")
                    taa423 = data_row12("taa423")
                    taa424 = data_row12("taa424")
                    taa425 = data_row12("taa425")
                    taa426 = data_row12("taa426")
                    taa427 = data_row12("taa427")
                    Dim font129a As Font = New Font(taa422, taa423, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat129a As New StringFormat
                    If taa427 = "1" Then
                        drawFormat129a.Alignment = StringAlignment.Far
                    ElseIf taa427 = 2 Then
                        drawFormat129a.Alignment = StringAlignment.Center
                    ElseIf taa427 = 3 Then
                        drawFormat129a.Alignment = StringAlignment.Near
                    End If

                    If taa417 = "1" Then
                        ' TextBox15 is an optional field. Its block sits in a Try, so a layout
                        ' table without the taa417 columns just leaves it out.
                        graphicsObj41.DrawString(TextBox15.Text.Trim, font129a, Brushes.Black, New RectangleF(taa421, taa420, taa418, taa419), drawFormat129a)
                    End If

                Catch ex As Exception

                End Try
                Try
                    Dim taa701, taa702, taa703, taa704, taa705, taa706, taa707, taa708, taa709, taa710, taa711 As String

                    ' Block order: taa701 flag, taa702 width, taa703 height, taa704 top, taa705
                    ' left, taa706 and taa707 font, and taa711 alignment.
                    taa701 = data_row12("taa701")
                    taa702 = data_row12("taa702")
                    taa703 = data_row12("taa703")
                    taa704 = data_row12("taa704")
                    taa705 = data_row12("taa705")
                    taa706 = data_row12("taa706")
                    taa707 = data_row12("taa707")
                    taa708 = data_row12("taa708")
                    taa709 = data_row12("taa709")
                    taa710 = data_row12("taa710")
                    taa711 = data_row12("taa711")
                    Dim font135 As Font = New Font(taa706, taa707, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat135 As New StringFormat
                    If taa711 = "1" Then
                        drawFormat135.Alignment = StringAlignment.Far
                    ElseIf taa711 = 2 Then
                        drawFormat135.Alignment = StringAlignment.Center
                    ElseIf taa711 = 3 Then
                        drawFormat135.Alignment = StringAlignment.Near
                    End If

                    If taa701 = "1" Then
                        ' TextBox28 is optional in the same way, through the Try around its block.
                        graphicsObj41.DrawString(TextBox28.Text.Trim, font135, Brushes.Black, New RectangleF(taa705, taa704, taa702, taa703), drawFormat135)
                    End If

                Catch ex As Exception

                End Try

                Try
                    Dim taa744 As Integer
                    Dim taa745, taa746, taa747, taa748 As Integer

                    ' Val turns a missing or non-numeric flag into 0, which hides the image. The
                    ' four position and size columns are converted to Integer, so fractional
                    ' millimetres are rounded away.
                    taa744 = Val(data_row12("taa744"))
                    ' The conversion to Integer rounds halves to the even neighbour: "12.5"
                    ' becomes 12 and "13.5" becomes 14.
                    taa745 = data_row12("taa745")
                    taa746 = data_row12("taa746")
                    taa747 = data_row12("taa747")
                    taa748 = data_row12("taa748")

                    ' The flag is compared as a number here, because Val has already produced a
                    ' Double. " 1", "1" and "1.0" all show the image.
                    If taa744 = 1 Then
                        ' DrawImage takes image, x, y, width, height: here x is taa748, y taa747,
                        ' width taa745 and height taa746. An empty PictureBox7 throws, and the
                        ' surrounding Try skips the image.
                        graphicsObj41.DrawImage(PictureBox7.Image, taa748, taa747, taa745, taa746)
                    End If

                Catch ex As Exception

                End Try
                Try
                    Dim taa437, taa438, taa439, taa440, taa441, taa442, taa443, taa444, taa445, taa446, taa447 As String

                    ' Block order: taa437 flag, taa438 width, taa439 height, taa440 top, taa441
                    ' left, taa442 and taa443 font, and taa447 alignment.
                    taa437 = data_row12("taa437")
                    taa438 = data_row12("taa438")
                    taa439 = data_row12("taa439")
                    taa440 = data_row12("taa440")
                    taa441 = data_row12("taa441")
                    taa442 = data_row12("taa442")
                    taa443 = data_row12("taa443")
                    taa444 = data_row12("taa444")
                    taa445 = data_row12("taa445")
                    taa446 = data_row12("taa446")
                    taa447 = data_row12("taa447")
                    Dim font154a As Font = New Font(taa442, taa443, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat154a As New StringFormat
                    If taa447 = "1" Then
                        drawFormat154a.Alignment = StringAlignment.Far
                    ElseIf taa447 = 2 Then
                        drawFormat154a.Alignment = StringAlignment.Center
                    ElseIf taa447 = 3 Then
                        drawFormat154a.Alignment = StringAlignment.Near
                    End If

                    If taa437 = "1" Then
                        ' The same language rule as the TextBox2/TextBox20 field: close_lan "1" or
                        ' "3" uses ComboBox19, and "2" uses ComboBox20.
                        If close_lan = "1" Or close_lan = "3" Then
                            duplicate_type11 = ComboBox19.Text.Trim
                        ElseIf close_lan = "2" Then
                            duplicate_type11 = ComboBox20.Text.Trim
                        End If

                        graphicsObj41.DrawString(duplicate_type11, font154a, Brushes.Black, New RectangleF(taa441, taa440, taa438, taa439), drawFormat154a)
                    End If

                Catch ex As Exception

                End Try
                ' Label48 slot. taa52 and taa53 are width and height, taa56 and taa57 the font,
                ' and taa61 the alignment code. Unlike the Try-wrapped blocks above, these columns
                ' are required.
                taa51 = data_row12("taa51")
                taa52 = data_row12("taa52")
                taa53 = data_row12("taa53")
                taa54 = data_row12("taa54")
                taa55 = data_row12("taa55")
                taa56 = data_row12("taa56")
                taa57 = data_row12("taa57")
                taa58 = data_row12("taa58")
                taa59 = data_row12("taa59")
                taa60 = data_row12("taa60")
                taa61 = data_row12("taa61")
                Dim font115 As Font = New Font(taa56, taa57, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat115 As New StringFormat
                If taa61 = "1" Then
                    drawFormat115.Alignment = StringAlignment.Far
                ElseIf taa61 = 2 Then
                    drawFormat115.Alignment = StringAlignment.Center
                ElseIf taa61 = 3 Then
                    drawFormat115.Alignment = StringAlignment.Near
                End If
                If taa51 = "1" Then
                    ' Label48 is drawn untrimmed. Left is taa55 and top taa54.
                    graphicsObj41.DrawString(Label48.Text, font115, Brushes.Black, New RectangleF(taa55, taa54, taa52, taa53), drawFormat115)
                End If

                ' ComboBox1 slot. taa63 and taa64 are width and height, taa67 and taa68 the font,
                ' and taa72 the alignment code.
                taa62 = data_row12("taa62")
                taa63 = data_row12("taa63")
                taa64 = data_row12("taa64")
                taa65 = data_row12("taa65")
                taa66 = data_row12("taa66")
                taa67 = data_row12("taa67")
                taa68 = data_row12("taa68")
                taa69 = data_row12("taa69")
                taa70 = data_row12("taa70")
                taa71 = data_row12("taa71")
                taa72 = data_row12("taa72")
                Dim font117 As Font = New Font(taa67, taa68, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat117 As New StringFormat
                If taa72 = "1" Then
                    drawFormat117.Alignment = StringAlignment.Far
                ElseIf taa72 = 2 Then
                    drawFormat117.Alignment = StringAlignment.Center
                ElseIf taa72 = 3 Then
                    drawFormat117.Alignment = StringAlignment.Near
                End If
                If taa62 = "1" Then
                    ' ComboBox1 text is drawn untrimmed at left taa66 and top taa65.
                    graphicsObj41.DrawString(ComboBox1.Text, font117, Brushes.Black, New RectangleF(taa66, taa65, taa63, taa64), drawFormat117)
                End If
                ' Date slot. taa74 and taa75 are width and height, taa76 top, taa77 left, taa78
                ' and taa79 the font, and taa83 the alignment code.
                taa73 = data_row12("taa73")
                taa74 = data_row12("taa74")
                taa75 = data_row12("taa75")
                taa76 = data_row12("taa76")
                taa77 = data_row12("taa77")
                taa78 = data_row12("taa78")
                taa79 = data_row12("taa79")
                taa80 = data_row12("taa80")
                taa81 = data_row12("taa81")
                taa82 = data_row12("taa82")
                taa83 = data_row12("taa83")
                Dim font118 As Font = New Font(taa78, taa79, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat118 As New StringFormat
                If taa83 = "1" Then
                    drawFormat118.Alignment = StringAlignment.Far
                ElseIf taa83 = 2 Then
                    drawFormat118.Alignment = StringAlignment.Center
                ElseIf taa83 = 3 Then
                    drawFormat118.Alignment = StringAlignment.Near
                End If
                If taa73 = "1" Then
                    ' The date text built from DateTimePicker1 in yyyy/MM/dd form.
                    graphicsObj41.DrawString(str_date11, font118, Brushes.Black, New RectangleF(taa77, taa76, taa74, taa75), drawFormat118)
                End If

                ' ToolStripComboBox2 slot. taa469 and taa470 are width and height, taa473 and
                ' taa474 the font, and taa478 the alignment code. These columns are read outside
                ' any Try, so every layout must have them.
                Dim taa468, taa469, taa470, taa471, taa472, taa473, taa474, taa475, taa476, taa477, taa478 As String
                taa468 = data_row12("taa468")
                taa469 = data_row12("taa469")
                taa470 = data_row12("taa470")
                taa471 = data_row12("taa471")
                taa472 = data_row12("taa472")
                taa473 = data_row12("taa473")
                taa474 = data_row12("taa474")
                taa475 = data_row12("taa475")
                taa476 = data_row12("taa476")
                taa477 = data_row12("taa477")
                taa478 = data_row12("taa478")
                Dim font1130 As Font = New Font(taa473, taa474, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1130 As New StringFormat
                If taa478 = "1" Then
                    drawFormat1130.Alignment = StringAlignment.Far
                ElseIf taa478 = 2 Then
                    drawFormat1130.Alignment = StringAlignment.Center
                ElseIf taa478 = 3 Then
                    drawFormat1130.Alignment = StringAlignment.Near
                End If
                If taa468 = "1" Then
                    ' ToolStripComboBox2 text is trimmed and placed at left taa472 and top taa471.
                    graphicsObj41.DrawString(ToolStripComboBox2.Text.Trim, font1130, Brushes.Black, New RectangleF(taa472, taa471, taa469, taa470), drawFormat1130)
                End If
                ' Time slot. taa85 and taa86 are width and height, taa87 top, taa88 left, taa89
                ' and taa90 the font, and taa94 the alignment code.
                taa84 = data_row12("taa84")
                taa85 = data_row12("taa85")
                taa86 = data_row12("taa86")
                taa87 = data_row12("taa87")
                taa88 = data_row12("taa88")
                taa89 = data_row12("taa89")
                taa90 = data_row12("taa90")
                taa91 = data_row12("taa91")
                taa92 = data_row12("taa92")
                taa93 = data_row12("taa93")
                taa94 = data_row12("taa94")
                Dim font119 As Font = New Font(taa89, taa90, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat119 As New StringFormat
                If taa94 = "1" Then
                    drawFormat119.Alignment = StringAlignment.Far
                ElseIf taa94 = 2 Then
                    drawFormat119.Alignment = StringAlignment.Center
                ElseIf taa94 = 3 Then
                    drawFormat119.Alignment = StringAlignment.Near
                End If
                If taa84 = "1" Then
                    ' The time text built from DateTimePicker2 in 12-hour form.
                    graphicsObj41.DrawString(str_date12, font119, Brushes.Black, New RectangleF(taa88, taa87, taa85, taa86), drawFormat119)
                End If
                ' TextBox31 slot, required like the blocks around it. taa481 and taa482 are width
                ' and height, taa483 top, taa484 left, taa485 and taa486 the font, and taa490 the
                ' alignment code.
                Dim taa480, taa481, taa482, taa483, taa484, taa485, taa486, taa487, taa488, taa489, taa490 As String
                taa480 = data_row12("taa480")
                taa481 = data_row12("taa481")
                taa482 = data_row12("taa482")
                taa483 = data_row12("taa483")
                taa484 = data_row12("taa484")
                taa485 = data_row12("taa485")
                taa486 = data_row12("taa486")
                taa487 = data_row12("taa487")
                taa488 = data_row12("taa488")
                taa489 = data_row12("taa489")
                taa490 = data_row12("taa490")
                Dim font1132 As Font = New Font(taa485, taa486, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1132 As New StringFormat
                If taa490 = "1" Then
                    drawFormat1132.Alignment = StringAlignment.Far
                ElseIf taa490 = 2 Then
                    drawFormat1132.Alignment = StringAlignment.Center
                ElseIf taa490 = 3 Then
                    drawFormat1132.Alignment = StringAlignment.Near
                End If
                If taa480 = "1" Then
                    ' TextBox31 is trimmed before drawing, so surrounding spaces do not move
                    ' aligned text.
                    graphicsObj41.DrawString(TextBox31.Text.Trim, font1132, Brushes.Black, New RectangleF(taa484, taa483, taa481, taa482), drawFormat1132)
                End If

                ' TextBox19 slot. taa492 and taa493 are width and height, taa494 top, taa495 left,
                ' taa496 and taa497 the font, and taa501 the alignment code.
                Dim taa491, taa492, taa493, taa494, taa495, taa496, taa497, taa498, taa499, taa500, taa501 As String
                taa491 = data_row12("taa491")
                taa492 = data_row12("taa492")
                taa493 = data_row12("taa493")
                taa494 = data_row12("taa494")
                taa495 = data_row12("taa495")
                taa496 = data_row12("taa496")
                taa497 = data_row12("taa497")
                taa498 = data_row12("taa498")
                taa499 = data_row12("taa499")
                taa500 = data_row12("taa500")
                taa501 = data_row12("taa501")
                Dim font1133 As Font = New Font(taa496, taa497, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1133 As New StringFormat
                If taa501 = "1" Then
                    drawFormat1133.Alignment = StringAlignment.Far
                ElseIf taa501 = 2 Then
                    drawFormat1133.Alignment = StringAlignment.Center
                ElseIf taa501 = 3 Then
                    drawFormat1133.Alignment = StringAlignment.Near
                End If
                If taa491 = "1" Then
                    graphicsObj41.DrawString(TextBox19.Text.Trim, font1133, Brushes.Black, New RectangleF(taa495, taa494, taa492, taa493), drawFormat1133)
                End If
                ' TextBox32 slot. taa503 and taa504 are width and height, taa505 top, taa506 left,
                ' taa507 and taa508 the font, and taa512 the alignment code.
                Dim taa502, taa503, taa504, taa505, taa506, taa507, taa508, taa509, taa510, taa511, taa512 As String
                taa502 = data_row12("taa502")
                taa503 = data_row12("taa503")
                taa504 = data_row12("taa504")
                taa505 = data_row12("taa505")
                taa506 = data_row12("taa506")
                taa507 = data_row12("taa507")
                taa508 = data_row12("taa508")
                taa509 = data_row12("taa509")
                taa510 = data_row12("taa510")
                taa511 = data_row12("taa511")
                taa512 = data_row12("taa512")
                Dim font1134 As Font = New Font(taa507, taa508, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1134 As New StringFormat
                If taa512 = "1" Then
                    drawFormat1134.Alignment = StringAlignment.Far
                ElseIf taa512 = 2 Then
                    drawFormat1134.Alignment = StringAlignment.Center
                ElseIf taa512 = 3 Then
                    drawFormat1134.Alignment = StringAlignment.Near
                End If
                If taa502 = "1" Then
                    graphicsObj41.DrawString(TextBox32.Text.Trim, font1134, Brushes.Black, New RectangleF(taa506, taa505, taa503, taa504), drawFormat1134)
                End If
                ' Label78 slot. taa514 and taa515 are width and height, taa516 top, taa517 left,
                ' taa518 and taa519 the font, and taa523 the alignment code. The label is drawn
                ' untrimmed.
                Dim taa513, taa514, taa515, taa516, taa517, taa518, taa519, taa520, taa521, taa522, taa523 As String
                taa513 = data_row12("taa513")
                taa514 = data_row12("taa514")
                taa515 = data_row12("taa515")
                taa516 = data_row12("taa516")
                taa517 = data_row12("taa517")
                taa518 = data_row12("taa518")
                taa519 = data_row12("taa519")
                taa520 = data_row12("taa520")
                taa521 = data_row12("taa521")
                taa522 = data_row12("taa522")
                taa523 = data_row12("taa523")
                Dim font1135 As Font = New Font(taa518, taa519, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1135 As New StringFormat
                If taa523 = "1" Then
                    drawFormat1135.Alignment = StringAlignment.Far
                ElseIf taa523 = 2 Then
                    drawFormat1135.Alignment = StringAlignment.Center
                ElseIf taa523 = 3 Then
                    drawFormat1135.Alignment = StringAlignment.Near
                End If
                If taa513 = "1" Then
                    graphicsObj41.DrawString(Label78.Text, font1135, Brushes.Black, New RectangleF(taa517, taa516, taa514, taa515), drawFormat1135)
                End If

                ' Label84 slot. taa525 and taa526 are width and height, taa527 top, taa528 left,
                ' taa529 and taa530 the font, and taa534 the alignment code. This label is also
                ' drawn untrimmed.
                Dim taa524, taa525, taa526, taa527, taa528, taa529, taa530, taa531, taa532, taa533, taa534 As String
                taa524 = data_row12("taa524")
                taa525 = data_row12("taa525")
                taa526 = data_row12("taa526")
                taa527 = data_row12("taa527")
                taa528 = data_row12("taa528")
                taa529 = data_row12("taa529")
                taa530 = data_row12("taa530")
                taa531 = data_row12("taa531")
                taa532 = data_row12("taa532")
                taa533 = data_row12("taa533")
                taa534 = data_row12("taa534")
                Dim font1136 As Font = New Font(taa529, taa530, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1136 As New StringFormat
                If taa534 = "1" Then
                    drawFormat1136.Alignment = StringAlignment.Far
                ElseIf taa534 = 2 Then
                    drawFormat1136.Alignment = StringAlignment.Center
                ElseIf taa534 = 3 Then
                    drawFormat1136.Alignment = StringAlignment.Near
                End If
                If taa524 = "1" Then
                    graphicsObj41.DrawString(Label84.Text, font1136, Brushes.Black, New RectangleF(taa528, taa527, taa525, taa526), drawFormat1136)
                End If
                ' TextBox33 slot. taa536 and taa537 are width and height, taa538 top, taa539 left,
                ' taa540 and taa541 the font, and taa545 the alignment code.
                Dim taa535, taa536, taa537, taa538, taa539, taa540, taa541, taa542, taa543, taa544, taa545 As String
                taa535 = data_row12("taa535")
                taa536 = data_row12("taa536")
                taa537 = data_row12("taa537")
                taa538 = data_row12("taa538")
                taa539 = data_row12("taa539")
                taa540 = data_row12("taa540")
                taa541 = data_row12("taa541")
                taa542 = data_row12("taa542")
                taa543 = data_row12("taa543")
                taa544 = data_row12("taa544")
                taa545 = data_row12("taa545")
                Dim font1137 As Font = New Font(taa540, taa541, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1137 As New StringFormat
                If taa545 = "1" Then
                    drawFormat1137.Alignment = StringAlignment.Far
                ElseIf taa545 = 2 Then
                    drawFormat1137.Alignment = StringAlignment.Center
                ElseIf taa545 = 3 Then
                    drawFormat1137.Alignment = StringAlignment.Near
                End If
                If taa535 = "1" Then
                    graphicsObj41.DrawString(TextBox33.Text.Trim, font1137, Brushes.Black, New RectangleF(taa539, taa538, taa536, taa537), drawFormat1137)
                End If

                ' TextBox34 slot. taa547 and taa548 are width and height, taa549 top, taa550 left,
                ' taa551 and taa552 the font, and taa556 the alignment code.
                Dim taa546, taa547, taa548, taa549, taa550, taa551, taa552, taa553, taa554, taa555, taa556 As String
                taa546 = data_row12("taa546")
                taa547 = data_row12("taa547")
                taa548 = data_row12("taa548")
                taa549 = data_row12("taa549")
                taa550 = data_row12("taa550")
                taa551 = data_row12("taa551")
                taa552 = data_row12("taa552")
                taa553 = data_row12("taa553")
                taa554 = data_row12("taa554")
                taa555 = data_row12("taa555")
                taa556 = data_row12("taa556")
                Dim font1138 As Font = New Font(taa551, taa552, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1138 As New StringFormat
                If taa556 = "1" Then
                    drawFormat1138.Alignment = StringAlignment.Far
                ElseIf taa556 = 2 Then
                    drawFormat1138.Alignment = StringAlignment.Center
                ElseIf taa556 = 3 Then
                    drawFormat1138.Alignment = StringAlignment.Near
                End If
                If taa546 = "1" Then
                    graphicsObj41.DrawString(TextBox34.Text.Trim, font1138, Brushes.Black, New RectangleF(taa550, taa549, taa547, taa548), drawFormat1138)
                End If
                ' TextBox36 slot. taa558 and taa559 are width and height, taa560 top, taa561 left,
                ' taa562 and taa563 the font, and taa567 the alignment code.
                Dim taa557, taa558, taa559, taa560, taa561, taa562, taa563, taa564, taa565, taa566, taa567 As String
                taa557 = data_row12("taa557")
                taa558 = data_row12("taa558")
                taa559 = data_row12("taa559")
                taa560 = data_row12("taa560")
                taa561 = data_row12("taa561")
                taa562 = data_row12("taa562")
                taa563 = data_row12("taa563")
                taa564 = data_row12("taa564")
                taa565 = data_row12("taa565")
                taa566 = data_row12("taa566")
                taa567 = data_row12("taa567")
                Dim font1139 As Font = New Font(taa562, taa563, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1139 As New StringFormat
                If taa567 = "1" Then
                    drawFormat1139.Alignment = StringAlignment.Far
                ElseIf taa567 = 2 Then
                    drawFormat1139.Alignment = StringAlignment.Center
                ElseIf taa567 = 3 Then
                    drawFormat1139.Alignment = StringAlignment.Near
                End If
                If taa557 = "1" Then
                    graphicsObj41.DrawString(TextBox36.Text.Trim, font1139, Brushes.Black, New RectangleF(taa561, taa560, taa558, taa559), drawFormat1139)
                End If
                ' TextBox35 slot. taa569 and taa570 are width and height, taa571 top, taa572 left,
                ' taa573 and taa574 the font, and taa578 the alignment code.
                Dim taa568, taa569, taa570, taa571, taa572, taa573, taa574, taa575, taa576, taa577, taa578 As String
                taa568 = data_row12("taa568")
                taa569 = data_row12("taa569")
                taa570 = data_row12("taa570")
                taa571 = data_row12("taa571")
                taa572 = data_row12("taa572")
                taa573 = data_row12("taa573")
                taa574 = data_row12("taa574")
                taa575 = data_row12("taa575")
                taa576 = data_row12("taa576")
                taa577 = data_row12("taa577")
                taa578 = data_row12("taa578")
                Dim font11310 As Font = New Font(taa573, taa574, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11310 As New StringFormat
                If taa578 = "1" Then
                    drawFormat11310.Alignment = StringAlignment.Far
                ElseIf taa578 = 2 Then
                    drawFormat11310.Alignment = StringAlignment.Center
                ElseIf taa578 = 3 Then
                    drawFormat11310.Alignment = StringAlignment.Near
                End If
                If taa568 = "1" Then
                    graphicsObj41.DrawString(TextBox35.Text.Trim, font11310, Brushes.Black, New RectangleF(taa572, taa571, taa569, taa570), drawFormat11310)
                End If
                ' datese4 slot. taa580 and taa581 are width and height, taa582 top, taa583 left,
                ' taa584 and taa585 the font, and taa589 the alignment code. datese4 is held
                ' outside this method and is drawn as it stands, with no formatting here.
                Dim taa579, taa580, taa581, taa582, taa583, taa584, taa585, taa586, taa587, taa588, taa589 As String
                taa579 = data_row12("taa579")
                taa580 = data_row12("taa580")
                taa581 = data_row12("taa581")
                taa582 = data_row12("taa582")
                taa583 = data_row12("taa583")
                taa584 = data_row12("taa584")
                taa585 = data_row12("taa585")
                taa586 = data_row12("taa586")
                taa587 = data_row12("taa587")
                taa588 = data_row12("taa588")
                taa589 = data_row12("taa589")
                Dim font11311 As Font = New Font(taa584, taa585, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11311 As New StringFormat
                If taa589 = "1" Then
                    drawFormat11311.Alignment = StringAlignment.Far
                ElseIf taa589 = 2 Then
                    drawFormat11311.Alignment = StringAlignment.Center
                ElseIf taa589 = 3 Then
                    drawFormat11311.Alignment = StringAlignment.Near
                End If
                If taa579 = "1" Then
                    graphicsObj41.DrawString(datese4, font11311, Brushes.Black, New RectangleF(taa583, taa582, taa580, taa581), drawFormat11311)
                End If

                ' tt_time1 slot, shaped like the others. taa591 and taa592 are width and height,
                ' taa593 top, taa594 left, taa595 and taa596 the font, and taa600 the alignment
                ' code.
                Dim taa590, taa591, taa592, taa593, taa594, taa595, taa596, taa597, taa598, taa599, taa600 As String
                taa590 = data_row12("taa590")
                taa591 = data_row12("taa591")
                taa592 = data_row12("taa592")
                taa593 = data_row12("taa593")
                taa594 = data_row12("taa594")
                taa595 = data_row12("taa595")
                taa596 = data_row12("taa596")
                taa597 = data_row12("taa597")
                taa598 = data_row12("taa598")
                taa599 = data_row12("taa599")
                taa600 = data_row12("taa600")
                Dim font11312 As Font = New Font(taa595, taa596, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11312 As New StringFormat
                If taa600 = "1" Then
                    drawFormat11312.Alignment = StringAlignment.Far
                ElseIf taa600 = 2 Then
                    drawFormat11312.Alignment = StringAlignment.Center
                ElseIf taa600 = 3 Then
                    drawFormat11312.Alignment = StringAlignment.Near
                End If
                If taa590 = "1" Then
                    graphicsObj41.DrawString(tt_time1, font11312, Brushes.Black, New RectangleF(taa594, taa593, taa591, taa592), drawFormat11312)
                End If
                ' TextBox11 slot. taa602 and taa603 are width and height, taa604 top, taa605 left,
                ' taa606 and taa607 the font, and taa611 the alignment code.
                Dim taa601, taa602, taa603, taa604, taa605, taa606, taa607, taa608, taa609, taa610, taa611 As String
                taa601 = data_row12("taa601")
                taa602 = data_row12("taa602")
                taa603 = data_row12("taa603")
                taa604 = data_row12("taa604")
                taa605 = data_row12("taa605")
                taa606 = data_row12("taa606")
                taa607 = data_row12("taa607")
                taa608 = data_row12("taa608")
                taa609 = data_row12("taa609")
                taa610 = data_row12("taa610")
                taa611 = data_row12("taa611")
                Dim font11313 As Font = New Font(taa606, taa607, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11313 As New StringFormat
                If taa611 = "1" Then
                    drawFormat11313.Alignment = StringAlignment.Far
                ElseIf taa611 = 2 Then
                    drawFormat11313.Alignment = StringAlignment.Center
                ElseIf taa611 = 3 Then
                    drawFormat11313.Alignment = StringAlignment.Near
                End If
                If taa601 = "1" Then
                    graphicsObj41.DrawString(TextBox11.Text.Trim, font11313, Brushes.Black, New RectangleF(taa605, taa604, taa602, taa603), drawFormat11313)
                End If
                ' TextBox12 slot. taa613 and taa614 are width and height, taa615 top, taa616 left,
                ' taa617 and taa618 the font, and taa622 the alignment code.
                Dim taa612, taa613, taa614, taa615, taa616, taa617, taa618, taa619, taa620, taa621, taa622 As String
                taa612 = data_row12("taa612")
                taa613 = data_row12("taa613")
                taa614 = data_row12("taa614")
                taa615 = data_row12("taa615")
                taa616 = data_row12("taa616")
                taa617 = data_row12("taa617")
                taa618 = data_row12("taa618")
                taa619 = data_row12("taa619")
                taa620 = data_row12("taa620")
                taa621 = data_row12("taa621")
                taa622 = data_row12("taa622")
                Dim font11314 As Font = New Font(taa617, taa618, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11314 As New StringFormat
                If taa622 = "1" Then
                    drawFormat11314.Alignment = StringAlignment.Far
                ElseIf taa622 = 2 Then
                    drawFormat11314.Alignment = StringAlignment.Center
                ElseIf taa622 = 3 Then
                    drawFormat11314.Alignment = StringAlignment.Near
                End If
                If taa612 = "1" Then
                    graphicsObj41.DrawString(TextBox12.Text.Trim, font11314, Brushes.Black, New RectangleF(taa616, taa615, taa613, taa614), drawFormat11314)
                End If
                ' TextBox13 slot. taa624 and taa625 are width and height, taa626 top, taa627 left,
                ' taa628 and taa629 the font, and taa633 the alignment code.
                Dim taa623, taa624, taa625, taa626, taa627, taa628, taa629, taa630, taa631, taa632, taa633 As String
                taa623 = data_row12("taa623")
                taa624 = data_row12("taa624")
                taa625 = data_row12("taa625")
                taa626 = data_row12("taa626")
                taa627 = data_row12("taa627")
                taa628 = data_row12("taa628")
                taa629 = data_row12("taa629")
                taa630 = data_row12("taa630")
                taa631 = data_row12("taa631")
                taa632 = data_row12("taa632")
                taa633 = data_row12("taa633")
                Dim font11315 As Font = New Font(taa628, taa629, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11315 As New StringFormat
                If taa633 = "1" Then
                    drawFormat11315.Alignment = StringAlignment.Far
                ElseIf taa633 = 2 Then
                    drawFormat11315.Alignment = StringAlignment.Center
                ElseIf taa633 = 3 Then
                    drawFormat11315.Alignment = StringAlignment.Near
                End If
                If taa623 = "1" Then
                    graphicsObj41.DrawString(TextBox13.Text.Trim, font11315, Brushes.Black, New RectangleF(taa627, taa626, taa624, taa625), drawFormat11315)
                End If
                ' TextBox14 slot. taa635 and taa636 are width and height, taa637 top, taa638 left,
                ' taa639 and taa640 the font, and taa644 the alignment code.
                Dim taa634, taa635, taa636, taa637, taa638, taa639, taa640, taa641, taa642, taa643, taa644 As String
                taa634 = data_row12("taa634")
                taa635 = data_row12("taa635")
                taa636 = data_row12("taa636")
                taa637 = data_row12("taa637")
                taa638 = data_row12("taa638")
                taa639 = data_row12("taa639")
                taa640 = data_row12("taa640")
                taa641 = data_row12("taa641")
                taa642 = data_row12("taa642")
                taa643 = data_row12("taa643")
                taa644 = data_row12("taa644")
                Dim font11316 As Font = New Font(taa639, taa640, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11316 As New StringFormat
                If taa644 = "1" Then
                    drawFormat11316.Alignment = StringAlignment.Far
                ElseIf taa644 = 2 Then
                    drawFormat11316.Alignment = StringAlignment.Center
                ElseIf taa644 = 3 Then
                    drawFormat11316.Alignment = StringAlignment.Near
                End If
                If taa634 = "1" Then
                    graphicsObj41.DrawString(TextBox14.Text.Trim, font11316, Brushes.Black, New RectangleF(taa638, taa637, taa635, taa636), drawFormat11316)
                End If

                ' Page caption block. taa448 is the flag, taa449 and taa450 width and height,
                ' taa451 top, taa452 left, taa453 and taa454 the font, and taa458 the alignment
                ' code. Its font and format are built here but used only after the page count is
                ' worked out.
                Dim taa448, taa449, taa450, taa451, taa452, taa453, taa454, taa455, taa456, taa457, taa458 As String
                taa448 = data_row12("taa448")
                taa449 = data_row12("taa449")
                taa450 = data_row12("taa450")
                taa451 = data_row12("taa451")
                taa452 = data_row12("taa452")
                taa453 = data_row12("taa453")
                taa454 = data_row12("taa454")
                taa455 = data_row12("taa455")
                taa456 = data_row12("taa456")
                taa457 = data_row12("taa457")
                taa458 = data_row12("taa458")
                Dim font11321 As Font = New Font(taa453, taa454, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11321 As New StringFormat
                If taa458 = "1" Then
                    drawFormat11321.Alignment = StringAlignment.Far
                ElseIf taa458 = 2 Then
                    drawFormat11321.Alignment = StringAlignment.Center
                ElseIf taa458 = 3 Then
                    drawFormat11321.Alignment = StringAlignment.Near
                End If

                ' Row-number column block. taa459 is the flag, taa460 the width, taa461 the left
                ' edge, and taa462 and taa463 the font. Row height and top come from taa97 and
                ' taa98, as for every item column.
                Dim taa459, taa460, taa461, taa462, taa463, taa464, taa465, taa466, taa467, taa464a As String
                taa459 = data_row12("taa459")
                taa460 = data_row12("taa460")
                taa461 = data_row12("taa461")
                taa462 = data_row12("taa462")
                taa463 = data_row12("taa463")
                taa464 = data_row12("taa464")
                taa465 = data_row12("taa465")
                taa466 = data_row12("taa466")
                taa467 = data_row12("taa467")
                ' The row-number alignment code is taken from taa467, through this copy in
                ' taa464a.
                taa464a = taa467
                Dim font1162 As Font = New Font(taa462, taa463, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1162 As New StringFormat(CType(0, StringFormatFlags), 1)
                ' In the item formats, codes "1" and 3 both give Far and 2 gives Center. Every
                ' code also sets LineAlignment Near, which puts the text at the top of its row
                ' band.
                If taa464a = "1" Then
                    drawFormat1162.Alignment = StringAlignment.Far
                    drawFormat1162.LineAlignment = StringAlignment.Near
                ElseIf taa464a = 2 Then
                    drawFormat1162.Alignment = StringAlignment.Center
                    drawFormat1162.LineAlignment = StringAlignment.Near
                ElseIf taa464a = 3 Then
                    drawFormat1162.Alignment = StringAlignment.Far
                    drawFormat1162.LineAlignment = StringAlignment.Near
                End If
                ' Each item column's settings live in one block: a show flag, width, left, font
                ' name and size, and an alignment code in the last column. There is no top,
                ' because rows are stacked by font_length. In this first block, taa97 and taa98
                ' also give the row height and the first row's top for every column.
                taa95 = data_row12("taa95")
                ' taa96 is the width of the column 0 cell and taa99 its left edge. taa100 and
                ' taa101 give its font, and taa105 its alignment code.
                taa96 = data_row12("taa96")
                taa97 = data_row12("taa97")
                taa98 = data_row12("taa98")
                taa99 = data_row12("taa99")
                taa100 = data_row12("taa100")
                taa101 = data_row12("taa101")
                taa102 = data_row12("taa102")
                taa103 = data_row12("taa103")
                taa104 = data_row12("taa104")
                taa105 = data_row12("taa105")
                Dim font120 As Font = New Font(taa100, taa101, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat120 As New StringFormat(CType(0, StringFormatFlags), 1)
                ' A numeric code outside 1 to 3 leaves both alignments at their default, Near.
                If taa105 = "1" Then
                    drawFormat120.Alignment = StringAlignment.Far
                    drawFormat120.LineAlignment = StringAlignment.Near
                ElseIf taa105 = 2 Then
                    drawFormat120.Alignment = StringAlignment.Center
                    drawFormat120.LineAlignment = StringAlignment.Near
                ElseIf taa105 = 3 Then
                    drawFormat120.Alignment = StringAlignment.Far
                    drawFormat120.LineAlignment = StringAlignment.Near
                End If
                ' Description block, shared by columns 1 and 2 and by the end marker. taa106 is
                ' the flag, taa107 the width, taa108 the left edge, taa109 and taa110 the font,
                ' and taa114 the alignment code.
                taa106 = data_row12("taa106")
                taa107 = data_row12("taa107")
                taa108 = data_row12("taa108")
                taa109 = data_row12("taa109")
                taa110 = data_row12("taa110")
                taa111 = data_row12("taa111")
                taa112 = data_row12("taa112")
                taa113 = data_row12("taa113")
                taa114 = data_row12("taa114")
                Dim font121 As Font = New Font(taa109, taa110, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat121 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa114 = "1" Then
                    drawFormat121.Alignment = StringAlignment.Far
                    drawFormat121.LineAlignment = StringAlignment.Near
                ElseIf taa114 = 2 Then
                    drawFormat121.Alignment = StringAlignment.Center
                    drawFormat121.LineAlignment = StringAlignment.Near
                ElseIf taa114 = 3 Then
                    drawFormat121.Alignment = StringAlignment.Far
                    drawFormat121.LineAlignment = StringAlignment.Near
                End If
                ' Column 4 block. taa115 is the flag, taa116 the width, taa117 the left edge,
                ' taa118 and taa119 the font, and taa123 the alignment code.
                taa115 = data_row12("taa115")
                taa116 = data_row12("taa116")
                taa117 = data_row12("taa117")
                taa118 = data_row12("taa118")
                taa119 = data_row12("taa119")
                taa120 = data_row12("taa120")
                taa121 = data_row12("taa121")
                taa122 = data_row12("taa122")
                taa123 = data_row12("taa123")
                Dim font123 As Font = New Font(taa118, taa119, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat123 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa123 = "1" Then
                    drawFormat123.Alignment = StringAlignment.Far
                    drawFormat123.LineAlignment = StringAlignment.Near
                ElseIf taa123 = 2 Then
                    drawFormat123.Alignment = StringAlignment.Center
                    drawFormat123.LineAlignment = StringAlignment.Near
                ElseIf taa123 = 3 Then
                    drawFormat123.Alignment = StringAlignment.Far
                    drawFormat123.LineAlignment = StringAlignment.Near
                End If
                ' Column 5 block. taa124 is the flag, taa125 the width, taa126 the left edge,
                ' taa127 and taa128 the font, and taa132 the alignment code.
                taa124 = data_row12("taa124")
                taa125 = data_row12("taa125")
                taa126 = data_row12("taa126")
                taa127 = data_row12("taa127")
                taa128 = data_row12("taa128")
                taa129 = data_row12("taa129")
                taa130 = data_row12("taa130")
                taa131 = data_row12("taa131")
                taa132 = data_row12("taa132")
                Dim font124 As Font = New Font(taa127, taa128, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat124 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa132 = "1" Then
                    drawFormat124.Alignment = StringAlignment.Far
                    drawFormat124.LineAlignment = StringAlignment.Near
                ElseIf taa132 = 2 Then
                    drawFormat124.Alignment = StringAlignment.Center
                    drawFormat124.LineAlignment = StringAlignment.Near
                ElseIf taa132 = 3 Then
                    drawFormat124.Alignment = StringAlignment.Far
                    drawFormat124.LineAlignment = StringAlignment.Near
                End If


                ' Column 6 block. taa353 is the flag, taa354 the width, taa355 the left edge,
                ' taa356 and taa357 the font, and taa361 the alignment code.
                Dim taa353, taa354, taa355, taa356, taa357, taa358, taa359, taa360, taa361 As String
                taa353 = data_row12("taa353")
                taa354 = data_row12("taa354")
                taa355 = data_row12("taa355")
                taa356 = data_row12("taa356")
                taa357 = data_row12("taa357")
                taa358 = data_row12("taa358")
                taa359 = data_row12("taa359")
                taa360 = data_row12("taa360")
                taa361 = data_row12("taa361")
                Dim font180 As Font = New Font(taa356, taa357, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat180 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa361 = "1" Then
                    drawFormat180.Alignment = StringAlignment.Far
                    drawFormat180.LineAlignment = StringAlignment.Near
                ElseIf taa361 = 2 Then
                    drawFormat180.Alignment = StringAlignment.Center
                    drawFormat180.LineAlignment = StringAlignment.Near
                ElseIf taa361 = 3 Then
                    drawFormat180.Alignment = StringAlignment.Far
                    drawFormat180.LineAlignment = StringAlignment.Near
                End If
                ' Column 8 block. taa362 is the flag, taa363 the width, taa364 the left edge,
                ' taa365 and taa366 the font, and taa370 the alignment code.
                Dim taa362, taa363, taa364, taa365, taa366, taa367, taa368, taa369, taa370 As String
                taa362 = data_row12("taa362")
                taa363 = data_row12("taa363")
                taa364 = data_row12("taa364")
                taa365 = data_row12("taa365")
                taa366 = data_row12("taa366")
                taa367 = data_row12("taa367")
                taa368 = data_row12("taa368")
                taa369 = data_row12("taa369")
                taa370 = data_row12("taa370")
                Dim font181 As Font = New Font(taa365, taa366, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat181 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa370 = "1" Then
                    drawFormat181.Alignment = StringAlignment.Far
                    drawFormat181.LineAlignment = StringAlignment.Near
                ElseIf taa370 = 2 Then
                    drawFormat181.Alignment = StringAlignment.Center
                    drawFormat181.LineAlignment = StringAlignment.Near
                ElseIf taa370 = 3 Then
                    drawFormat181.Alignment = StringAlignment.Far
                    drawFormat181.LineAlignment = StringAlignment.Near
                End If
                ' Column 9 block. taa371 is the flag, taa372 the width, taa373 the left edge,
                ' taa374 and taa375 the font, and taa379 the alignment code.
                Dim taa371, taa372, taa373, taa374, taa375, taa376, taa377, taa378, taa379 As String
                taa371 = data_row12("taa371")
                taa372 = data_row12("taa372")
                taa373 = data_row12("taa373")
                taa374 = data_row12("taa374")
                taa375 = data_row12("taa375")
                taa376 = data_row12("taa376")
                taa377 = data_row12("taa377")
                taa378 = data_row12("taa378")
                taa379 = data_row12("taa379")
                Dim font183 As Font = New Font(taa374, taa375, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat183 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa379 = "1" Then
                    drawFormat183.Alignment = StringAlignment.Far
                    drawFormat183.LineAlignment = StringAlignment.Near
                ElseIf taa379 = 2 Then
                    drawFormat183.Alignment = StringAlignment.Center
                    drawFormat183.LineAlignment = StringAlignment.Near
                ElseIf taa379 = 3 Then
                    drawFormat183.Alignment = StringAlignment.Far
                    drawFormat183.LineAlignment = StringAlignment.Near
                End If
                ' Column 12 block. taa133 is the flag, taa134 the width, taa135 the left edge,
                ' taa136 and taa137 the font, and taa141 the alignment code.
                taa133 = data_row12("taa133")
                taa134 = data_row12("taa134")
                taa135 = data_row12("taa135")
                taa136 = data_row12("taa136")
                taa137 = data_row12("taa137")
                taa138 = data_row12("taa138")
                taa139 = data_row12("taa139")
                taa140 = data_row12("taa140")
                taa141 = data_row12("taa141")

                Dim font125 As Font = New Font(taa136, taa137, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat125 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa141 = "1" Then
                    drawFormat125.Alignment = StringAlignment.Far
                    drawFormat125.LineAlignment = StringAlignment.Near
                ElseIf taa141 = 2 Then
                    drawFormat125.Alignment = StringAlignment.Center
                    drawFormat125.LineAlignment = StringAlignment.Near
                ElseIf taa141 = 3 Then
                    drawFormat125.Alignment = StringAlignment.Far
                    drawFormat125.LineAlignment = StringAlignment.Near
                End If
                ' Column 13 block. taa142 is the flag, taa143 the width, taa144 the left edge,
                ' taa145 and taa146 the font, and taa150 the alignment code.
                taa142 = data_row12("taa142")
                taa143 = data_row12("taa143")
                taa144 = data_row12("taa144")
                taa145 = data_row12("taa145")
                taa146 = data_row12("taa146")
                taa147 = data_row12("taa147")
                taa148 = data_row12("taa148")
                taa149 = data_row12("taa149")
                taa150 = data_row12("taa150")
                Dim font126 As Font = New Font(taa145, taa146, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat126 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa150 = "1" Then
                    drawFormat126.Alignment = StringAlignment.Far
                    drawFormat126.LineAlignment = StringAlignment.Near
                ElseIf taa150 = 2 Then
                    drawFormat126.Alignment = StringAlignment.Center
                    drawFormat126.LineAlignment = StringAlignment.Near
                ElseIf taa150 = 3 Then
                    drawFormat126.Alignment = StringAlignment.Far
                    drawFormat126.LineAlignment = StringAlignment.Near
                End If
                ' Block shared by columns 14 and 15. taa151 is the flag, taa152 the width, taa153
                ' the left edge, taa154 and taa155 the font, and taa159 the alignment code.
                taa151 = data_row12("taa151")
                taa152 = data_row12("taa152")
                taa153 = data_row12("taa153")
                taa154 = data_row12("taa154")
                taa155 = data_row12("taa155")
                taa156 = data_row12("taa156")
                taa157 = data_row12("taa157")
                taa158 = data_row12("taa158")
                taa159 = data_row12("taa159")
                Dim font127 As Font = New Font(taa154, taa155, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat127 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa159 = "1" Then
                    drawFormat127.Alignment = StringAlignment.Far
                    drawFormat127.LineAlignment = StringAlignment.Near
                ElseIf taa159 = 2 Then
                    drawFormat127.Alignment = StringAlignment.Center
                    drawFormat127.LineAlignment = StringAlignment.Near
                ElseIf taa159 = 3 Then
                    drawFormat127.Alignment = StringAlignment.Far
                    drawFormat127.LineAlignment = StringAlignment.Near
                End If
                ' Column 16 block. taa160 is the flag, taa161 the width, taa162 the left edge,
                ' taa163 the font name and taa165 the size. The block skips taa164, the
                ' default-layout key used in the query, and taa169 holds the alignment code.
                taa160 = data_row12("taa160")
                taa161 = data_row12("taa161")
                taa162 = data_row12("taa162")
                taa163 = data_row12("taa163")
                taa165 = data_row12("taa165")
                taa166 = data_row12("taa166")
                taa167 = data_row12("taa167")
                taa168 = data_row12("taa168")
                taa169 = data_row12("taa169")
                Dim font128 As Font = New Font(taa163, taa165, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat128 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa169 = "1" Then
                    drawFormat128.Alignment = StringAlignment.Far
                    drawFormat128.LineAlignment = StringAlignment.Near
                ElseIf taa169 = 2 Then
                    drawFormat128.Alignment = StringAlignment.Center
                    drawFormat128.LineAlignment = StringAlignment.Near
                ElseIf taa169 = 3 Then
                    drawFormat128.Alignment = StringAlignment.Far
                    drawFormat128.LineAlignment = StringAlignment.Near
                End If
                ' Column 17 block. taa170 is the flag, taa171 the width, taa172 the left edge,
                ' taa173 and taa174 the font, and taa178 the alignment code.
                taa170 = data_row12("taa170")
                taa171 = data_row12("taa171")
                taa172 = data_row12("taa172")
                taa173 = data_row12("taa173")
                taa174 = data_row12("taa174")
                taa175 = data_row12("taa175")
                taa176 = data_row12("taa176")
                taa177 = data_row12("taa177")
                taa178 = data_row12("taa178")
                Dim font129 As Font = New Font(taa173, taa174, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat129 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa178 = "1" Then
                    drawFormat129.Alignment = StringAlignment.Far
                    drawFormat129.LineAlignment = StringAlignment.Near
                ElseIf taa178 = 2 Then
                    drawFormat129.Alignment = StringAlignment.Center
                    drawFormat129.LineAlignment = StringAlignment.Near
                ElseIf taa178 = 3 Then
                    drawFormat129.Alignment = StringAlignment.Far
                    drawFormat129.LineAlignment = StringAlignment.Near
                End If
                ' Column 18 block. taa179 is the flag, taa180 the width, taa181 the left edge,
                ' taa182 and taa183 the font, and taa187 the alignment code.
                taa179 = data_row12("taa179")
                taa180 = data_row12("taa180")
                taa181 = data_row12("taa181")
                taa182 = data_row12("taa182")
                taa183 = data_row12("taa183")
                taa184 = data_row12("taa184")
                taa185 = data_row12("taa185")
                taa186 = data_row12("taa186")
                taa187 = data_row12("taa187")
                Dim font130 As Font = New Font(taa182, taa183, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat130 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa187 = "1" Then
                    drawFormat130.Alignment = StringAlignment.Far
                    drawFormat130.LineAlignment = StringAlignment.Near
                ElseIf taa187 = 2 Then
                    drawFormat130.Alignment = StringAlignment.Center
                    drawFormat130.LineAlignment = StringAlignment.Near
                ElseIf taa187 = 3 Then
                    drawFormat130.Alignment = StringAlignment.Far
                    drawFormat130.LineAlignment = StringAlignment.Near
                End If
                ' Column 20 block. taa645 is the flag, taa646 the width, taa647 the left edge,
                ' taa648 and taa649 the font, and taa653 the alignment code.
                Dim taa645, taa646, taa647, taa648, taa649, taa650, taa651, taa652, taa653 As String
                taa645 = data_row12("taa645")
                taa646 = data_row12("taa646")
                taa647 = data_row12("taa647")
                taa648 = data_row12("taa648")
                taa649 = data_row12("taa649")
                taa650 = data_row12("taa650")
                taa651 = data_row12("taa651")
                taa652 = data_row12("taa652")
                taa653 = data_row12("taa653")
                Dim font143 As Font = New Font(taa648, taa649, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat143 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa653 = "1" Then
                    drawFormat143.Alignment = StringAlignment.Far
                    drawFormat143.LineAlignment = StringAlignment.Near
                ElseIf taa653 = 2 Then
                    drawFormat143.Alignment = StringAlignment.Center
                    drawFormat143.LineAlignment = StringAlignment.Near
                ElseIf taa653 = 3 Then
                    drawFormat143.Alignment = StringAlignment.Far
                    drawFormat143.LineAlignment = StringAlignment.Near
                End If
                ' Column 21 block. taa188 is the flag, taa189 the width, taa190 the left edge,
                ' taa191 and taa192 the font, and taa196 the alignment code.
                taa188 = data_row12("taa188")
                taa189 = data_row12("taa189")
                taa190 = data_row12("taa190")
                taa191 = data_row12("taa191")
                taa192 = data_row12("taa192")
                taa193 = data_row12("taa193")
                taa194 = data_row12("taa194")
                taa195 = data_row12("taa195")
                taa196 = data_row12("taa196")
                Dim font131 As Font = New Font(taa191, taa192, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat131 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa196 = "1" Then
                    drawFormat131.Alignment = StringAlignment.Far
                    drawFormat131.LineAlignment = StringAlignment.Near
                ElseIf taa196 = 2 Then
                    drawFormat131.Alignment = StringAlignment.Center
                    drawFormat131.LineAlignment = StringAlignment.Near
                ElseIf taa196 = 3 Then
                    drawFormat131.Alignment = StringAlignment.Far
                    drawFormat131.LineAlignment = StringAlignment.Near
                End If

                ' Column 23 block. taa712 is the flag, taa713 the width, taa714 the left edge,
                ' taa715 and taa716 the font, and taa720 the alignment code. These columns are
                ' read outside any Try, so every layout must have them.
                Dim taa712, taa713, taa714, taa715, taa716, taa717, taa718, taa719, taa720 As String
                taa712 = data_row12("taa712")
                taa713 = data_row12("taa713")
                taa714 = data_row12("taa714")
                taa715 = data_row12("taa715")
                taa716 = data_row12("taa716")
                taa717 = data_row12("taa717")
                taa718 = data_row12("taa718")
                taa719 = data_row12("taa719")
                taa720 = data_row12("taa720")
                Dim font163 As Font = New Font(taa715, taa716, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat163 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa720 = "1" Then
                    drawFormat163.Alignment = StringAlignment.Far
                    drawFormat163.LineAlignment = StringAlignment.Near
                ElseIf taa720 = 2 Then
                    drawFormat163.Alignment = StringAlignment.Center
                    drawFormat163.LineAlignment = StringAlignment.Near
                ElseIf taa720 = 3 Then
                    drawFormat163.Alignment = StringAlignment.Far
                    drawFormat163.LineAlignment = StringAlignment.Near
                End If
                ' Block shared by columns 26 and 27. taa197 is the flag, taa198 the width, taa199
                ' the left edge, taa200 and taa201 the font, and taa205 the alignment code.
                taa197 = data_row12("taa197")
                taa198 = data_row12("taa198")
                taa199 = data_row12("taa199")
                taa200 = data_row12("taa200")
                taa201 = data_row12("taa201")
                taa202 = data_row12("taa202")
                taa203 = data_row12("taa203")
                taa204 = data_row12("taa204")
                taa205 = data_row12("taa205")
                Dim font132 As Font = New Font(taa200, taa201, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat132 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa205 = "1" Then
                    drawFormat132.Alignment = StringAlignment.Far
                    drawFormat132.LineAlignment = StringAlignment.Near
                ElseIf taa205 = 2 Then
                    drawFormat132.Alignment = StringAlignment.Center
                    drawFormat132.LineAlignment = StringAlignment.Near
                ElseIf taa205 = 3 Then
                    drawFormat132.Alignment = StringAlignment.Far
                    drawFormat132.LineAlignment = StringAlignment.Near
                End If


                ' Column 28 block. taa380 is the flag, taa381 the width, taa382 the left edge,
                ' taa383 and taa384 the font, and taa388 the alignment code.
                Dim taa380, taa381, taa382, taa383, taa384, taa385, taa386, taa387, taa388 As String
                taa380 = data_row12("taa380")
                taa381 = data_row12("taa381")
                taa382 = data_row12("taa382")
                taa383 = data_row12("taa383")
                taa384 = data_row12("taa384")
                taa385 = data_row12("taa385")
                taa386 = data_row12("taa386")
                taa387 = data_row12("taa387")
                taa388 = data_row12("taa388")
                Dim font154 As Font = New Font(taa383, taa384, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat154 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa388 = "1" Then
                    drawFormat154.Alignment = StringAlignment.Far
                    drawFormat154.LineAlignment = StringAlignment.Near
                ElseIf taa388 = 2 Then
                    drawFormat154.Alignment = StringAlignment.Center
                    drawFormat154.LineAlignment = StringAlignment.Near
                ElseIf taa388 = 3 Then
                    drawFormat154.Alignment = StringAlignment.Far
                    drawFormat154.LineAlignment = StringAlignment.Near
                End If
                ' Column 29 block. taa389 is the flag, taa390 the width, taa391 the left edge,
                ' taa392 and taa393 the font, and taa397 the alignment code.
                Dim taa389, taa390, taa391, taa392, taa393, taa394, taa395, taa396, taa397 As String
                taa389 = data_row12("taa389")
                taa390 = data_row12("taa390")
                taa391 = data_row12("taa391")
                taa392 = data_row12("taa392")
                taa393 = data_row12("taa393")
                taa394 = data_row12("taa394")
                taa395 = data_row12("taa395")
                taa396 = data_row12("taa396")
                taa397 = data_row12("taa397")
                Dim font155 As Font = New Font(taa392, taa393, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat155 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa397 = "1" Then
                    drawFormat155.Alignment = StringAlignment.Far
                    drawFormat155.LineAlignment = StringAlignment.Near
                ElseIf taa397 = 2 Then
                    drawFormat155.Alignment = StringAlignment.Center
                    drawFormat155.LineAlignment = StringAlignment.Near
                ElseIf taa397 = 3 Then
                    drawFormat155.Alignment = StringAlignment.Far
                    drawFormat155.LineAlignment = StringAlignment.Near
                End If
                ' Column 31 block. taa398 is the flag, taa399 the width, taa400 the left edge,
                ' taa401 and taa402 the font, and taa406 the alignment code.
                Dim taa398, taa399, taa400, taa401, taa402, taa403, taa404, taa405, taa406 As String
                taa398 = data_row12("taa398")
                taa399 = data_row12("taa399")
                taa400 = data_row12("taa400")
                taa401 = data_row12("taa401")
                taa402 = data_row12("taa402")
                taa403 = data_row12("taa403")
                taa404 = data_row12("taa404")
                taa405 = data_row12("taa405")
                taa406 = data_row12("taa406")
                Dim font156 As Font = New Font(taa401, taa402, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat156 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa406 = "1" Then
                    drawFormat156.Alignment = StringAlignment.Far
                    drawFormat156.LineAlignment = StringAlignment.Near
                ElseIf taa406 = 2 Then
                    drawFormat156.Alignment = StringAlignment.Center
                    drawFormat156.LineAlignment = StringAlignment.Near
                ElseIf taa406 = 3 Then
                    drawFormat156.Alignment = StringAlignment.Far
                    drawFormat156.LineAlignment = StringAlignment.Near
                End If
                ' Column 3 block, read after most others. taa407 is the flag, taa408 the width,
                ' taa409 the left edge, taa410 and taa411 the font, and taa415 the alignment code.
                Dim taa407, taa408, taa409, taa410, taa411, taa412, taa413, taa414, taa415 As String
                taa407 = data_row12("taa407")
                taa408 = data_row12("taa408")
                taa409 = data_row12("taa409")
                taa410 = data_row12("taa410")
                taa411 = data_row12("taa411")
                taa412 = data_row12("taa412")
                taa413 = data_row12("taa413")
                taa414 = data_row12("taa414")
                taa415 = data_row12("taa415")
                Dim font157 As Font = New Font(taa410, taa411, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat157 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa415 = "1" Then
                    drawFormat157.Alignment = StringAlignment.Far
                    drawFormat157.LineAlignment = StringAlignment.Near
                ElseIf taa415 = 2 Then
                    drawFormat157.Alignment = StringAlignment.Center
                    drawFormat157.LineAlignment = StringAlignment.Near
                ElseIf taa415 = 3 Then
                    drawFormat157.Alignment = StringAlignment.Far
                    drawFormat157.LineAlignment = StringAlignment.Near
                End If
                ' Column 34 block. taa428 is the flag, taa429 the width, taa430 the left edge,
                ' taa431 and taa432 the font, and taa436 the alignment code.
                Dim taa428, taa429, taa430, taa431, taa432, taa433, taa434, taa435, taa436 As String
                taa428 = data_row12("taa428")
                taa429 = data_row12("taa429")
                taa430 = data_row12("taa430")
                taa431 = data_row12("taa431")
                taa432 = data_row12("taa432")
                taa433 = data_row12("taa433")
                taa434 = data_row12("taa434")
                taa435 = data_row12("taa435")
                taa436 = data_row12("taa436")
                Dim font158 As Font = New Font(taa431, taa432, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat158 As New StringFormat(CType(0, StringFormatFlags), 1)
                If taa436 = "1" Then
                    drawFormat158.Alignment = StringAlignment.Far
                    drawFormat158.LineAlignment = StringAlignment.Near
                ElseIf taa436 = 2 Then
                    drawFormat158.Alignment = StringAlignment.Center
                    drawFormat158.LineAlignment = StringAlignment.Near
                ElseIf taa436 = 3 Then
                    drawFormat158.Alignment = StringAlignment.Far
                    drawFormat158.LineAlignment = StringAlignment.Near
                End If


                ' Drawstring receives each grid cell converted to text. Drawstringg1 holds the
                ' composed description text.
                Dim Drawstring As String
                Dim Drawstringg1 As String
                ' font_acc is a Decimal and font_length a Single. Each row step adds the height,
                ' or twice the height, to the running top.
                Dim font_acc As Decimal
                Dim font_length As Single
                ' count_fennel ends up holding a whole number of pages.
                Dim count_fennel As Decimal

                ' from_row starts one past the last row printed on the previous page. to_row is
                ' kept outside this method between calls. For the first page to start at row 0,
                ' to_row has to hold -1 when the print job begins.
                from_row = (to_row) + 1
                ' A page holds taa319 item rows. The range from_row to from_row + row_voice is
                ' inclusive, which is why 1 is subtracted. Example: taa319 = 20 gives row_voice =
                ' 19, so the first page prints rows 0 to 19. A taa319 of 1 makes row_voice zero,
                ' so each page holds a single row.
                row_voice = data_row12("taa319") - 1
                ' font_acc is the height of one item row and font_length the top of the current
                ' row, both in millimetres. font_length restarts from taa98 on every page, so each
                ' page's rows begin at the same height.
                font_acc = taa97
                font_length = taa98
                ' Total page count for the "page X of Y" caption. Example: cr11 = 45 and row_voice
                ' = 19 give 46 / 20 = 2.3, rounded up to 3. That matches the three pages holding
                ' rows 0-19, 20-39 and 40-45.
                count_fennel = (cr11 + 1) / (row_voice + 1)
                ' Ceiling rounds up only a fractional count, so an exact fit stays as it is. cr11
                ' = 39 and row_voice = 19 give 40 / 20 = 2 pages.
                count_fennel = Math.Ceiling(Val(count_fennel))
                ' pageNum is raised before the caption is drawn and is kept outside this method.
                ' It has to be 0 when the job starts for the first page to read as page 1.
                pageNum = pageNum + 1
                ' The caption is drawn before the rows, using the pageNum value just raised.
                ' Turning taa448 off hides the caption, but pageNum still counts.
                If taa448 = "1" Then
                    ' The caption text is "صفحة" pageNum "من" count_fennel, Arabic for "page N of
                    ' M".
                    graphicsObj41.DrawString("صفحة " & pageNum & " من " & count_fennel,
            font11321, Brushes.Black,
            New RectangleF(taa452, taa451, taa449, taa450),
            drawFormat11321)

                End If
                ' cr11 is the index of the last item row, the same index that triggers the end
                ' marker below. Example with row_voice = 19 and cr11 = 45: from_row 0 gives 45 >
                ' 19, so to_row = 19 and another page is requested. from_row 40 gives 45 > 59
                ' false, so to_row = 45 and this is the last page. HasMorePages is only ever set
                ' to True here. Each page's PrintPageEventArgs starts with it False.
                If cr11 > from_row + row_voice Then
                    to_row = from_row + row_voice
                    ' new_page is kept in step with HasMorePages: True while rows remain past this
                    ' page, False on the last one.
                    new_page = True
                    e.HasMorePages = True
                Else
                    ' When cr11 is below from_row, to_row becomes cr11 and the loop below does not
                    ' run at all. The page then carries no item rows and no end marker.
                    to_row = cr11
                    new_page = False
                End If

                ' Every row index from from_row to to_row must exist in DataGridView1. Item throws
                ' for a row past the end of the grid, and that ends the page.
                For r As Integer = from_row To to_row
                    ' Columns are visited from last to first. Each cell is placed by its own
                    ' configured left edge, so the visiting order does not decide where it lands.
                    For c As Integer = DataGridView1.ColumnCount - 1 To 0 Step -1

                        ' A DBNull cell throws on this conversion to String and ends the page
                        ' through the outer Catch.
                        Drawstring = DataGridView1.Item(c, r).Value

                        '*************************************************
                        If c = "0" Then


                            ' c = "0" converts the text and compares numbers, so it matches column
                            ' 0 just as c = 0 would.
                            If taa459 = "1" Then
                                ' The printed row number is r + 1. It counts from 1 across all
                                ' pages and does not restart on each page. Every item cell is
                                ' drawn 3 mm left of its configured left edge.
                                e.Graphics.DrawString((r + 1), font1162, Brushes.Black, New RectangleF(taa461 - 3, font_length, taa460, font_acc), drawFormat1162)
                            End If
                            If taa95 = "1" Then
                                ' The column 0 cell has its own flag, taa95, independent of the
                                ' row-number flag. The two share the row band but have separate
                                ' left edges.
                                e.Graphics.DrawString(Drawstring, font120, Brushes.Black, New RectangleF(taa99 - 3, font_length, taa96, font_acc), drawFormat120)
                            End If


                        ElseIf c = "1" Then


                            If taa106 = "1" And close_lan <> "2" Then
                                ' bas136 decides what the description cell shows. "3" stacks
                                ' column 1 and column 2 in one cell with nline between them, "2"
                                ' shows only column 2, and any other value shows only column 1.
                                ' With close_lan "2" column 2 fills the cell instead.
                                If bas136 = "3" Then
                                    ' With bas136 "3", the text of column 1 comes first, then
                                    ' nline, then column 2's text, all in one string drawn in one
                                    ' rectangle.
                                    Drawstringg1 = Drawstring & nline & DataGridView1.Item(c + 1, r).Value

                                ElseIf bas136 = "2" Then
                                    Drawstringg1 = DataGridView1.Item(c + 1, r).Value
                                Else
                                    Drawstringg1 = Drawstring
                                End If

                                ' The description cell is placed at taa108 minus 3 mm, taa107 wide
                                ' and one row height tall. In mode "3" the second line overflows
                                ' into the next band, which the double step below leaves free.
                                e.Graphics.DrawString(Drawstringg1, font121, Brushes.Black, New RectangleF(taa108 - 3, font_length, taa107, font_acc), drawFormat121)
                            End If
                        ElseIf c = 2 Then
                            ' With close_lan "2" this branch takes over the description slot.
                            ' bas136 "3" puts column 2 first and column 1 after nline, the reverse
                            ' of the column 1 branch. Every other bas136 value shows column 2
                            ' alone.
                            If close_lan = "2" Then
                                If taa106 = "1" Then
                                    If taa106 = "1" Then
                                        If bas136 = "3" Then
                                            Drawstringg1 = Drawstring & nline & DataGridView1.Item(c - 1, r).Value

                                        ElseIf bas136 = "2" Then
                                            Drawstringg1 = DataGridView1.Item(c, r).Value
                                        Else
                                            Drawstringg1 = Drawstring


                                        End If

                                        ' This uses the same slot as the column 1 branch: left
                                        ' edge taa108 minus 3, width taa107, font121 and
                                        ' drawFormat121.
                                        e.Graphics.DrawString(Drawstringg1, font121, Brushes.Black, New RectangleF(taa108 - 3, font_length, taa107, font_acc), drawFormat121)
                                    End If

                                End If
                            End If
                        ElseIf c = 3 Then

                            ' Column 3 is drawn with the taa407 block, left edge taa409 minus 3
                            ' and width taa408.
                            If taa407 = "1" Then
                                e.Graphics.DrawString(Drawstring, font157, Brushes.Black, New RectangleF(taa409 - 3, font_length, taa408, font_acc), drawFormat157)
                            End If


                        ElseIf c = 4 Then

                            ' Column 4 uses the taa115 block, left edge taa117 minus 3 and width
                            ' taa116.
                            If taa115 = "1" Then
                                e.Graphics.DrawString(Drawstring, font123, Brushes.Black, New RectangleF(taa117 - 3, font_length, taa116, font_acc), drawFormat123)
                            End If


                        ElseIf c = 5 Then

                            ' Column 5 uses the taa124 block, left edge taa126 minus 3 and width
                            ' taa125.
                            If taa124 = "1" Then
                                e.Graphics.DrawString(Drawstring, font124, Brushes.Black, New RectangleF(taa126 - 3, font_length, taa125, font_acc), drawFormat124)
                            End If


                        ElseIf c = 6 Then
                            If taa353 = "1" Then
                                ' Column 6 uses the taa353 slot. The column index and the layout
                                ' block number do not follow each other in order.
                                e.Graphics.DrawString(Drawstring, font180, Brushes.Black, New RectangleF(taa355 - 3, font_length, taa354, font_acc), drawFormat180)
                            End If

                        ElseIf c = 7 Then


                        ElseIf c = 8 Then
                            ' Column 7, just above, has an empty branch and never prints. Columns
                            ' 10, 11, 19, 22, 25 and 30 are handled the same way. Column 8 uses
                            ' the taa362 block.
                            If taa362 = "1" Then
                                e.Graphics.DrawString(Drawstring, font181, Brushes.Black, New RectangleF(taa364 - 3, font_length, taa363, font_acc), drawFormat181)
                            End If

                        ElseIf c = 9 Then
                            ' Column 9 uses the taa371 block, left edge taa373 minus 3 and width
                            ' taa372.
                            If taa371 = "1" Then
                                e.Graphics.DrawString(Drawstring, font183, Brushes.Black, New RectangleF(taa373 - 3, font_length, taa372, font_acc), drawFormat183)
                            End If
                        ElseIf c = 10 Then


                        ElseIf c = 11 Then


                        ElseIf c = 12 Then
                            ' Column 12 uses the taa133 block, left edge taa135 minus 3 and width
                            ' taa134.
                            If taa133 = "1" Then
                                e.Graphics.DrawString(Drawstring, font125, Brushes.Black, New RectangleF(taa135 - 3, font_length, taa134, font_acc), drawFormat125)
                            End If

                        ElseIf c = 13 Then
                            ' Column 13 uses the taa142 block, left edge taa144 minus 3 and width
                            ' taa143.
                            If taa142 = "1" Then
                                e.Graphics.DrawString(Drawstring, font126, Brushes.Black, New RectangleF(taa144 - 3, font_length, taa143, font_acc), drawFormat126)
                            End If


                        ElseIf c = 14 Then

                            ' Columns 14 and 15 share the taa151 layout slot. 14 fills it when
                            ' bas136 is "1" or close_lan is "1" or "3". 15 fills it when bas136 is
                            ' "0" and close_lan is "2". The two conditions never both hold, and
                            ' when neither holds the slot stays empty.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                ' Column 14 needs both its language condition and the shared
                                ' taa151 flag.
                                If taa151 = "1" Then
                                    e.Graphics.DrawString(Drawstring, font127, Brushes.Black, New RectangleF(taa153 - 3, font_length, taa152, font_acc), drawFormat127)
                                End If
                            End If


                        ElseIf c = 15 Then


                            If bas136 = "0" And close_lan = "2" Then
                                ' Column 15 prints into the same rectangle, font and format as
                                ' column 14, but only under bas136 "0" together with close_lan
                                ' "2".
                                If taa151 = "1" Then
                                    e.Graphics.DrawString(Drawstring, font127, Brushes.Black, New RectangleF(taa153 - 3, font_length, taa152, font_acc), drawFormat127)
                                End If
                            End If


                        ElseIf c = 16 Then


                            ' Column 16 uses the taa160 block, left edge taa162 minus 3 and width
                            ' taa161.
                            If taa160 = "1" Then
                                e.Graphics.DrawString(Drawstring, font128, Brushes.Black, New RectangleF(taa162 - 3, font_length, taa161, font_acc), drawFormat128)
                            End If

                        ElseIf c = 17 Then

                            ' Column 17 uses the taa170 block, left edge taa172 minus 3 and width
                            ' taa171.
                            If taa170 = "1" Then
                                e.Graphics.DrawString(Drawstring, font129, Brushes.Black, New RectangleF(taa172 - 3, font_length, taa171, font_acc), drawFormat129)
                            End If
                        ElseIf c = 18 Then

                            ' Column 18 uses the taa179 block, left edge taa181 minus 3 and width
                            ' taa180.
                            If taa179 = "1" Then
                                e.Graphics.DrawString(Drawstring, font130, Brushes.Black, New RectangleF(taa181 - 3, font_length, taa180, font_acc), drawFormat130)
                            End If

                        ElseIf c = 19 Then

                        ElseIf c = 20 Then
                            If taa645 = "1" Then
                                ' Column 20 uses the taa645 slot and column 23 the taa712 slot, so
                                ' moving a grid column means changing its branch here.
                                e.Graphics.DrawString(Drawstring, font143, Brushes.Black, New RectangleF(taa647 - 3, font_length, taa646, font_acc), drawFormat143)
                            End If
                        ElseIf c = 21 Then
                            ' Column 21 uses the taa188 block, left edge taa190 minus 3 and width
                            ' taa189.
                            If taa188 = "1" Then
                                e.Graphics.DrawString(Drawstring, font131, Brushes.Black, New RectangleF(taa190 - 3, font_length, taa189, font_acc), drawFormat131)
                            End If

                        ElseIf c = 22 Then

                        ElseIf c = 23 Then
                            ' Column 23 uses the taa712 block, left edge taa714 minus 3 and width
                            ' taa713.
                            If taa712 = "1" Then
                                e.Graphics.DrawString(Drawstring, font163, Brushes.Black, New RectangleF(taa714 - 3, font_length, taa713, font_acc), drawFormat163)
                            End If

                        ElseIf c = 25 Then

                        ElseIf c = 26 Then
                            ' Columns 26 and 27 share the taa197 layout slot. Which of them prints
                            ' depends on bas136 and close_lan.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                ' Column 26 uses the same language condition as column 14: bas136
                                ' "1", or close_lan "1" or "3".
                                If taa197 = "1" Then
                                    e.Graphics.DrawString(Drawstring, font132, Brushes.Black, New RectangleF(taa199 - 3, font_length, taa198, font_acc), drawFormat132)
                                End If
                            End If

                        ElseIf c = 27 Then
                            If bas136 = "0" And close_lan = "2" Then
                                ' Column 27 takes the shared slot only under bas136 "0" with
                                ' close_lan "2". Its condition excludes column 26's, so the two
                                ' never both print.
                                If taa197 = "1" Then
                                    e.Graphics.DrawString(Drawstring, font132, Brushes.Black, New RectangleF(taa199 - 3, font_length, taa198, font_acc), drawFormat132)
                                End If
                            End If

                        ElseIf c = 28 Then
                            ' Column 28 uses the taa380 block, left edge taa382 minus 3 and width
                            ' taa381.
                            If taa380 = "1" Then
                                e.Graphics.DrawString(Drawstring, font154, Brushes.Black, New RectangleF(taa382 - 3, font_length, taa381, font_acc), drawFormat154)
                            End If

                        ElseIf c = 29 Then
                            ' Column 29 has a language condition but no partner column. When the
                            ' condition fails, as under close_lan "2" with bas136 other than "1",
                            ' the taa389 slot stays empty.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If taa389 = "1" Then
                                    e.Graphics.DrawString(Drawstring, font155, Brushes.Black, New RectangleF(taa391 - 3, font_length, taa390, font_acc), drawFormat155)
                                End If
                            End If

                        ElseIf c = 30 Then

                        ElseIf c = 31 Then
                            ' Column 31 uses the taa398 block, left edge taa400 minus 3 and width
                            ' taa399.
                            If taa398 = "1" Then
                                e.Graphics.DrawString(Drawstring, font156, Brushes.Black, New RectangleF(taa400 - 3, font_length, taa399, font_acc), drawFormat156)
                            End If


                        ElseIf c = 34 Then
                            If taa428 = "1" Then
                                ' Column 34 is the highest index drawn. Grid columns not named in
                                ' these branches are never printed.
                                e.Graphics.DrawString(Drawstring, font158, Brushes.Black, New RectangleF(taa430 - 3, font_length, taa429, font_acc), drawFormat158)
                            End If


                        End If
                        '***************************************************
                    Next c

                    ' For rows before the last one on the page, the step is two row heights when
                    ' bas136 is "3", because that mode stacks two lines in the description cell.
                    ' Example: font_acc 6 and font_length 80 put the next row at 92. The last row
                    ' on the page always steps one height, which places the end marker directly
                    ' below it.
                    If r < to_row Then
                        If bas136 = "3" Then
                            font_length = font_length + (font_acc * 2)
                        Else
                            font_length = font_length + font_acc
                        End If

                    Else
                        font_length = font_length + font_acc
                    End If
                    ' The end marker appears only after the final invoice row, not after the last
                    ' row of every page. It sits under the description column, or at a fixed 58 mm
                    ' left and 100 mm width when that column is hidden.
                    If r = cr11 Then

                        ' The marker gets a format of its own: centred across the slot's width and
                        ' top-aligned in the band just below the last row.
                        Dim drawFormat160 As New StringFormat(CType(0, StringFormatFlags), 1)
                        drawFormat160.Alignment = StringAlignment.Center
                        drawFormat160.LineAlignment = StringAlignment.Near

                        If taa106 = "1" Then
                            ' When taa106 is "1", the marker uses the description column's
                            ' font121, its left edge minus 3 mm and its width taa107. Otherwise
                            ' only the rectangle changes and font121 is still used.
                            e.Graphics.DrawString("**** End ****", font121, Brushes.Black, New RectangleF(taa108 - 3, font_length, taa107, font_acc), drawFormat160)
                        Else
                            e.Graphics.DrawString("**** End ****", font121, Brushes.Black, New RectangleF(58, font_length, 100, font_acc), drawFormat160)
                        End If
                    End If
                Next r
                '==================================================
                '==================================================


                Dim taa320, taa321, taa322, taa323, taa324, taa325, taa326, taa327 As String
                Dim taa328, taa329, taa330 As String
                ' Totals fields use a block with no text column: flag, width, height, top, left,
                ' font name, font size, and the alignment code last.
                taa320 = data_row12("taa320")
                taa321 = data_row12("taa321")
                taa322 = data_row12("taa322")
                taa323 = data_row12("taa323")
                taa324 = data_row12("taa324")
                taa325 = data_row12("taa325")
                taa326 = data_row12("taa326")
                taa327 = data_row12("taa327")
                taa328 = data_row12("taa328")
                taa329 = data_row12("taa329")
                taa330 = data_row12("taa330")
                ' Label22's block. taa321 and taa322 are width and height, taa325 and taa326 the
                ' font, and taa330 the alignment code.
                Dim font137 As Font = New Font(taa325, taa326, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat137 As New StringFormat
                If taa330 = "1" Then
                    drawFormat137.Alignment = StringAlignment.Far

                ElseIf taa330 = 2 Then
                    drawFormat137.Alignment = StringAlignment.Center

                ElseIf taa330 = 3 Then

                    drawFormat137.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa320 = "1" Then
                    ' Drawn only when taa320 is "1". Left is taa324 and top taa323, both in
                    ' millimetres.
                    graphicsObj41.DrawString(Label22.Text, font137, Brushes.Black, New RectangleF(taa324, taa323, taa321, taa322), drawFormat137)
                End If

                ' TextBox40's block. taa207 and taa208 are width and height, taa209 top, taa210
                ' left, taa211 and taa212 the font, and taa216 the alignment code.
                taa206 = data_row12("taa206")
                taa207 = data_row12("taa207")
                taa208 = data_row12("taa208")
                taa209 = data_row12("taa209")
                taa210 = data_row12("taa210")
                taa211 = data_row12("taa211")
                taa212 = data_row12("taa212")
                taa213 = data_row12("taa213")
                taa214 = data_row12("taa214")
                taa215 = data_row12("taa215")
                taa216 = data_row12("taa216")
                Dim font138 As Font = New Font(taa211, taa212, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat138 As New StringFormat
                If taa216 = "1" Then
                    drawFormat138.Alignment = StringAlignment.Far

                ElseIf taa216 = 2 Then
                    drawFormat138.Alignment = StringAlignment.Center

                ElseIf taa216 = 3 Then

                    drawFormat138.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa206 = "1" Then
                    ' TextBox40 is drawn as typed, without Trim, so leading or trailing spaces
                    ' shift aligned text.
                    graphicsObj41.DrawString(TextBox40.Text, font138, Brushes.Black, New RectangleF(taa210, taa209, taa207, taa208), drawFormat138)
                End If
                ''''''''''''''''''''''''''''''''''''My add
                Try
                    Dim taa722, taa723, taa724, taa725, taa726, taa727, taa728, taa729 As String
                    Dim taa730, taa731, taa732 As String
                    ' First optional Label26 block. taa723 and taa724 are width and height, taa725
                    ' top, taa726 left, taa727 and taa728 the font, and taa732 the alignment code.
                    taa722 = data_row12("taa722")
                    taa723 = data_row12("taa723")
                    taa724 = data_row12("taa724")
                    taa725 = data_row12("taa725")
                    taa726 = data_row12("taa726")
                    taa727 = data_row12("taa727")
                    taa728 = data_row12("taa728")
                    taa729 = data_row12("taa729")
                    taa730 = data_row12("taa730")
                    taa731 = data_row12("taa731")
                    taa732 = data_row12("taa732")
                    Dim font1381 As Font = New Font(taa727, taa728, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat1381 As New StringFormat
                    If taa732 = "1" Then
                        drawFormat1381.Alignment = StringAlignment.Far

                    ElseIf taa732 = 2 Then
                        drawFormat1381.Alignment = StringAlignment.Center

                    ElseIf taa732 = 3 Then

                        drawFormat1381.Alignment = StringAlignment.Near
                    End If

                    ' draw the text 


                    If taa722 = "1" Then
                        ' Label26 can be placed twice, here and in the next block, each with its
                        ' own flag and layout columns.
                        graphicsObj41.DrawString(Label26.Text, font1381, Brushes.Black, New RectangleF(taa726, taa725, taa723, taa724), drawFormat1381)
                    End If

                Catch ex As Exception

                End Try

                Try
                    Dim taa733, taa734, taa735, taa736, taa737, taa738, taa739, taa740 As String
                    Dim taa741, taa742, taa743 As String
                    ' Second optional Label26 block. taa734 and taa735 are width and height,
                    ' taa736 top, taa737 left, taa738 and taa739 the font, and taa743 the
                    ' alignment code. With both flags on, the label prints in two places.
                    taa733 = data_row12("taa733")
                    taa734 = data_row12("taa734")
                    taa735 = data_row12("taa735")
                    taa736 = data_row12("taa736")
                    taa737 = data_row12("taa737")
                    taa738 = data_row12("taa738")
                    taa739 = data_row12("taa739")
                    taa740 = data_row12("taa740")
                    taa741 = data_row12("taa741")
                    taa742 = data_row12("taa742")
                    taa743 = data_row12("taa743")
                    Dim font1382 As Font = New Font(taa738, taa739, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat1382 As New StringFormat
                    If taa743 = "1" Then
                        drawFormat1382.Alignment = StringAlignment.Far

                    ElseIf taa743 = 2 Then
                        drawFormat1382.Alignment = StringAlignment.Center

                    ElseIf taa743 = 3 Then

                        drawFormat1382.Alignment = StringAlignment.Near
                    End If

                    ' draw the text 


                    If taa733 = "1" Then
                        graphicsObj41.DrawString(Label26.Text, font1382, Brushes.Black, New RectangleF(taa737, taa736, taa734, taa735), drawFormat1382)
                    End If


                Catch ex As Exception

                End Try




                ' TextBox6's block. taa218 and taa219 are width and height, taa220 top, taa221
                ' left, taa222 and taa223 the font, and taa227 the alignment code.
                taa217 = data_row12("taa217")
                taa218 = data_row12("taa218")
                taa219 = data_row12("taa219")
                taa220 = data_row12("taa220")
                taa221 = data_row12("taa221")
                taa222 = data_row12("taa222")
                taa223 = data_row12("taa223")
                taa224 = data_row12("taa224")
                taa225 = data_row12("taa225")
                taa226 = data_row12("taa226")
                taa227 = data_row12("taa227")
                Dim font139 As Font = New Font(taa222, taa223, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat139 As New StringFormat
                If taa227 = "1" Then
                    drawFormat139.Alignment = StringAlignment.Far

                ElseIf taa227 = 2 Then
                    drawFormat139.Alignment = StringAlignment.Center

                ElseIf taa227 = 3 Then

                    drawFormat139.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa217 = "1" Then
                    ' TextBox6 is also drawn untrimmed.
                    graphicsObj41.DrawString(TextBox6.Text, font139, Brushes.Black, New RectangleF(taa221, taa220, taa218, taa219), drawFormat139)
                End If
                ' Block for the amount in figures. taa229 and taa230 are width and height, taa231
                ' top, taa232 left, taa233 and taa234 the font, and taa238 the alignment code.
                taa228 = data_row12("taa228")
                taa229 = data_row12("taa229")
                taa230 = data_row12("taa230")
                taa231 = data_row12("taa231")
                taa232 = data_row12("taa232")
                taa233 = data_row12("taa233")
                taa234 = data_row12("taa234")
                taa235 = data_row12("taa235")
                taa236 = data_row12("taa236")
                taa237 = data_row12("taa237")
                taa238 = data_row12("taa238")
                Dim font1310 As Font = New Font(taa233, taa234, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1310 As New StringFormat
                If taa238 = "1" Then
                    drawFormat1310.Alignment = StringAlignment.Far

                ElseIf taa238 = 2 Then
                    drawFormat1310.Alignment = StringAlignment.Center

                ElseIf taa238 = 3 Then

                    drawFormat1310.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa228 = "1" Then
                    ' The same amount that m11 spells out, printed here as figures.
                    graphicsObj41.DrawString(TextBox17.Text.Trim, font1310, Brushes.Black, New RectangleF(taa232, taa231, taa229, taa230), drawFormat1310)
                End If
                ' Block for the amount in words. taa240 and taa241 are width and height, taa242
                ' top, taa243 left, taa244 and taa245 the font, and taa249 the alignment code. A
                ' long text wraps within width taa240, and anything past height taa241 is clipped.
                taa239 = data_row12("taa239")
                taa240 = data_row12("taa240")
                taa241 = data_row12("taa241")
                taa242 = data_row12("taa242")
                taa243 = data_row12("taa243")
                taa244 = data_row12("taa244")
                taa245 = data_row12("taa245")
                taa246 = data_row12("taa246")
                taa247 = data_row12("taa247")
                taa248 = data_row12("taa248")
                taa249 = data_row12("taa249")
                Dim font1311 As Font = New Font(taa244, taa245, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1311 As New StringFormat
                If taa249 = "1" Then
                    drawFormat1311.Alignment = StringAlignment.Far

                ElseIf taa249 = 2 Then
                    drawFormat1311.Alignment = StringAlignment.Center

                ElseIf taa249 = 3 Then

                    drawFormat1311.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa239 = "1" Then
                    ' m11 is the amount in words built at the top of this method.
                    graphicsObj41.DrawString(m11, font1311, Brushes.Black, New RectangleF(taa243, taa242, taa240, taa241), drawFormat1311)
                End If
                taa250 = data_row12("taa250")
                taa251 = data_row12("taa251")
                taa252 = data_row12("taa252")
                taa253 = data_row12("taa253")
                taa254 = data_row12("taa254")
                taa255 = data_row12("taa255")
                taa256 = data_row12("taa256")
                taa257 = data_row12("taa257")
                taa258 = data_row12("taa258")
                taa259 = data_row12("taa259")
                taa260 = data_row12("taa260")
                ' taa255 and taa256 give ToolStripLabel3's font, and taa260 its alignment code.
                Dim font1312 As Font = New Font(taa255, taa256, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1312 As New StringFormat
                If taa260 = "1" Then
                    drawFormat1312.Alignment = StringAlignment.Far

                ElseIf taa260 = 2 Then
                    drawFormat1312.Alignment = StringAlignment.Center

                ElseIf taa260 = 3 Then

                    drawFormat1312.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa250 = "1" Then
                    ' ToolStripLabel3 is placed with left taa254 and top taa253. Width taa251 and
                    ' height taa252 bound the wrapping.
                    graphicsObj41.DrawString(ToolStripLabel3.Text, font1312, Brushes.Black, New RectangleF(taa254, taa253, taa251, taa252), drawFormat1312)
                End If
                ' ToolStripComboBox3's block. taa262 and taa263 are width and height, taa264 top,
                ' taa265 left, taa266 and taa267 the font, and taa271 the alignment code.
                taa261 = data_row12("taa261")
                taa262 = data_row12("taa262")
                taa263 = data_row12("taa263")
                taa264 = data_row12("taa264")
                taa265 = data_row12("taa265")
                taa266 = data_row12("taa266")
                taa267 = data_row12("taa267")
                taa268 = data_row12("taa268")
                taa269 = data_row12("taa269")
                taa270 = data_row12("taa270")
                taa271 = data_row12("taa271")
                Dim font1313 As Font = New Font(taa266, taa267, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1313 As New StringFormat
                If taa271 = "1" Then
                    drawFormat1313.Alignment = StringAlignment.Far

                ElseIf taa271 = 2 Then
                    drawFormat1313.Alignment = StringAlignment.Center

                ElseIf taa271 = 3 Then

                    drawFormat1313.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa261 = "1" Then
                    ' The toolbar combo box text is drawn as shown, including any spaces.
                    graphicsObj41.DrawString(ToolStripComboBox3.Text, font1313, Brushes.Black, New RectangleF(taa265, taa264, taa262, taa263), drawFormat1313)
                End If


                '''''''''''''''''''''''''''''''My add

                count_taa319 = Val(Label29.Text) + Val(TextBox17.Text.Trim)
                ' count_taa319, set just above, adds Val of Label29 to Val of TextBox17, with
                ' non-numeric text read as 0. Label29 "40" and TextBox17 "100" give 140. In this
                ' block, taa273 and taa274 are width and height, taa275 top, taa276 left, and
                ' taa282 the alignment code.
                taa272 = data_row12("taa272")
                taa273 = data_row12("taa273")
                taa274 = data_row12("taa274")
                taa275 = data_row12("taa275")
                taa276 = data_row12("taa276")
                taa277 = data_row12("taa277")
                taa278 = data_row12("taa278")
                taa279 = data_row12("taa279")
                taa280 = data_row12("taa280")
                taa281 = data_row12("taa281")
                taa282 = data_row12("taa282")

                Dim font1314 As Font = New Font(taa277, taa278, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1314 As New StringFormat
                If taa282 = "1" Then
                    drawFormat1314.Alignment = StringAlignment.Far

                ElseIf taa282 = 2 Then
                    drawFormat1314.Alignment = StringAlignment.Center

                ElseIf taa282 = 3 Then

                    drawFormat1314.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa272 = "1" Then
                    ' count_taa319 is a Decimal passed where text is expected, so it is converted
                    ' with the current culture's decimal separator.
                    graphicsObj41.DrawString(count_taa319, font1314, Brushes.Black, New RectangleF(taa276, taa275, taa273, taa274), drawFormat1314)
                End If
                '''''''''''''''''''''''''''''''My add
                taa283 = data_row12("taa283")
                ' Fixed-text blocks have twelve columns: flag, text, width, height, top, left,
                ' font name, font size, and the alignment code last. Here taa284 is the text,
                ' taa288 the left edge and taa294 the alignment code.
                taa284 = data_row12("taa284")
                taa285 = data_row12("taa285")
                taa286 = data_row12("taa286")
                taa287 = data_row12("taa287")
                taa288 = data_row12("taa288")
                taa289 = data_row12("taa289")
                taa290 = data_row12("taa290")
                taa291 = data_row12("taa291")
                taa292 = data_row12("taa292")
                taa293 = data_row12("taa293")
                taa294 = data_row12("taa294")
                Dim font1316 As Font = New Font(taa289, taa290, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1316 As New StringFormat
                If taa294 = "1" Then
                    drawFormat1316.Alignment = StringAlignment.Far

                ElseIf taa294 = 2 Then
                    drawFormat1316.Alignment = StringAlignment.Center

                ElseIf taa294 = 3 Then

                    drawFormat1316.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa283 = "1" Then
                    ' taa284 is fixed text stored in the layout row itself, not a form value. The
                    ' same holds for taa296, taa308, taa666 and taa690 below.
                    graphicsObj41.DrawString(taa284, font1316, Brushes.Black, New RectangleF(taa288, taa287, taa285, taa286), drawFormat1316)
                End If

                taa295 = data_row12("taa295")
                ' taa296 is the text, taa297 and taa298 width and height, taa299 top, taa300 left,
                ' taa301 and taa302 the font, and taa306 the alignment code.
                taa296 = data_row12("taa296")
                taa297 = data_row12("taa297")
                taa298 = data_row12("taa298")
                taa299 = data_row12("taa299")
                taa300 = data_row12("taa300")
                taa301 = data_row12("taa301")
                taa302 = data_row12("taa302")
                taa303 = data_row12("taa303")
                taa304 = data_row12("taa304")
                taa305 = data_row12("taa305")
                taa306 = data_row12("taa306")
                Dim font1a As Font = New Font(taa301, taa302, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format

                Dim drawFormat1a As New StringFormat
                If taa306 = "1" Then
                    drawFormat1a.Alignment = StringAlignment.Far

                ElseIf taa306 = 2 Then
                    drawFormat1a.Alignment = StringAlignment.Center

                ElseIf taa306 = 3 Then

                    drawFormat1a.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa295 = "1" Then
                    graphicsObj41.DrawString(taa296, font1a, Brushes.Black, New RectangleF(taa300, taa299, taa297, taa298), drawFormat1a)
                End If
                taa307 = data_row12("taa307")
                ' taa308 is the text, taa309 and taa310 width and height, taa311 top, taa312 left,
                ' taa313 and taa314 the font, and taa318 the alignment code. taa314 also stands in
                ' for the font size of the next three blocks.
                taa308 = data_row12("taa308")
                taa309 = data_row12("taa309")
                taa310 = data_row12("taa310")
                taa311 = data_row12("taa311")
                taa312 = data_row12("taa312")
                taa313 = data_row12("taa313")
                taa314 = data_row12("taa314")
                taa315 = data_row12("taa315")
                taa316 = data_row12("taa316")
                taa317 = data_row12("taa317")
                taa318 = data_row12("taa318")
                Dim font1b As Font = New Font(taa313, taa314, FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat1b As New StringFormat
                If taa318 = "1" Then
                    drawFormat1b.Alignment = StringAlignment.Far

                ElseIf taa318 = 2 Then
                    drawFormat1b.Alignment = StringAlignment.Center

                ElseIf taa318 = 3 Then

                    drawFormat1b.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa307 = "1" Then
                    graphicsObj41.DrawString(taa308, font1b, Brushes.Black, New RectangleF(taa312, taa311, taa309, taa310), drawFormat1b)
                End If
                'MyAdd
                Dim taa665, taa666, taa667, taa668, taa669, taa670, taa671, taa672 As String
                Dim taa673, taa674, taa675, taa676 As String
                ' taa666 is the text, taa667 and taa668 width and height, taa669 top, taa670 left,
                ' taa671 the font name, and taa676 the alignment code. Example: with taa672 empty
                ' and taa314 "10" the size is 10; with taa672 "14" it is 14.
                taa665 = data_row12("taa665")
                taa666 = data_row12("taa666")
                taa667 = data_row12("taa667")
                taa668 = data_row12("taa668")
                taa669 = data_row12("taa669")
                taa670 = data_row12("taa670")
                taa671 = data_row12("taa671")
                taa672 = data_row12("taa672")
                taa673 = data_row12("taa673")
                taa674 = data_row12("taa674")
                taa675 = data_row12("taa675")
                taa676 = data_row12("taa676")
                ' An empty size, the stored default of taa672, taa684 and taa696, keeps taa314's size.
                Dim font11b As Font = New Font(taa671, If(Val(taa672) = 0, taa314, taa672), FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11b As New StringFormat
                If taa676 = "1" Then
                    drawFormat11b.Alignment = StringAlignment.Far

                ElseIf taa676 = 2 Then
                    drawFormat11b.Alignment = StringAlignment.Center

                ElseIf taa676 = 3 Then

                    drawFormat11b.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa665 = "1" Then
                    graphicsObj41.DrawString(taa666, font11b, Brushes.Black, New RectangleF(taa670, taa669, taa667, taa668), drawFormat11b)
                End If
                'MyAdd

                Dim taa677, taa678, taa679, taa680, taa681, taa682, taa683, taa684 As String
                Dim taa685, taa686, taa687, taa688 As String
                ' taa678 is the text, taa679 and taa680 width and height, taa681 top, taa682 left,
                ' taa683 the font name, taa684 the size with the taa314 fallback, and taa688 the
                ' alignment code.
                taa677 = data_row12("taa677")
                taa678 = data_row12("taa678")
                taa679 = data_row12("taa679")
                taa680 = data_row12("taa680")
                taa681 = data_row12("taa681")
                taa682 = data_row12("taa682")
                taa683 = data_row12("taa683")
                taa684 = data_row12("taa684")
                taa685 = data_row12("taa685")
                taa686 = data_row12("taa686")
                taa687 = data_row12("taa678")
                taa688 = data_row12("taa688")
                Dim font11c As Font = New Font(taa683, If(Val(taa684) = 0, taa314, taa684), FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11c As New StringFormat
                If taa688 = "1" Then
                    drawFormat11c.Alignment = StringAlignment.Far

                ElseIf taa688 = 2 Then
                    drawFormat11c.Alignment = StringAlignment.Center

                ElseIf taa688 = 3 Then

                    drawFormat11c.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa677 = "1" Then
                    graphicsObj41.DrawString(taa678, font11c, Brushes.Black, New RectangleF(taa682, taa681, taa679, taa680), drawFormat11c)
                End If
                'MyAdd

                Dim taa689, taa690, taa691, taa692, taa693, taa694, taa695, taa696 As String
                Dim taa697, taa698, taa699, taa700 As String
                ' taa690 is the text, taa691 and taa692 width and height, taa693 top, taa694 left,
                ' taa695 the font name, taa696 the size with the taa314 fallback, and taa700 the
                ' alignment code.
                taa689 = data_row12("taa689")
                taa690 = data_row12("taa690")
                taa691 = data_row12("taa691")
                taa692 = data_row12("taa692")
                taa693 = data_row12("taa693")
                taa694 = data_row12("taa694")
                taa695 = data_row12("taa695")
                taa696 = data_row12("taa696")
                taa697 = data_row12("taa697")
                taa698 = data_row12("taa698")
                taa699 = data_row12("taa699")
                taa700 = data_row12("taa700")
                Dim font11d As Font = New Font(taa695, If(Val(taa696) = 0, taa314, taa696), FontStyle.Bold, GraphicsUnit.Point)
                ' create string format
                Dim drawFormat11d As New StringFormat
                If taa700 = "1" Then
                    drawFormat11d.Alignment = StringAlignment.Far

                ElseIf taa700 = 2 Then
                    drawFormat11d.Alignment = StringAlignment.Center

                ElseIf taa700 = 3 Then

                    drawFormat11d.Alignment = StringAlignment.Near
                End If

                ' draw the text 


                If taa689 = "1" Then
                    graphicsObj41.DrawString(taa690, font11d, Brushes.Black, New RectangleF(taa694, taa693, taa691, taa692), drawFormat11d)
                End If
                ' taa317a is assigned only inside the taa331 test below.
                Dim taa317a As String

                ' Only when taa331 is "1": Label41 is drawn together with the difference TextBox17
                ' minus Label41. A hidden Label41 is first filled with the full amount, so the
                ' difference then prints 0. Example: TextBox17 "500" and a visible Label41 "200"
                ' print 200 and 300.
                If data_row12("taa331") = "1" Then

                    ' This changes Label41 on the form itself, so after printing the hidden label
                    ' keeps holding the full amount.
                    If Label41.Visible = False Then
                        Label41.Text = TextBox17.Text.Trim
                    End If
                    ' taa317a takes the same taa331 value that has just passed the test.
                    taa317a = data_row12("taa331")
                    Dim taa332, taa333, taa334, taa335, taa336, taa337, taa338, taa339 As String
                    Dim taa340, taa341 As String
                    ' In Label41's block, taa336 and taa337 give the font and taa341 the alignment
                    ' code.
                    taa332 = data_row12("taa332")
                    taa333 = data_row12("taa333")
                    taa334 = data_row12("taa334")
                    taa335 = data_row12("taa335")
                    taa336 = data_row12("taa336")
                    taa337 = data_row12("taa337")
                    taa338 = data_row12("taa338")
                    taa339 = data_row12("taa339")
                    taa340 = data_row12("taa340")
                    taa341 = data_row12("taa341")
                    ' count_taa318 is the remaining amount, TextBox17 minus Label41.
                    Dim count_taa318 As Decimal
                    Dim font1317 As Font = New Font(taa336, taa337, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat1317 As New StringFormat
                    If taa341 = "1" Then
                        drawFormat1317.Alignment = StringAlignment.Far

                    ElseIf taa341 = 2 Then
                        drawFormat1317.Alignment = StringAlignment.Center

                    ElseIf taa341 = 3 Then

                        drawFormat1317.Alignment = StringAlignment.Near
                    End If

                    Dim taa342, taa343, taa344, taa345, taa346, taa347, taa348, taa349, taa350, taa351, taa352 As String
                    ' Difference block. taa343 and taa344 are width and height, taa345 top, taa346
                    ' left, taa347 and taa348 the font, and taa352 the alignment code. Like the
                    ' Label41 text, it prints whenever taa331 is "1".
                    taa342 = data_row12("taa342")
                    taa343 = data_row12("taa343")
                    taa344 = data_row12("taa344")
                    taa345 = data_row12("taa345")
                    taa346 = data_row12("taa346")
                    taa347 = data_row12("taa347")
                    taa348 = data_row12("taa348")
                    taa349 = data_row12("taa349")
                    taa350 = data_row12("taa350")
                    taa351 = data_row12("taa351")
                    taa352 = data_row12("taa352")
                    Dim font1318 As Font = New Font(taa347, taa348, FontStyle.Bold, GraphicsUnit.Point)
                    ' create string format
                    Dim drawFormat1318 As New StringFormat
                    If taa352 = "1" Then
                        drawFormat1318.Alignment = StringAlignment.Far

                    ElseIf taa352 = 2 Then
                        drawFormat1318.Alignment = StringAlignment.Center

                    ElseIf taa352 = 3 Then

                        drawFormat1318.Alignment = StringAlignment.Near
                    End If
                    ' Position comes from taa335 (left) and taa334 (top), size from taa332 and
                    ' taa333. Unlike the fields above, this one has no separate show flag; taa331
                    ' alone decides.
                    graphicsObj41.DrawString(Label41.Text.Trim, font1317, Brushes.Black, New RectangleF(taa335, taa334, taa332, taa333), drawFormat1317)

                    ' Val gives 0 for non-numeric text on either side, so an empty Label41 leaves
                    ' the full amount.
                    count_taa318 = Val(TextBox17.Text.Trim) - Val(Label41.Text.Trim)
                    Dim countnStr As String
                    ' countn is the format string for the difference and is kept outside this
                    ' method. Formatting uses the current culture, so with a format such as "0.00"
                    ' the value 300 prints as 300.00, with the culture's decimal separator.
                    countnStr = count_taa318.ToString(countn)

                    ' draw the text 


                    graphicsObj41.DrawString(countnStr, font1318, Brushes.Black, New RectangleF(taa346, taa345, taa343, taa344), drawFormat1318)
                End If

            End If


        Catch ex As Exception
            ' Any exception ends drawing for this page with a message box. If HasMorePages was
            ' already set to True for this page, the printer still asks for the next page, which
            ' starts again with a fresh layout query.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2679")
        End Try


    End Sub
End Class
