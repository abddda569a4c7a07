' Draws one printed page for Form167 from a layout stored as a single row of the drarador014
' table. Each element is placed by a group of consecutive taa columns giving a visibility flag, a
' millimetre rectangle, a font, a size and an alignment code. Those elements are header text, form
' control values, the date, the time, grid cells and computed figures. DataGridView1 rows are
' split across pages using form-level fields (from_row, to_row, row_voice, cr11) that keep their
' values between PrintPage calls, so each call continues from the row after the last one printed.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

#Region "Print"

    ''' <summary>
    ''' Runs once per page, and every call repeats the whole setup: it resets ToolStripTextBox1 to
    ''' invoice_id1, runs that box's Leave handler and lap_datagridveiw1, and queries the layout
    ''' again. Fixed elements are therefore drawn on every page, while the grid section draws only
    ''' the slice of rows chosen by the pagination step. Any exception not caught by one of the
    ''' inner Try blocks ends the page early with a message box.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' ty3 carries the running Y position of the next grid row in millimetres, tx3 holds the
        ' row height read from the layout, and aa holds the sum drawn in the taa272 slot.
        Dim ty3 As Single
        Dim tx3, aa As Decimal
        Try
            ' invoice_id1 is written into the box and its Leave handler is invoked directly, so
            ' that handler's work on the box's value runs before any control or grid text is read
            ' below; the PrintPageEventArgs is passed through as the handler's EventArgs.
            ToolStripTextBox1.Text = invoice_id1
            ToolStripTextBox1_Leave(sender, e)
            Dim Font10B As New Font("Arial", "12", FontStyle.Bold, GraphicsUnit.Point)
            Dim CenterString As New StringFormat(0, 1)
            ' lap_datagridveiw1 is called after the Leave handler and before DataGridView1 is read
            ' in the row loop; keep that order if either call moves.
            lap_datagridveiw1()
            Dim sofix As String
            ' sofix joins the result of Get_String_A for TextBox17's text, a single space, and
            ' ComboBox3's text; if Get_String_A returned "X" and ComboBox3 showed "Y", sofix would
            ' be "X Y". It is drawn later in the taa239 slot.
            sofix = Get_String_A(TextBox17.Text)
            sofix = sofix & " " & ComboBox3.Text
            Dim g As Graphics = e.Graphics
            Dim dir As New StringFormat()
            dir.FormatFlags = StringFormatFlags.DirectionRightToLeft
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Center
            Dim sf2 As New StringFormat()
            sf2.Alignment = StringAlignment.Far
            ' g is e.Graphics, so both assignments set the same object. Millimetre page units make
            ' every coordinate and size read from the layout a millimetre value, while font sizes
            ' stay in points because each Font is built with GraphicsUnit.Point.
            g.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter
            '********************************************
            Dim rrr As String
            Dim ooo As Integer
            ' Both query branches filter taa02 by this fixed Arabic literal; ooo is the value
            ' matched against taa164 in the "d" branch, where it is sent as the string "1".
            rrr = "فاتورة"
            ooo = 1
            Dim tem12 As String, tem112 As String
            ' "/" and ":" in these patterns stand for the current culture's date and time
            ' separators. The time uses a 12-hour clock with the culture's designator, so 14:05
            ' prints as 02:05 followed by that culture's PM designator.
            tem12 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            tem112 = Format(DateTimePicker2.Value, "hh:mm tt")
            ' temp1 selects the lookup. The literal "d" picks the layout row whose taa164 is "1",
            ' and any other value looks the row up by taa04 equal to temp1. Both branches also
            ' require taa02 to equal rrr and taa05 to equal snnb3, and both leave their result in
            ' the shared data_set12 and kk12.
            If temp1 = "d" Then
                strsql12 = "select * from drarador014" & " " & "where taa164 = @taa164 and taa02= @taa02 and taa05= @taa05"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", CStr(ooo))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", rrr)
                ' If(snnb3, "") substitutes an empty string when snnb3 is Nothing, so the query
                ' matches rows with an empty taa05 instead of sending a parameter with no value.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' kk12 becomes the index of the last returned row, or -1 when nothing matched;
                ' when several rows match, only the last one in result order is used.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                strsql12 = "select * from drarador014" & " " & "where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' temp1 gets the same empty-string substitution when it is Nothing.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", If(temp1, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", rrr)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If

            ' With no matching layout row nothing is drawn and no message is shown; HasMorePages
            ' stays False, so the job ends after this blank page.
            If kk12 >= 0 Then
                ' data_row12 is a form-level field, so the chosen layout row stays assigned after
                ' this handler returns.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                Dim tem20, tem30, tem40, tem50, tem60, tem70, tem80 As String
                Dim tem130, tem140, tem150, tem160, tem170 As String

                ' Each Object from the row is converted to String on assignment. A DBNull value
                ' cannot convert and throws, and a missing column throws on lookup; in this
                ' unprotected section either one ends the page in the outer Catch. Checks such as
                ' tem20 = 1 convert the text back to a number, so a non-numeric flag throws as
                ' well.
                tem20 = data_row12("taa06")
                tem30 = data_row12("taa07")
                tem40 = data_row12("taa08")
                tem50 = data_row12("taa09")
                tem60 = data_row12("taa10")
                tem70 = data_row12("taa11")
                tem80 = data_row12("taa12")
                tem130 = data_row12("taa13")
                tem140 = data_row12("taa14")
                tem150 = data_row12("taa15")
                tem160 = data_row12("taa16")
                tem170 = data_row12("taa17")
                ' A header block spans eleven consecutive columns: taa06 is the flag, taa07 the
                ' text to print, taa08 the width, taa09 the height, taa10 the Y, taa11 the X,
                ' taa12 the font family, taa13 the size in points and taa17 the alignment code.
                ' The size text converts to Single, and a value of zero or less makes the Font
                ' constructor throw.
                Dim font_pr As New Font(tem80, tem130, FontStyle.Bold, GraphicsUnit.Point)
                Dim Font_string As New StringFormat
                ' Alignment codes map 1 to Far, 2 to Center and 3 to Near; any other value keeps
                ' the StringFormat default of Near. Every non-grid block below repeats this
                ' mapping.
                If tem170 = 1 Then
                    Font_string.Alignment = StringAlignment.Far
                ElseIf tem170 = 2 Then
                    Font_string.Alignment = StringAlignment.Center
                ElseIf tem170 = 3 Then
                    Font_string.Alignment = StringAlignment.Near
                End If
                ' Only a flag equal to 1 draws. RectangleF takes X, Y, width, height, so the
                ' stored order used is taa11, taa10, taa08, taa09. With values 20, 15, 80 and 10,
                ' the text box runs from X 20 mm to 100 mm, starts 15 mm down the page and is 10
                ' mm tall.
                If tem20 = 1 Then
                    g.DrawString(tem30, font_pr, Brushes.Black, New RectangleF(tem70, tem60, tem40, tem50), Font_string)
                End If
                '********************************************
                Dim tem180, tem190, tem200, tem210, tem220, tem230, tem240, tem250, tem260, tem270, tem280 As String
                tem180 = data_row12("taa18")
                tem190 = data_row12("taa19")
                tem200 = data_row12("taa20")
                tem210 = data_row12("taa21")
                tem220 = data_row12("taa22")
                tem230 = data_row12("taa23")
                tem240 = data_row12("taa24")
                tem250 = data_row12("taa25")
                tem260 = data_row12("taa26")
                tem270 = data_row12("taa27")
                tem280 = data_row12("taa28")
                ' taa18 to taa28 follow the same pattern for now_number_bill: flag taa18, width
                ' taa19, height taa20, Y taa21, X taa22, font taa23, size taa24 and alignment
                ' taa28.
                Dim fon_barcod As New Font(tem230, tem240, FontStyle.Bold, GraphicsUnit.Point)
                Dim barcod_str As New StringFormat
                If tem280 = 1 Then
                    barcod_str.Alignment = StringAlignment.Far
                ElseIf tem280 = 2 Then
                    barcod_str.Alignment = StringAlignment.Center
                ElseIf tem280 = 3 Then
                    barcod_str.Alignment = StringAlignment.Near
                End If
                ' The text here comes from the form-level now_number_bill, not from a control on
                ' the form.
                If tem180 = 1 Then
                    g.DrawString(now_number_bill, fon_barcod, Brushes.Black,
        New RectangleF(tem220, tem210, tem190, tem200), barcod_str)
                End If
                '********************************************
                Dim tem290, tem300, tem310, tem320, tem330, tem340, tem350, tem360, tem370, tem380, tem390 As String
                tem290 = data_row12("taa29")
                tem300 = data_row12("taa30")
                tem310 = data_row12("taa31")
                tem320 = data_row12("taa32")
                tem330 = data_row12("taa33")
                tem340 = data_row12("taa34")
                tem350 = data_row12("taa35")
                tem360 = data_row12("taa36")
                tem370 = data_row12("taa37")
                tem380 = data_row12("taa38")
                tem390 = data_row12("taa39")
                ' taa29 to taa39 place TextBox2's trimmed text, using the header field order
                ' shifted by eleven columns.
                Dim fon_matq As New Font(tem340, tem350, FontStyle.Bold, GraphicsUnit.Point)
                Dim matq_str As New StringFormat
                If tem390 = 1 Then
                    matq_str.Alignment = StringAlignment.Far
                ElseIf tem390 = 2 Then
                    matq_str.Alignment = StringAlignment.Center
                ElseIf tem390 = 3 Then
                    matq_str.Alignment = StringAlignment.Near
                End If
                If tem290 = 1 Then
                    g.DrawString(TextBox2.Text.Trim, fon_matq, Brushes.Black,
        New RectangleF(tem330, tem320, tem300, tem310), matq_str)
                End If
                '********************************************
                Dim tem400, tem410, tem420, tem430, tem440, tem450, tem460, tem470, tem480, tem490, tem500 As String
                tem400 = data_row12("taa40")
                tem410 = data_row12("taa41")
                tem420 = data_row12("taa42")
                tem430 = data_row12("taa43")
                tem440 = data_row12("taa44")
                tem450 = data_row12("taa45")
                tem460 = data_row12("taa46")
                tem470 = data_row12("taa47")
                tem480 = data_row12("taa48")
                tem490 = data_row12("taa49")
                tem500 = data_row12("taa50")
                ' taa40 to taa50 place TextBox3's trimmed text in the same layout, with the
                ' rectangle built from taa44, taa43, taa41 and taa42.
                Dim font_TextBox3 As New Font(tem450, tem460, FontStyle.Bold, GraphicsUnit.Point)
                Dim TextBox3_str As New StringFormat
                If tem500 = 1 Then
                    TextBox3_str.Alignment = StringAlignment.Far
                ElseIf tem500 = 2 Then
                    TextBox3_str.Alignment = StringAlignment.Center
                ElseIf tem500 = 3 Then
                    TextBox3_str.Alignment = StringAlignment.Near
                End If
                If tem400 = 1 Then
                    g.DrawString(TextBox3.Text.Trim, font_TextBox3, Brushes.Black,
        New RectangleF(tem440, tem430, tem410, tem420), TextBox3_str)
                End If
                '********************************************
                Try
                    ' This block has its own Try, so a layout row without the taa417 to taa427
                    ' columns, or with nulls in them, silently leaves out TextBox15 instead of
                    ' aborting the whole page.
                    Dim tem4170, tem4180, tem4190, tem4200, tem4210, tem4220, tem4230 As String
                    Dim tem4240, tem4250, tem4260, tem4270 As String
                    tem4170 = data_row12("taa417")
                    tem4180 = data_row12("taa418")
                    tem4190 = data_row12("taa419")
                    tem4200 = data_row12("taa420")
                    tem4210 = data_row12("taa421")
                    tem4220 = data_row12("taa422")
                    tem4230 = data_row12("taa423")
                    tem4240 = data_row12("taa424")
                    tem4250 = data_row12("taa425")
                    tem4260 = data_row12("taa426")
                    tem4270 = data_row12("taa427")
                    Dim font_onma As New Font(tem4220, tem4230, FontStyle.Bold, GraphicsUnit.Point)
                    Dim onma_str As New StringFormat
                    If tem4270 = 1 Then
                        onma_str.Alignment = StringAlignment.Far
                    ElseIf tem4270 = 2 Then
                        onma_str.Alignment = StringAlignment.Center
                    ElseIf tem4270 = 3 Then
                        onma_str.Alignment = StringAlignment.Near
                    End If
                    If tem4170 = 1 Then
                        g.DrawString(TextBox15.Text.Trim, font_onma, Brushes.Black,
           New RectangleF(tem4210, tem4200, tem4180, tem4190), onma_str)
                    End If
                Catch ex As Exception
                End Try

                '********************************************
                Dim tem510, tem520, tem530, tem540, tem550, tem560, tem570, tem580, tem590, tem600, tem610 As String
                ' taa51 to taa61 place Label48's text, drawn without trimming.
                tem510 = data_row12("taa51")
                tem520 = data_row12("taa52")
                tem530 = data_row12("taa53")
                tem540 = data_row12("taa54")
                tem550 = data_row12("taa55")
                tem560 = data_row12("taa56")
                tem570 = data_row12("taa57")
                tem580 = data_row12("taa58")
                tem590 = data_row12("taa59")
                tem600 = data_row12("taa60")
                tem610 = data_row12("taa61")
                Dim font_Twkeal As New Font(tem560, tem570, FontStyle.Bold, GraphicsUnit.Point)
                Dim Twkeal_str As New StringFormat
                If tem610 = 1 Then
                    Twkeal_str.Alignment = StringAlignment.Far
                ElseIf tem610 = 2 Then
                    Twkeal_str.Alignment = StringAlignment.Center
                ElseIf tem610 = 3 Then
                    Twkeal_str.Alignment = StringAlignment.Near
                End If
                If tem510 = 1 Then
                    g.DrawString(Label48.Text, font_Twkeal, Brushes.Black,
        New RectangleF(tem550, tem540, tem520, tem530), Twkeal_str)
                End If
                '********************************************
                Dim tem730, tem740, tem750, tem760, tem770, tem780, tem790, tem800, tem810, tem820, tem830 As String
                ' taa73 to taa83 place the formatted date held in tem12.
                tem730 = data_row12("taa73")
                tem740 = data_row12("taa74")
                tem750 = data_row12("taa75")
                tem760 = data_row12("taa76")
                tem770 = data_row12("taa77")
                tem780 = data_row12("taa78")
                tem790 = data_row12("taa79")
                tem800 = data_row12("taa80")
                tem810 = data_row12("taa81")
                tem820 = data_row12("taa82")
                tem830 = data_row12("taa83")
                Dim font_Tarekh As New Font(tem780, tem790, FontStyle.Bold, GraphicsUnit.Point)
                Dim Tarekh_str As New StringFormat
                If tem830 = 1 Then
                    Tarekh_str.Alignment = StringAlignment.Far
                ElseIf tem830 = 2 Then
                    Tarekh_str.Alignment = StringAlignment.Center
                ElseIf tem830 = 3 Then
                    Tarekh_str.Alignment = StringAlignment.Near
                End If
                If tem730 = 1 Then
                    g.DrawString(tem12, font_Tarekh, Brushes.Black,
        New RectangleF(tem770, tem760, tem740, tem750), Tarekh_str)
                End If
                '********************************************
                Dim tem840, tem850, tem860, tem870, tem880, tem890, tem900, tem910, tem920, tem930, tem940 As String
                ' taa84 to taa94 place the formatted time held in tem112.
                tem840 = data_row12("taa84")
                tem850 = data_row12("taa85")
                tem860 = data_row12("taa86")
                tem870 = data_row12("taa87")
                tem880 = data_row12("taa88")
                tem890 = data_row12("taa89")
                tem900 = data_row12("taa90")
                tem910 = data_row12("taa91")
                tem920 = data_row12("taa92")
                tem930 = data_row12("taa93")
                tem940 = data_row12("taa94")
                Dim font_TarText As New Font(tem890, tem900, FontStyle.Bold, GraphicsUnit.Point)
                Dim TarText_str As New StringFormat
                If tem940 = 1 Then
                    TarText_str.Alignment = StringAlignment.Far
                ElseIf tem940 = 2 Then
                    TarText_str.Alignment = StringAlignment.Center
                ElseIf tem940 = 3 Then
                    TarText_str.Alignment = StringAlignment.Near
                End If
                If tem840 = 1 Then
                    g.DrawString(tem112, font_TarText, Brushes.Black,
        New RectangleF(tem880, tem870, tem850, tem860), TarText_str)
                End If
                '********************************************
                Dim tem950, tem960, tem970, tem980, tem990, tem1000, tem1010, tem1020, tem1030, tem1040, tem1050 As String
                ' The first grid column's block is laid out differently. taa95 is the flag, taa96
                ' the width and taa99 the X; taa100 and taa101 give the font and size, and taa105
                ' the alignment code. taa97 supplies the row height and taa98 the Y of the first
                ' row, and the row loop uses both for every grid column, not just this one.
                tem950 = data_row12("taa95")
                tem960 = data_row12("taa96")
                tem970 = data_row12("taa97")
                tem980 = data_row12("taa98")
                tem990 = data_row12("taa99")
                tem1000 = data_row12("taa100")
                tem1010 = data_row12("taa101")
                tem1020 = data_row12("taa102")
                tem1030 = data_row12("taa103")
                tem1040 = data_row12("taa104")
                tem1050 = data_row12("taa105")
                Dim font_col0 As New Font(tem1000, tem1010, FontStyle.Bold, GraphicsUnit.Point)
                ' Grid formats are built with no format flags and with top line alignment. For
                ' grid columns, codes 1 and 3 both give Far and code 2 gives Center; any other
                ' value keeps Near.
                Dim col0_str As New StringFormat(0, 1)
                If tem1050 = 1 Then
                    col0_str.Alignment = StringAlignment.Far
                    col0_str.LineAlignment = StringAlignment.Near
                ElseIf tem1050 = 2 Then
                    col0_str.Alignment = StringAlignment.Center
                    col0_str.LineAlignment = StringAlignment.Near
                ElseIf tem1050 = 3 Then
                    col0_str.Alignment = StringAlignment.Far
                    col0_str.LineAlignment = StringAlignment.Near
                End If
                '************************************
                Dim tem1060, tem1070, tem1080, tem1090, tem1100, tem1110, tem1120, tem1130, tem1140 As String
                ' Grid column blocks use nine fields: the flag, the width, the X, the font family
                ' and the size, with the alignment code in the ninth field. taa106 to taa114 serve
                ' both grid columns 1 and 2, and bas136 and close_lan decide which of the two is
                ' drawn.
                tem1060 = data_row12("taa106")
                tem1070 = data_row12("taa107")
                tem1080 = data_row12("taa108")
                tem1090 = data_row12("taa109")
                tem1100 = data_row12("taa110")
                tem1110 = data_row12("taa111")
                tem1120 = data_row12("taa112")
                tem1130 = data_row12("taa113")
                tem1140 = data_row12("taa114")
                Dim font_col1 As New Font(tem1090, tem1100, FontStyle.Bold, GraphicsUnit.Point)
                Dim col1_str As New StringFormat(0, 1)
                If tem1140 = 1 Then
                    col1_str.Alignment = StringAlignment.Far
                    col1_str.LineAlignment = StringAlignment.Near
                ElseIf tem1140 = 2 Then
                    col1_str.Alignment = StringAlignment.Center
                    col1_str.LineAlignment = StringAlignment.Near
                ElseIf tem1140 = 3 Then
                    col1_str.Alignment = StringAlignment.Far
                    col1_str.LineAlignment = StringAlignment.Near
                End If

                ' taa115 to taa123 configure grid column 4.
                Dim tem1150, tem1160, tem1170, tem1180, tem1190, tem1200, tem1210, tem1220, tem1230 As String
                tem1150 = data_row12("taa115")
                tem1160 = data_row12("taa116")
                tem1170 = data_row12("taa117")
                tem1180 = data_row12("taa118")
                tem1190 = data_row12("taa119")
                tem1200 = data_row12("taa120")
                tem1210 = data_row12("taa121")
                tem1220 = data_row12("taa122")
                tem1230 = data_row12("taa123")
                Dim font_col4 As New Font(tem1180, tem1190, FontStyle.Bold, GraphicsUnit.Point)
                Dim col4_str As New StringFormat(0, 1)
                If tem1230 = 1 Then
                    col4_str.Alignment = StringAlignment.Far
                    col4_str.LineAlignment = StringAlignment.Near
                ElseIf tem1230 = 2 Then
                    col4_str.Alignment = StringAlignment.Center
                    col4_str.LineAlignment = StringAlignment.Near
                ElseIf tem1230 = 3 Then
                    col4_str.Alignment = StringAlignment.Far
                    col4_str.LineAlignment = StringAlignment.Near
                End If

                ' taa124 to taa132 configure grid column 5.
                Dim tem1240, tem1250, tem1260, tem1270, tem1280, tem1290, tem1300, tem1310, tem1320 As String
                tem1240 = data_row12("taa124")
                tem1250 = data_row12("taa125")
                tem1260 = data_row12("taa126")
                tem1270 = data_row12("taa127")
                tem1280 = data_row12("taa128")
                tem1290 = data_row12("taa129")
                tem1300 = data_row12("taa130")
                tem1310 = data_row12("taa131")
                tem1320 = data_row12("taa132")
                Dim font_col5 As New Font(tem1270, tem1280, FontStyle.Bold, GraphicsUnit.Point)
                Dim col5_str As New StringFormat(0, 1)
                If tem1320 = 1 Then
                    col5_str.Alignment = StringAlignment.Far
                    col5_str.LineAlignment = StringAlignment.Near
                ElseIf tem1320 = 2 Then
                    col5_str.Alignment = StringAlignment.Center
                    col5_str.LineAlignment = StringAlignment.Near
                ElseIf tem1320 = 3 Then
                    col5_str.Alignment = StringAlignment.Far
                    col5_str.LineAlignment = StringAlignment.Near
                End If

                ' Grid columns 6, 7 and 8 take their blocks from taa353 onward rather than
                ' continuing the earlier numbering; this block is column 6.
                Dim tem3530, tem3540, tem3550, tem3560, tem3570, tem3580, tem3590, tem3600, tem3610 As String
                tem3530 = data_row12("taa353")
                tem3540 = data_row12("taa354")
                tem3550 = data_row12("taa355")
                tem3560 = data_row12("taa356")
                tem3570 = data_row12("taa357")
                tem3580 = data_row12("taa358")
                tem3590 = data_row12("taa359")
                tem3600 = data_row12("taa360")
                tem3610 = data_row12("taa361")
                Dim font_col6 As New Font(tem3560, tem3570, FontStyle.Bold, GraphicsUnit.Point)
                Dim col6_str As New StringFormat(0, 1)
                If tem3610 = 1 Then
                    col6_str.Alignment = StringAlignment.Far
                    col6_str.LineAlignment = StringAlignment.Near
                ElseIf tem3610 = 2 Then
                    col6_str.Alignment = StringAlignment.Center
                    col6_str.LineAlignment = StringAlignment.Near
                ElseIf tem3610 = 3 Then
                    col6_str.Alignment = StringAlignment.Far
                    col6_str.LineAlignment = StringAlignment.Near
                End If

                ' taa362 to taa370 configure grid column 7.
                Dim tem3620, tem3630, tem3640, tem3650, tem3660, tem3670, tem3680, tem3690, tem3700 As String
                tem3620 = data_row12("taa362")
                tem3630 = data_row12("taa363")
                tem3640 = data_row12("taa364")
                tem3650 = data_row12("taa365")
                tem3660 = data_row12("taa366")
                tem3670 = data_row12("taa367")
                tem3680 = data_row12("taa368")
                tem3690 = data_row12("taa369")
                tem3700 = data_row12("taa370")
                Dim font_col7 As New Font(tem3650, tem3660, FontStyle.Bold, GraphicsUnit.Point)
                Dim col7_str As New StringFormat(0, 1)
                If tem3700 = 1 Then
                    col7_str.Alignment = StringAlignment.Far
                    col7_str.LineAlignment = StringAlignment.Near
                ElseIf tem3700 = 2 Then
                    col7_str.Alignment = StringAlignment.Center
                    col7_str.LineAlignment = StringAlignment.Near
                ElseIf tem3700 = 3 Then
                    col7_str.Alignment = StringAlignment.Far
                    col7_str.LineAlignment = StringAlignment.Near
                End If

                ' taa371 to taa379 configure grid column 8.
                Dim tem3710, tem3720, tem3730, tem3740, tem3750, tem3760, tem3770, tem3780, tem3790 As String
                tem3710 = data_row12("taa371")
                tem3720 = data_row12("taa372")
                tem3730 = data_row12("taa373")
                tem3740 = data_row12("taa374")
                tem3750 = data_row12("taa375")
                tem3760 = data_row12("taa376")
                tem3770 = data_row12("taa377")
                tem3780 = data_row12("taa378")
                tem3790 = data_row12("taa379")
                Dim font_col8 As New Font(tem3740, tem3750, FontStyle.Bold, GraphicsUnit.Point)
                Dim col8_str As New StringFormat(0, 1)
                If tem3790 = 1 Then
                    col8_str.Alignment = StringAlignment.Far
                    col8_str.LineAlignment = StringAlignment.Near
                ElseIf tem3790 = 2 Then
                    col8_str.Alignment = StringAlignment.Center
                    col8_str.LineAlignment = StringAlignment.Near
                ElseIf tem3790 = 3 Then
                    col8_str.Alignment = StringAlignment.Far
                    col8_str.LineAlignment = StringAlignment.Near
                End If

                ' taa133 to taa141 configure grid column 9.
                Dim tem1330, tem1340, tem1350, tem1360, tem1370, tem1380, tem1390, tem1400, tem1410 As String
                tem1330 = data_row12("taa133")
                tem1340 = data_row12("taa134")
                tem1350 = data_row12("taa135")
                tem1360 = data_row12("taa136")
                tem1370 = data_row12("taa137")
                tem1380 = data_row12("taa138")
                tem1390 = data_row12("taa139")
                tem1400 = data_row12("taa140")
                tem1410 = data_row12("taa141")
                Dim font_col9 As New Font(tem1360, tem1370, FontStyle.Bold, GraphicsUnit.Point)
                Dim col9_str As New StringFormat(0, 1)
                If tem1410 = 1 Then
                    col9_str.Alignment = StringAlignment.Far
                    col9_str.LineAlignment = StringAlignment.Near
                ElseIf tem1410 = 2 Then
                    col9_str.Alignment = StringAlignment.Center
                    col9_str.LineAlignment = StringAlignment.Near
                ElseIf tem1410 = 3 Then
                    col9_str.Alignment = StringAlignment.Far
                    col9_str.LineAlignment = StringAlignment.Near
                End If

                ' taa142 to taa150 configure grid column 10.
                Dim tem1420, tem1430, tem1440, tem1450, tem1460, tem1470, tem1480, tem1490, tem1500 As String
                tem1420 = data_row12("taa142")
                tem1430 = data_row12("taa143")
                tem1440 = data_row12("taa144")
                tem1450 = data_row12("taa145")
                tem1460 = data_row12("taa146")
                tem1470 = data_row12("taa147")
                tem1480 = data_row12("taa148")
                tem1490 = data_row12("taa149")
                tem1500 = data_row12("taa150")
                Dim font_col10 As New Font(tem1450, tem1460, FontStyle.Bold, GraphicsUnit.Point)
                Dim col10_str As New StringFormat(0, 1)
                If tem1500 = 1 Then
                    col10_str.Alignment = StringAlignment.Far
                    col10_str.LineAlignment = StringAlignment.Near
                ElseIf tem1500 = 2 Then
                    col10_str.Alignment = StringAlignment.Center
                    col10_str.LineAlignment = StringAlignment.Near
                ElseIf tem1500 = 3 Then
                    col10_str.Alignment = StringAlignment.Far
                    col10_str.LineAlignment = StringAlignment.Near
                End If

                ' taa151 to taa159 serve grid columns 11 and 12 alike.
                Dim tem1510, tem1520, tem1530, tem1540, tem1550, tem1560, tem1570, tem1580, tem1590 As String
                tem1510 = data_row12("taa151")
                tem1520 = data_row12("taa152")
                tem1530 = data_row12("taa153")
                tem1540 = data_row12("taa154")
                tem1550 = data_row12("taa155")
                tem1560 = data_row12("taa156")
                tem1570 = data_row12("taa157")
                tem1580 = data_row12("taa158")
                tem1590 = data_row12("taa159")
                Dim font_col11 As New Font(tem1540, tem1550, FontStyle.Bold, GraphicsUnit.Point)
                Dim col11_str As New StringFormat(0, 1)
                If tem1590 = 1 Then
                    col11_str.Alignment = StringAlignment.Far
                    col11_str.LineAlignment = StringAlignment.Near
                ElseIf tem1590 = 2 Then
                    col11_str.Alignment = StringAlignment.Center
                    col11_str.LineAlignment = StringAlignment.Near
                ElseIf tem1590 = 3 Then
                    col11_str.Alignment = StringAlignment.Far
                    col11_str.LineAlignment = StringAlignment.Near
                End If

                ' Grid column 13's block skips taa164, the column the "d" query branch filters on,
                ' so its font size comes from taa165 and its alignment code from taa169.
                Dim tem1600, tem1610, tem1620, tem1630, tem1650, tem1660, tem1670, tem1680, tem1690 As String
                tem1600 = data_row12("taa160")
                tem1610 = data_row12("taa161")
                tem1620 = data_row12("taa162")
                tem1630 = data_row12("taa163")
                tem1650 = data_row12("taa165")
                tem1660 = data_row12("taa166")
                tem1670 = data_row12("taa167")
                tem1680 = data_row12("taa168")
                tem1690 = data_row12("taa169")
                Dim font_col13 As New Font(tem1630, tem1650, FontStyle.Bold, GraphicsUnit.Point)
                Dim col13_str As New StringFormat(0, 1)
                If tem1690 = 1 Then
                    col13_str.Alignment = StringAlignment.Far
                    col13_str.LineAlignment = StringAlignment.Near
                ElseIf tem1690 = 2 Then
                    col13_str.Alignment = StringAlignment.Center
                    col13_str.LineAlignment = StringAlignment.Near
                ElseIf tem1690 = 3 Then
                    col13_str.Alignment = StringAlignment.Far
                    col13_str.LineAlignment = StringAlignment.Near
                End If

                ' taa170 to taa178 configure grid column 14.
                Dim tem1700, tem1710, tem1720, tem1730, tem1740, tem1750, tem1760, tem1770, tem1780 As String
                tem1700 = data_row12("taa170")
                tem1710 = data_row12("taa171")
                tem1720 = data_row12("taa172")
                tem1730 = data_row12("taa173")
                tem1740 = data_row12("taa174")
                tem1750 = data_row12("taa175")
                tem1760 = data_row12("taa176")
                tem1770 = data_row12("taa177")
                tem1780 = data_row12("taa178")
                Dim font_col14 As New Font(tem1730, tem1740, FontStyle.Bold, GraphicsUnit.Point)
                Dim col14_str As New StringFormat(0, 1)
                If tem1780 = 1 Then
                    col14_str.Alignment = StringAlignment.Far
                    col14_str.LineAlignment = StringAlignment.Near
                ElseIf tem1780 = 2 Then
                    col14_str.Alignment = StringAlignment.Center
                    col14_str.LineAlignment = StringAlignment.Near
                ElseIf tem1780 = 3 Then
                    col14_str.Alignment = StringAlignment.Far
                    col14_str.LineAlignment = StringAlignment.Near
                End If

                ' taa179 to taa187 configure grid column 15.
                Dim tem1790, tem1800, tem1810, tem1820, tem1830, tem1840, tem1850, tem1860, tem1870 As String
                tem1790 = data_row12("taa179")
                tem1800 = data_row12("taa180")
                tem1810 = data_row12("taa181")
                tem1820 = data_row12("taa182")
                tem1830 = data_row12("taa183")
                tem1840 = data_row12("taa184")
                tem1850 = data_row12("taa185")
                tem1860 = data_row12("taa186")
                tem1870 = data_row12("taa187")
                Dim font_col15 As New Font(tem1820, tem1830, FontStyle.Bold, GraphicsUnit.Point)
                Dim col15_str As New StringFormat(0, 1)
                If tem1870 = 1 Then
                    col15_str.Alignment = StringAlignment.Far
                    col15_str.LineAlignment = StringAlignment.Near
                ElseIf tem1870 = 2 Then
                    col15_str.Alignment = StringAlignment.Center
                    col15_str.LineAlignment = StringAlignment.Near
                ElseIf tem1870 = 3 Then
                    col15_str.Alignment = StringAlignment.Far
                    col15_str.LineAlignment = StringAlignment.Near
                End If

                ' taa188 to taa196 configure grid column 16.
                Dim tem1880, tem1890, tem1900, tem1910, tem1920, tem1930, tem1940, tem1950, tem1960 As String
                tem1880 = data_row12("taa188")
                tem1890 = data_row12("taa189")
                tem1900 = data_row12("taa190")
                tem1910 = data_row12("taa191")
                tem1920 = data_row12("taa192")
                tem1930 = data_row12("taa193")
                tem1940 = data_row12("taa194")
                tem1950 = data_row12("taa195")
                tem1960 = data_row12("taa196")
                Dim font_col16 As New Font(tem1910, tem1920, FontStyle.Bold, GraphicsUnit.Point)
                Dim col16_str As New StringFormat(0, 1)
                If tem1960 = 1 Then
                    col16_str.Alignment = StringAlignment.Far
                    col16_str.LineAlignment = StringAlignment.Near
                ElseIf tem1960 = 2 Then
                    col16_str.Alignment = StringAlignment.Center
                    col16_str.LineAlignment = StringAlignment.Near
                ElseIf tem1960 = 3 Then
                    col16_str.Alignment = StringAlignment.Far
                    col16_str.LineAlignment = StringAlignment.Near
                End If

                ' taa197 to taa205 serve grid columns 18 and 19 alike.
                Dim tem1970, tem1980, tem1990, tem2000, tem2010, tem2020, tem2030, tem2040, tem2050 As String
                tem1970 = data_row12("taa197")
                tem1980 = data_row12("taa198")
                tem1990 = data_row12("taa199")
                tem2000 = data_row12("taa200")
                tem2010 = data_row12("taa201")
                tem2020 = data_row12("taa202")
                tem2030 = data_row12("taa203")
                tem2040 = data_row12("taa204")
                tem2050 = data_row12("taa205")
                Dim font_col18 As New Font(tem2000, tem2010, FontStyle.Bold, GraphicsUnit.Point)
                Dim col18_str As New StringFormat(0, 1)
                If tem2050 = 1 Then
                    col18_str.Alignment = StringAlignment.Far
                    col18_str.LineAlignment = StringAlignment.Near
                ElseIf tem2050 = 2 Then
                    col18_str.Alignment = StringAlignment.Center
                    col18_str.LineAlignment = StringAlignment.Near
                ElseIf tem2050 = 3 Then
                    col18_str.Alignment = StringAlignment.Far
                    col18_str.LineAlignment = StringAlignment.Near
                End If

                ' taa380 to taa388 configure grid column 20.
                Dim tem3800, tem3810, tem3820, tem3830, tem3840, tem3850, tem3860, tem3870, tem3880 As String
                tem3800 = data_row12("taa380")
                tem3810 = data_row12("taa381")
                tem3820 = data_row12("taa382")
                tem3830 = data_row12("taa383")
                tem3840 = data_row12("taa384")
                tem3850 = data_row12("taa385")
                tem3860 = data_row12("taa386")
                tem3870 = data_row12("taa387")
                tem3880 = data_row12("taa388")
                Dim font_col20 As New Font(tem3830, tem3840, FontStyle.Bold, GraphicsUnit.Point)
                Dim col20_str As New StringFormat(0, 1)
                If tem3880 = 1 Then
                    col20_str.Alignment = StringAlignment.Far
                    col20_str.LineAlignment = StringAlignment.Near
                ElseIf tem3880 = 2 Then
                    col20_str.Alignment = StringAlignment.Center
                    col20_str.LineAlignment = StringAlignment.Near
                ElseIf tem3880 = 3 Then
                    col20_str.Alignment = StringAlignment.Far
                    col20_str.LineAlignment = StringAlignment.Near
                End If

                ' taa389 to taa397 serve grid columns 21 and 22 alike.
                Dim tem3890, tem3900, tem3910, tem3920, tem3930, tem3940, tem3950, tem3960, tem3970 As String
                tem3890 = data_row12("taa389")
                tem3900 = data_row12("taa390")
                tem3910 = data_row12("taa391")
                tem3920 = data_row12("taa392")
                tem3930 = data_row12("taa393")
                tem3940 = data_row12("taa394")
                tem3950 = data_row12("taa395")
                tem3960 = data_row12("taa396")
                tem3970 = data_row12("taa397")
                Dim font_col21 As New Font(tem3920, tem3930, FontStyle.Bold, GraphicsUnit.Point)
                Dim col21_str As New StringFormat(0, 1)
                If tem3970 = 1 Then
                    col21_str.Alignment = StringAlignment.Far
                    col21_str.LineAlignment = StringAlignment.Near
                ElseIf tem3970 = 2 Then
                    col21_str.Alignment = StringAlignment.Center
                    col21_str.LineAlignment = StringAlignment.Near
                ElseIf tem3970 = 3 Then
                    col21_str.Alignment = StringAlignment.Far
                    col21_str.LineAlignment = StringAlignment.Near
                End If

                ' taa398 to taa406 configure grid column 23.
                Dim tem3980, tem3990, tem4000, tem4010, tem4020, tem4030, tem4040, tem4050, tem4060 As String
                tem3980 = data_row12("taa398")
                tem3990 = data_row12("taa399")
                tem4000 = data_row12("taa400")
                tem4010 = data_row12("taa401")
                tem4020 = data_row12("taa402")
                tem4030 = data_row12("taa403")
                tem4040 = data_row12("taa404")
                tem4050 = data_row12("taa405")
                tem4060 = data_row12("taa406")
                Dim font_col23 As New Font(tem4010, tem4020, FontStyle.Bold, GraphicsUnit.Point)
                Dim col23_str As New StringFormat(0, 1)
                If tem4060 = 1 Then
                    col23_str.Alignment = StringAlignment.Far
                    col23_str.LineAlignment = StringAlignment.Near
                ElseIf tem4060 = 2 Then
                    col23_str.Alignment = StringAlignment.Center
                    col23_str.LineAlignment = StringAlignment.Near
                ElseIf tem4060 = 3 Then
                    col23_str.Alignment = StringAlignment.Far
                    col23_str.LineAlignment = StringAlignment.Near
                End If

                ' taa407 to taa415 configure grid column 3, even though this block comes last.
                Dim tem4070, tem4080, tem4090, tem4100, tem4110, tem4120, tem4130, tem4140, tem4150 As String
                tem4070 = data_row12("taa407")
                tem4080 = data_row12("taa408")
                tem4090 = data_row12("taa409")
                tem4100 = data_row12("taa410")
                tem4110 = data_row12("taa411")
                tem4120 = data_row12("taa412")
                tem4130 = data_row12("taa413")
                tem4140 = data_row12("taa414")
                tem4150 = data_row12("taa415")
                Dim font_col3 As New Font(tem4100, tem4110, FontStyle.Bold, GraphicsUnit.Point)
                Dim col3_str As New StringFormat(0, 1)
                If tem4150 = 1 Then
                    col3_str.Alignment = StringAlignment.Far
                    col3_str.LineAlignment = StringAlignment.Near
                ElseIf tem4150 = 2 Then
                    col3_str.Alignment = StringAlignment.Center
                    col3_str.LineAlignment = StringAlignment.Near
                ElseIf tem4150 = 3 Then
                    col3_str.Alignment = StringAlignment.Far
                    col3_str.LineAlignment = StringAlignment.Near
                End If

                ' taa428 to taa436 place a text drawn on every grid row, separate from the grid
                ' column blocks.
                Dim tem4280, tem4290, tem4300, tem4310, tem4320, tem4330, tem4340, tem4350, tem4360 As String
                tem4280 = data_row12("taa428")
                tem4290 = data_row12("taa429")
                tem4300 = data_row12("taa430")
                tem4310 = data_row12("taa431")
                tem4320 = data_row12("taa432")
                tem4330 = data_row12("taa433")
                tem4340 = data_row12("taa434")
                tem4350 = data_row12("taa435")
                tem4360 = data_row12("taa436")
                Dim font_tabeea As New Font(tem4310, tem4320, FontStyle.Bold, GraphicsUnit.Point)
                Dim tabeea_str As New StringFormat(0, 1)
                If tem4360 = 1 Then
                    tabeea_str.Alignment = StringAlignment.Far
                    tabeea_str.LineAlignment = StringAlignment.Near
                ElseIf tem4360 = 2 Then
                    tabeea_str.Alignment = StringAlignment.Center
                    tabeea_str.LineAlignment = StringAlignment.Near
                ElseIf tem4360 = 3 Then
                    tabeea_str.Alignment = StringAlignment.Far
                    tabeea_str.LineAlignment = StringAlignment.Near
                End If
                '*********************
                from_row = to_row + 1
                ' taa319 holds the number of grid rows per page, and row_voice is that count minus
                ' one, the offset from a page's first row index to its last. from_row starts one
                ' past the last row of the previous page, so to_row must sit one below the first
                ' row index when a job begins.
                row_voice = data_row12("taa319") - 1
                ' tx3 takes the row height and ty3 the Y of the first row, both in millimetres;
                ' the stored text converts to Decimal and Single.
                tx3 = tem970
                ty3 = tem980
                ' cr11 acts as the index of the last row to print. Example: taa319 = 10 gives
                ' row_voice 9. With to_row at -1 and cr11 = 25, page one prints rows 0 to 9 and
                ' requests another page, and page two prints rows 10 to 19. Page three finds 25
                ' not greater than 29, prints rows 20 to 25 and stops. new_page is set to the same
                ' value as HasMorePages.
                If cr11 > from_row + row_voice Then
                    to_row = from_row + row_voice
                    new_page = True
                    e.HasMorePages = True
                Else
                    to_row = cr11
                    new_page = False
                End If
                ' Every row index in the slice must exist in DataGridView1, because cells are read
                ' by column and row index.
                For r As Integer = from_row To to_row

                    ' Columns are walked from last to first. Positions come only from the layout,
                    ' so the order only decides which text paints over which. Column 17, and any
                    ' index above 23, matches no drawing branch and prints nothing.
                    For col1 As Integer = DataGridView1.ColumnCount - 1 To 0 Step -1
                        Dim aaaa As String
                        ' Cell values convert to String here; a DBNull cell throws and ends the
                        ' page through the outer Catch.
                        aaaa = DataGridView1(col1, r).Value
                        If col1 = 0 Then
                            If tem950 = 1 Then
                                ' The cell box uses the stored X minus 4 mm, the column width and
                                ' the shared row height. With taa99 = 150, taa96 = 30 and taa97 =
                                ' 6, the box runs from X 146 to 176 at the current row's Y and is
                                ' 6 mm tall.
                                e.Graphics.DrawString(aaaa, font_col0, Brushes.Black,
                                              New RectangleF(tem990 - 4, ty3, tem960, tx3), col0_str)
                            End If
                        ElseIf col1 = 1 Then
                            ' Grid columns 1 and 2 share one slot. Column 1 prints when bas136 is
                            ' 1 or close_lan is "1" or "3"; column 2 prints only when close_lan is
                            ' "2" and bas136 is 0. At most one of them fills the slot.
                            If (bas136 = 1 Or close_lan = "1" Or close_lan = "3") AndAlso tem1060 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col1, Brushes.Black,
                                              New RectangleF(tem1080 - 4, ty3, tem1070, tx3), col1_str)
                            End If
                        ElseIf col1 = 2 Then
                            ' Column 2 draws with column 1's font, format and rectangle.
                            If close_lan = "2" AndAlso bas136 = 0 AndAlso tem1060 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col1, Brushes.Black,
                                          New RectangleF(tem1080 - 4, ty3,
                                           tem1070, tx3), col1_str)
                            End If
                        ElseIf col1 = 3 Then
                            ' Column 3 takes its settings from the taa407 block.
                            If tem4070 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col3, Brushes.Black,
                                          New RectangleF(tem4090 - 4, ty3, tem4080,
                                            tx3), col3_str)
                            End If

                        ElseIf col1 = 4 Then
                            If tem1150 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col4, Brushes.Black,
                                          New RectangleF(tem1170 - 4, ty3, tem1160,
                                           tx3), col4_str)
                            End If
                        ElseIf col1 = 5 Then
                            If tem1240 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col5, Brushes.Black,
                                          New RectangleF(tem1260 - 4, ty3, tem1250,
                                           tx3), col5_str)
                            End If
                        ElseIf col1 = 6 Then
                            If tem3530 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col6, Brushes.Black,
                                          New RectangleF(tem3550 - 4, ty3, tem3540,
                                           tx3), col6_str)
                            End If
                        ElseIf col1 = 7 Then
                            If tem3620 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col7, Brushes.Black,
                                          New RectangleF(tem3640 - 4, ty3, tem3630,
                                           tx3), col7_str)
                            End If
                        ElseIf col1 = 8 Then
                            If tem3710 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col8, Brushes.Black,
                                          New RectangleF(tem3730 - 4, ty3, tem3720,
                                           tx3), col8_str)
                            End If
                        ElseIf col1 = 9 Then
                            If tem1330 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col9, Brushes.Black,
                                          New RectangleF(tem1350 - 4, ty3, tem1340,
                                           tx3), col9_str)
                            End If
                        ElseIf col1 = 10 Then
                            If tem1420 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col10, Brushes.Black,
                                          New RectangleF(tem1440 - 4, ty3, tem1430,
                                           tx3), col10_str)
                            End If
                        ElseIf col1 = 11 Then
                            ' Column 11 uses the same language test as column 1 and draws with
                            ' taa151's slot settings.
                            If (bas136 = 1 Or close_lan = "1" Or close_lan = "3") AndAlso tem1510 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col11, Brushes.Black,
                                          New RectangleF(tem1530 - 4, ty3, tem1520,
                                           tx3), col11_str)
                            End If

                        ElseIf col1 = 12 Then
                            ' Column 12 prints when bas136 is 0 or close_lan is "2", using column
                            ' 11's font, format and rectangle.
                            If (bas136 = 0 Or close_lan = "2") AndAlso tem1510 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col11, Brushes.Black,
                                          New RectangleF(tem1530 - 4, ty3, tem1520,
                                           tx3), col11_str)
                            End If

                        ElseIf col1 = 13 Then
                            If tem1600 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col13, Brushes.Black,
                                          New RectangleF(tem1620 - 4, ty3, tem1610,
                                           tx3), col13_str)
                            End If
                        ElseIf col1 = 14 Then
                            If tem1700 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col14, Brushes.Black,
                                          New RectangleF(tem1720 - 4, ty3, tem1710,
                                           tx3), col14_str)
                            End If
                        ElseIf col1 = 15 Then
                            If tem1790 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col15, Brushes.Black,
                                          New RectangleF(tem1810 - 4, ty3, tem1800,
                                           tx3), col15_str)
                            End If
                        ElseIf col1 = 16 Then
                            If tem1880 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col16, Brushes.Black,
                                          New RectangleF(tem1900 - 4, ty3, tem1890,
                                           tx3), col16_str)
                            End If
                        ElseIf col1 = 17 Then

                        ElseIf col1 = 18 Then
                            ' Columns 18 and 19 share taa197's slot, using the same pair of tests
                            ' as columns 11 and 12.
                            If (bas136 = 1 Or close_lan = "1" Or close_lan = "3") AndAlso tem1970 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col18, Brushes.Black,
                                          New RectangleF(tem1990 - 4, ty3, tem1980,
                                           tx3), col18_str)
                            End If
                        ElseIf col1 = 19 Then
                            If (bas136 = 0 Or close_lan = "2") AndAlso tem1970 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col18, Brushes.Black,
                                          New RectangleF(tem1990 - 4, ty3, tem1980,
                                           tx3), col18_str)
                            End If
                        ElseIf col1 = 20 Then
                            If tem3800 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col20, Brushes.Black,
                                          New RectangleF(tem3820 - 4, ty3, tem3810,
                                           tx3), col20_str)
                            End If
                        ElseIf col1 = 21 Then
                            ' Columns 21 and 22 share taa389's slot, again with the column 11 and
                            ' 12 tests.
                            If (bas136 = 1 Or close_lan = "1" Or close_lan = "3") AndAlso tem3890 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col21, Brushes.Black,
                                          New RectangleF(tem3910 - 4, ty3, tem3900,
                                           tx3), col21_str)
                            End If
                        ElseIf col1 = 22 Then
                            If (bas136 = 0 Or close_lan = "2") AndAlso tem3890 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col21, Brushes.Black,
                                          New RectangleF(tem3910 - 4, ty3, tem3900,
                                           tx3), col21_str)
                            End If

                        ElseIf col1 = 23 Then
                            ' Column 23 is the highest grid index that draws anything.
                            If tem3980 = 1 Then
                                e.Graphics.DrawString(aaaa, font_col23, Brushes.Black,
                                          New RectangleF(tem4000 - 4, ty3, tem3990,
                                           tx3), col23_str)
                            End If

                        End If

                        ' This block sits inside the column loop, so when taa428 is 1 it runs once
                        ' for each grid column of every row. Each pass gives the row's column 0
                        ' value to inport_tabeea and then draws whatever txt_62 holds afterwards,
                        ' at the taa430 X minus 4 mm on the current row.
                        If tem4280 = 1 Then
                            inport_tabeea(DataGridView1(0, r).Value)
                            e.Graphics.DrawString(txt_62, font_tabeea, Brushes.Black,
                                          New RectangleF(tem4300 - 4, ty3, tem4290,
                                           tx3), tabeea_str)
                        End If
                    Next
                    ' Each row starts one row height lower: with taa98 = 80 and taa97 = 6, rows
                    ' land at Y 80, 86, 92 and onward. ty3 restarts from taa98 on every page.
                    ty3 = ty3 + tx3
                Next
                '********************************************
                Dim tem3200, tem3210, tem3220, tem3230, tem3240, tem3250, tem3260, tem3270, tem3280, tem3290, tem3300 As String
                ' The blocks from here on use the eleven-field header pattern again; taa320 to
                ' taa330 place Label22's text.
                tem3200 = data_row12("taa320")
                tem3210 = data_row12("taa321")
                tem3220 = data_row12("taa322")
                tem3230 = data_row12("taa323")
                tem3240 = data_row12("taa324")
                tem3250 = data_row12("taa325")
                tem3260 = data_row12("taa326")
                tem3270 = data_row12("taa327")
                tem3280 = data_row12("taa328")
                tem3290 = data_row12("taa329")
                tem3300 = data_row12("taa330")
                Dim Font_Label22 As New Font(tem3250, tem3260, FontStyle.Bold, GraphicsUnit.Point)
                Dim Label22_str As New StringFormat
                ' Some blocks test for the text "1" as an exact string and then test 2 and 3
                ' numerically. A stored " 1" misses the text test, converts to 1 for the numeric
                ' tests and so ends with the default Near rather than Far. Any non-numeric text
                ' other than "1" throws at the numeric test.
                If tem3300 = "1" Then
                    Label22_str.Alignment = StringAlignment.Far
                ElseIf tem3300 = 2 Then
                    Label22_str.Alignment = StringAlignment.Center
                ElseIf tem3300 = 3 Then
                    Label22_str.Alignment = StringAlignment.Near
                End If
                If tem3200 = "1" Then
                    g.DrawString(Label22.Text, Font_Label22, Brushes.Black,
        New RectangleF(tem3240, tem3230, tem3210, tem3220), Label22_str)
                End If
                '********************************************
                Dim tem2060, tem2070, tem2080, tem2090, tem2100, tem2110, tem2120, tem2130, tem2140, tem2150, tem2160 As String
                ' taa206 to taa216 place TextBox40's text.
                tem2060 = data_row12("taa206")
                tem2070 = data_row12("taa207")
                tem2080 = data_row12("taa208")
                tem2090 = data_row12("taa209")
                tem2100 = data_row12("taa210")
                tem2110 = data_row12("taa211")
                tem2120 = data_row12("taa212")
                tem2130 = data_row12("taa213")
                tem2140 = data_row12("taa214")
                tem2150 = data_row12("taa215")
                tem2160 = data_row12("taa216")
                Dim Font_TextBox40 As New Font(tem2110, tem2120, FontStyle.Bold, GraphicsUnit.Point)
                Dim TextBox40_str As New StringFormat
                If tem2160 = "1" Then
                    TextBox40_str.Alignment = StringAlignment.Far
                ElseIf tem2160 = 2 Then
                    TextBox40_str.Alignment = StringAlignment.Center
                ElseIf tem2160 = 3 Then
                    TextBox40_str.Alignment = StringAlignment.Near
                End If
                If tem2060 = "1" Then
                    g.DrawString(TextBox40.Text, Font_TextBox40, Brushes.Black,
        New RectangleF(tem2100, tem2090, tem2070, tem2080), TextBox40_str)
                End If
                '********************************************
                Try
                    ' Like the TextBox15 block, this one has its own Try, so a layout without
                    ' taa722 to taa732 simply leaves out Label26.
                    Dim tem7220, tem7230, tem7240, tem7250, tem7260, tem7270, tem7280 As String
                    Dim tem7290, tem7300, tem7310, tem7320 As String
                    tem7220 = data_row12("taa722")
                    tem7230 = data_row12("taa723")
                    tem7240 = data_row12("taa724")
                    tem7250 = data_row12("taa725")
                    tem7260 = data_row12("taa726")
                    tem7270 = data_row12("taa727")
                    tem7280 = data_row12("taa728")
                    tem7290 = data_row12("taa729")
                    tem7300 = data_row12("taa730")
                    tem7310 = data_row12("taa731")
                    tem7320 = data_row12("taa732")
                    Dim font_Label26 As New Font(tem7270, tem7280, FontStyle.Bold, GraphicsUnit.Point)
                    Dim Label26_str As New StringFormat
                    If tem7320 = "1" Then
                        Label26_str.Alignment = StringAlignment.Far
                    ElseIf tem7320 = 2 Then
                        Label26_str.Alignment = StringAlignment.Center
                    ElseIf tem7320 = 3 Then
                        Label26_str.Alignment = StringAlignment.Near
                    End If
                    If tem7220 = "1" Then
                        g.DrawString(Label26.Text, font_Label26, Brushes.Black,
        New RectangleF(tem7260, tem7250, tem7230, tem7240), Label26_str)
                    End If
                Catch ex As Exception
                End Try

                '********************************************
                Dim tem6540, tem6550, tem6560, tem6570, tem6580, tem6590, tem6600, tem6610, tem6620, tem6630, tem6640 As String
                ' taa654 to taa664 place Label25's trimmed text.
                tem6540 = data_row12("taa654")
                tem6550 = data_row12("taa655")
                tem6560 = data_row12("taa656")
                tem6570 = data_row12("taa657")
                tem6580 = data_row12("taa658")
                tem6590 = data_row12("taa659")
                tem6600 = data_row12("taa660")
                tem6610 = data_row12("taa661")
                tem6620 = data_row12("taa662")
                tem6630 = data_row12("taa663")
                tem6640 = data_row12("taa664")
                Dim font_label25 As New Font(tem6590, tem6600, FontStyle.Bold, GraphicsUnit.Point)
                Dim label25_str As New StringFormat
                If tem6640 = "1" Then
                    label25_str.Alignment = StringAlignment.Far
                ElseIf tem6640 = 2 Then
                    label25_str.Alignment = StringAlignment.Center
                ElseIf tem6640 = 3 Then
                    label25_str.Alignment = StringAlignment.Near
                End If
                If tem6540 = "1" Then
                    g.DrawString(Label25.Text.Trim, font_label25, Brushes.Black,
        New RectangleF(tem6580, tem6570, tem6550, tem6560), label25_str)
                End If
                ' Another self-contained Try: taa733 to taa743 place TextBox41's text, and any
                ' failure there drops only that element.
                Try
                    '********************************************
                    Dim tem7330, tem7340, tem7350, tem7360, tem7370, tem7380, tem7390 As String
                    Dim tem7400, tem7410, tem7420, tem7430 As String
                    tem7330 = data_row12("taa733")
                    tem7340 = data_row12("taa734")
                    tem7350 = data_row12("taa735")
                    tem7360 = data_row12("taa736")
                    tem7370 = data_row12("taa737")
                    tem7380 = data_row12("taa738")
                    tem7390 = data_row12("taa739")
                    tem7400 = data_row12("taa740")
                    tem7410 = data_row12("taa741")
                    tem7420 = data_row12("taa742")
                    tem7430 = data_row12("taa743")
                    Dim font_matbea As New Font(tem7380, tem7390, FontStyle.Bold, GraphicsUnit.Point)
                    Dim matbea_str As New StringFormat
                    If tem7430 = "1" Then
                        matbea_str.Alignment = StringAlignment.Far
                    ElseIf tem7430 = 2 Then
                        matbea_str.Alignment = StringAlignment.Center
                    ElseIf tem7430 = 3 Then
                        matbea_str.Alignment = StringAlignment.Near
                    End If
                    If tem7330 = "1" Then
                        g.DrawString(TextBox41.Text, font_matbea, Brushes.Black,
        New RectangleF(tem7370, tem7360, tem7340, tem7350), matbea_str)
                    End If
                Catch ex As Exception
                End Try

                '********************************************
                Dim tem2170, tem2180, tem2190, tem2200, tem2210, tem2220, tem2230, tem2240, tem2250, tem2260, tem2270 As String
                ' taa217 to taa227 place TextBox6's text.
                tem2170 = data_row12("taa217")
                tem2180 = data_row12("taa218")
                tem2190 = data_row12("taa219")
                tem2200 = data_row12("taa220")
                tem2210 = data_row12("taa221")
                tem2220 = data_row12("taa222")
                tem2230 = data_row12("taa223")
                tem2240 = data_row12("taa224")
                tem2250 = data_row12("taa225")
                tem2260 = data_row12("taa226")
                tem2270 = data_row12("taa227")
                Dim font_TextBox6 As New Font(tem2220, tem2230, FontStyle.Bold, GraphicsUnit.Point)
                Dim TextBox6_str As New StringFormat
                If tem2270 = "1" Then
                    TextBox6_str.Alignment = StringAlignment.Far
                ElseIf tem2270 = 2 Then
                    TextBox6_str.Alignment = StringAlignment.Center
                ElseIf tem2270 = 3 Then
                    TextBox6_str.Alignment = StringAlignment.Near
                End If
                If tem2170 = "1" Then
                    g.DrawString(TextBox6.Text, font_TextBox6, Brushes.Black,
        New RectangleF(tem2210, tem2200, tem2180, tem2190), TextBox6_str)
                End If
                '********************************************
                Dim tem2280, tem2290, tem2300, tem2310, tem2320, tem2330, tem2340, tem2350, tem2360, tem2370, tem2380 As String
                ' taa228 to taa238 place TextBox17's trimmed text. The same box also feeds sofix
                ' and the sum drawn in the taa272 slot.
                tem2280 = data_row12("taa228")
                tem2290 = data_row12("taa229")
                tem2300 = data_row12("taa230")
                tem2310 = data_row12("taa231")
                tem2320 = data_row12("taa232")
                tem2330 = data_row12("taa233")
                tem2340 = data_row12("taa234")
                tem2350 = data_row12("taa235")
                tem2360 = data_row12("taa236")
                tem2370 = data_row12("taa237")
                tem2380 = data_row12("taa238")
                Dim font_Text_Box17 As New Font(tem2330, tem2340, FontStyle.Bold, GraphicsUnit.Point)
                Dim Text_Box17_str As New StringFormat
                If tem2380 = "1" Then
                    Text_Box17_str.Alignment = StringAlignment.Far
                ElseIf tem2380 = 2 Then
                    Text_Box17_str.Alignment = StringAlignment.Center
                ElseIf tem2380 = 3 Then
                    Text_Box17_str.Alignment = StringAlignment.Near
                End If
                If tem2280 = "1" Then
                    g.DrawString(TextBox17.Text.Trim, font_Text_Box17, Brushes.Black,
        New RectangleF(tem2320, tem2310, tem2290, tem2300), Text_Box17_str)
                End If
                '********************************************
                Dim tem2390, tem2400, tem2410, tem2420, tem2430, tem2440, tem2450, tem2460, tem2470, tem2480, tem2490 As String
                tem2390 = data_row12("taa239")
                tem2400 = data_row12("taa240")
                tem2410 = data_row12("taa241")
                tem2420 = data_row12("taa242")
                tem2430 = data_row12("taa243")
                tem2440 = data_row12("taa244")
                tem2450 = data_row12("taa245")
                tem2460 = data_row12("taa246")
                tem2470 = data_row12("taa247")
                tem2480 = data_row12("taa248")
                tem2490 = data_row12("taa249")
                ' taa239 to taa249 place sofix, which is built at the start of the handler.
                Dim font_sofix As New Font(tem2440, tem2450, FontStyle.Bold, GraphicsUnit.Point)
                Dim sofix_str As New StringFormat
                If tem2490 = "1" Then
                    sofix_str.Alignment = StringAlignment.Far
                ElseIf tem2490 = 2 Then
                    sofix_str.Alignment = StringAlignment.Center
                ElseIf tem2490 = 3 Then
                    sofix_str.Alignment = StringAlignment.Near
                End If
                If tem2390 = "1" Then
                    g.DrawString(sofix, font_sofix, Brushes.Black, New RectangleF(tem2430, tem2420, tem2400, tem2410), sofix_str)
                End If
                '********************************************
                Dim tem2500, tem2510, tem2520, tem2530, tem2540, tem2550, tem2560, tem2570, tem2580, tem2590, tem2600 As String
                ' taa250 to taa260 place ToolStripLabel3's text; from this block on, the flag and
                ' alignment checks are numeric again.
                tem2500 = data_row12("taa250")
                tem2510 = data_row12("taa251")
                tem2520 = data_row12("taa252")
                tem2530 = data_row12("taa253")
                tem2540 = data_row12("taa254")
                tem2550 = data_row12("taa255")
                tem2560 = data_row12("taa256")
                tem2570 = data_row12("taa257")
                tem2580 = data_row12("taa258")
                tem2590 = data_row12("taa259")
                tem2600 = data_row12("taa260")
                Dim Font_text_ame As New Font(tem2550, tem2560, FontStyle.Bold, GraphicsUnit.Point)
                Dim text_ame_str As New StringFormat
                If tem2600 = 1 Then
                    text_ame_str.Alignment = StringAlignment.Far
                ElseIf tem2600 = 2 Then
                    text_ame_str.Alignment = StringAlignment.Center
                ElseIf tem2600 = 3 Then
                    text_ame_str.Alignment = StringAlignment.Near
                End If
                If tem2500 = 1 Then
                    g.DrawString(ToolStripLabel3.Text, Font_text_ame, Brushes.Black,
        New RectangleF(tem2540, tem2530, tem2510, tem2520), text_ame_str)
                End If
                '********************************************
                Dim tem2610, tem2620, tem2630, tem2640, tem2650, tem2660, tem2670, tem2680, tem2690, tem2700, tem2710 As String
                ' taa261 to taa271 place ToolStripComboBox3's text.
                tem2610 = data_row12("taa261")
                tem2620 = data_row12("taa262")
                tem2630 = data_row12("taa263")
                tem2640 = data_row12("taa264")
                tem2650 = data_row12("taa265")
                tem2660 = data_row12("taa266")
                tem2670 = data_row12("taa267")
                tem2680 = data_row12("taa268")
                tem2690 = data_row12("taa269")
                tem2700 = data_row12("taa270")
                tem2710 = data_row12("taa271")
                Dim Font_combobox3 As New Font(tem2660, tem2670, FontStyle.Bold, GraphicsUnit.Point)
                Dim combobox3_str As New StringFormat
                If tem2710 = 1 Then
                    combobox3_str.Alignment = StringAlignment.Far
                ElseIf tem2710 = 2 Then
                    combobox3_str.Alignment = StringAlignment.Center
                ElseIf tem2710 = 3 Then
                    combobox3_str.Alignment = StringAlignment.Near
                End If
                If tem2610 = 1 Then
                    g.DrawString(ToolStripComboBox3.Text, Font_combobox3, Brushes.Black,
        New RectangleF(tem2650, tem2640, tem2620, tem2630), combobox3_str)
                End If
                '********************************************
                Dim tem2720, tem2730, tem2740, tem2750, tem2760, tem2770, tem2780, tem2790, tem2800, tem2810, tem2820 As String
                ' taa272 to taa282 place the computed aa rather than a control's text.
                tem2720 = data_row12("taa272")
                tem2730 = data_row12("taa273")
                tem2740 = data_row12("taa274")
                tem2750 = data_row12("taa275")
                tem2760 = data_row12("taa276")
                tem2770 = data_row12("taa277")
                tem2780 = data_row12("taa278")
                tem2790 = data_row12("taa279")
                tem2800 = data_row12("taa280")
                tem2810 = data_row12("taa281")
                tem2820 = data_row12("taa282")
                Dim font_TextBox37 As New Font(tem2770, tem2780, FontStyle.Bold, GraphicsUnit.Point)
                Dim Textbox37_str As New StringFormat
                If tem2820 = 1 Then
                    Textbox37_str.Alignment = StringAlignment.Far
                ElseIf tem2820 = 2 Then
                    Textbox37_str.Alignment = StringAlignment.Center
                ElseIf tem2820 = 3 Then
                    Textbox37_str.Alignment = StringAlignment.Near
                End If
                ' Val reads the leading number of each text and returns 0 when there is none, so
                ' the sum does not throw on text input. For example, "12.5" and "3 kg" give 15.5,
                ' and an empty Label29 leaves just TextBox17's value. The Double result converts
                ' to Decimal on assignment.
                aa = Val(Label29.Text) + Val(TextBox17.Text.Trim)
                If tem2720 = 1 Then
                    ' DrawString needs a String, so aa is converted using the current culture's
                    ' number format before drawing.
                    g.DrawString(aa, font_TextBox37, Brushes.Black,
        New RectangleF(tem2760, tem2750, tem2730, tem2740), Textbox37_str)
                End If
                '********************************************
                Dim tem2830, tem2840, tem2850, tem2860, tem2870, tem2880, tem2890, tem2900 As String
                Dim tem2910, tem2920, tem2930, tem2940 As String
                ' This block has twelve fields because taa284 holds the text to print. taa283 is
                ' the flag, taa285 the width, taa286 the height, taa287 the Y, taa288 the X,
                ' taa289 the font, taa290 the size and taa294 the alignment code.
                tem2830 = data_row12("taa283")
                tem2840 = data_row12("taa284")
                tem2850 = data_row12("taa285")
                tem2860 = data_row12("taa286")
                tem2870 = data_row12("taa287")
                tem2880 = data_row12("taa288")
                tem2890 = data_row12("taa289")
                tem2900 = data_row12("taa290")
                tem2910 = data_row12("taa291")
                tem2920 = data_row12("taa292")
                tem2930 = data_row12("taa293")
                tem2940 = data_row12("taa294")
                Dim Font_TextBox32 As New Font(tem2890, tem2900, FontStyle.Bold, GraphicsUnit.Point)
                Dim TextBox32_str As New StringFormat
                If tem2940 = 1 Then
                    TextBox32_str.Alignment = StringAlignment.Far
                ElseIf tem2940 = 2 Then
                    TextBox32_str.Alignment = StringAlignment.Center
                ElseIf tem2940 = 3 Then
                    TextBox32_str.Alignment = StringAlignment.Near
                End If
                If tem2830 = 1 Then
                    g.DrawString(tem2840, Font_TextBox32, Brushes.Black,
        New RectangleF(tem2880, tem2870, tem2850, tem2860), TextBox32_str)
                End If
                '********************************************
                Dim tem2950, tem2960, tem2970, tem2980, tem2990, tem3000, tem3010, tem3020 As String
                Dim tem3030, tem3040, tem3050, tem3060 As String
                ' taa295 to taa306 follow the same twelve-field pattern and print the text stored
                ' in taa296.
                tem2950 = data_row12("taa295")
                tem2960 = data_row12("taa296")
                tem2970 = data_row12("taa297")
                tem2980 = data_row12("taa298")
                tem2990 = data_row12("taa299")
                tem3000 = data_row12("taa300")
                tem3010 = data_row12("taa301")
                tem3020 = data_row12("taa302")
                tem3030 = data_row12("taa303")
                tem3040 = data_row12("taa304")
                tem3050 = data_row12("taa305")
                tem3060 = data_row12("taa306")
                Dim font_textbox122 As New Font(tem3010, tem3020, FontStyle.Bold, GraphicsUnit.Point)
                Dim textbox122_str As New StringFormat
                If tem3060 = 1 Then
                    textbox122_str.Alignment = StringAlignment.Far
                ElseIf tem3060 = 2 Then
                    textbox122_str.Alignment = StringAlignment.Center
                ElseIf tem3060 = 3 Then
                    textbox122_str.Alignment = StringAlignment.Near
                End If
                If tem2950 = 1 Then
                    g.DrawString(tem2960, font_textbox122, Brushes.Black, New RectangleF(tem3000, tem2990, tem2970, tem2980), textbox122_str)
                End If
                '********************************************
                Dim tem3070, tem3080, tem3090, tem3100, tem3110, tem3120, tem3130, tem3140 As String
                Dim tem3150, tem3160, tem3170, tem3180 As String
                ' taa307 to taa318 print the text stored in taa308 in the same way.
                tem3070 = data_row12("taa307")
                tem3080 = data_row12("taa308")
                tem3090 = data_row12("taa309")
                tem3100 = data_row12("taa310")
                tem3110 = data_row12("taa311")
                tem3120 = data_row12("taa312")
                tem3130 = data_row12("taa313")
                tem3140 = data_row12("taa314")
                tem3150 = data_row12("taa315")
                tem3160 = data_row12("taa316")
                tem3170 = data_row12("taa317")
                tem3180 = data_row12("taa318")
                Dim font_textbox108 As New Font(tem3130, tem3140, FontStyle.Bold, GraphicsUnit.Point)
                Dim textbox108_str As New StringFormat
                If tem3180 = 1 Then
                    textbox108_str.Alignment = StringAlignment.Far
                ElseIf tem3180 = 2 Then
                    textbox108_str.Alignment = StringAlignment.Center
                ElseIf tem3180 = 3 Then
                    textbox108_str.Alignment = StringAlignment.Near
                End If
                If tem3070 = 1 Then
                    g.DrawString(tem3080, font_textbox108, Brushes.Black, New RectangleF(tem3120, tem3110, tem3090, tem3100), textbox108_str)
                End If
                '********************************************

            End If
        Catch ex As Exception
            ' Any failure not caught inside stops drawing the rest of this page and shows the
            ' exception message. Causes include bad layout values, a null cell or a font size of
            ' zero. If the failure comes after the pagination step has set HasMorePages to True,
            ' the next page is still requested.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2679")
        End Try
    End Sub

#End Region
End Class
