' Prints an invoice through PrintDocument1, drawing each field with GDI+ at a position, font and
' alignment taken from one drarador014 layout row. The row is chosen by temp1, snnb3 and a fixed
' label. On every PrintPage call the handler fetches that row again and draws eight header fields,
' using form controls, the template and computed date, time and bill number text. It then draws a
' block of DataGridView1 rows, followed by up to thirteen footer fields built from labels, text
' boxes and template text. The form-level from_row and to_row carry the row range from one call to
' the next, so one job's calls depend on the order of the pages.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one printed page per call. The row range it prints is kept in class fields
    ''' (from_row, to_row), so each call picks up where the last one stopped. The whole layout comes
    ''' from one drarador014 template row: every field has a show flag, a rectangle, a font and an
    ''' alignment code.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Everything below runs inside one Try. Text drawn before a failure stays on the page and
        ' every field after it is skipped. A bad value in a late template column therefore gives a
        ' page that has its header and item rows but no footer, or only part of one.
        Try
            ' k is the grid column index used by the inner For loop further down. It is declared
            ' here at method level, and that loop reuses it without declaring its own.
            Dim k As Integer
            Dim printFont As New Font("Arial", "12", FontStyle.Bold, GraphicsUnit.Point)
            Dim strFormat As New StringFormat(0, 1)
            ' Runs at the start of every page, before the template is read and before
            ' DataGridView1 is read for the item rows.
            Call lap_datagridveiw1()
            Dim son As String
            Dim fono As Single
            Dim sonn As Decimal
            ' som receives the Double returned by the two Val calls and is narrowed to Decimal
            ' when assigned. Option Strict Off allows this without an explicit conversion. The
            ' same setting allows the String-to-number comparisons and String-to-Single arguments
            ' used all through this handler.
            Dim som As Decimal
            ' dos is the text drawn in the words field. It is TextBox17's value passed through
            ' Get_String_A, then a space, then ComboBox3's text.
            Dim dos As String = Get_String_A(TextBox17.Text)
            ' Example: if Get_String_A returns W and ComboBox3 shows C, dos becomes "W C". If
            ' ComboBox3 is empty, dos still ends in one trailing space, which has no visible
            ' effect when drawn.
            dos = dos & " " & ComboBox3.Text

            ' Gee is a second name for e.Graphics. Header and footer fields are drawn through Gee
            ' and item rows through e.Graphics, but both draw on the same surface with the same
            ' page unit and transform.
            Dim Gee As Graphics = e.Graphics
            Dim right As New StringFormat
            right.FormatFlags = StringFormatFlags.DirectionRightToLeft
            Dim center As New StringFormat
            center.Alignment = StringAlignment.Center
            Dim left As New StringFormat
            left.Alignment = StringAlignment.Far
            ' Gee and e.Graphics are the same object, so both lines set the same unit. From here
            ' on, every left, top, width and height taken from the template is in millimetres.
            ' Fonts are built with GraphicsUnit.Point, so font sizes stay in points whatever the
            ' page unit.
            Gee.PageUnit = GraphicsUnit.Millimeter
            e.Graphics.PageUnit = GraphicsUnit.Millimeter

            ' This literal must match the stored taa02 value exactly, or no template row is found.
            Dim nameb As String = "فاتورة"
            ' mj2 is used only in the temp1 = "d" branch, where it becomes the key matched against
            ' taa164.
            Dim mj2 As Integer = 1
            ' In a .NET custom format the "/" is replaced by the current culture's date separator,
            ' so the printed separator can differ between machines.
            Dim sdas As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' "hh" is the 12-hour clock and "tt" is the AM/PM designator. In cultures that have no
            ' designator, "tt" prints nothing.
            Dim sdas1 As String = Format(DateTimePicker2.Value, "hh:mm tt")

            ' When temp1 is "d", the template is chosen by taa164 = 1. Otherwise it is chosen by
            ' taa04 = temp1. Both paths also filter on taa02 and taa05.
            If temp1 = "d" Then
                ' Both queries use SELECT *, so the row carries every taa column the handler later
                ' reads by name. If the result has no column with a given name, the Item call that
                ' names it throws, and drawing stops at that field.
                strsql12 = "select * from drarador014 where taa164 = @taa164 and taa02= @taa02 and taa05= @taa05"
                ' A new adapter and DataSet are built on every PrintPage call, so the template row
                ' is fetched again for each page of a multi-page job. A template change saved
                ' between two pages therefore shows up on the later pages of the same print.
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' The key is sent as the string "1". AddWithValue types the parameter from that
                ' string, not from the column type.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", CStr(mj2))
                ' nameb limits the lookup to rows whose taa02 holds exactly that text. Together
                ' with taa05 and either taa164 or taa04, it picks the template.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", nameb)
                ' A null snnb3 is sent as an empty string, because a NULL parameter would make
                ' "taa05 = @taa05" match no row.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                ' A fresh DataSet on each call keeps rows from an earlier page's query out of this
                ' one, so Tables(0) holds only this call's result.
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' kk12 is the index of the last matching row. With several matches the last one
                ' wins. With none it is -1.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                strsql12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05"
                ' In this branch temp1 itself is the key, matched against taa04 and combined with
                ' the same taa02 label and taa05 filter as the other branch.
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' A null temp1 is sent as an empty string for the same reason as snnb3.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", If(temp1, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", nameb)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If
            ' If no template matched, nothing is drawn. HasMorePages stays False, so the job ends
            ' after this blank page.
            If kk12 >= 0 Then
                ' data_row12, data_set12, data_adapter12, strsql12 and kk12 are not declared in
                ' this handler. They keep their values between calls and are overwritten here
                ' before any template column is read.
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' Each Item value is assigned to a String. A DBNull in any template column read
                ' below throws, which ends the page through the Catch. Every column that is read
                ' must therefore hold a value.
                Dim bsa As String = data_row12.Item("taa06")
                ' bsa1 (taa07) is the only header text taken from the template itself. The seven
                ' other header fields get their text from form controls or from values computed at
                ' the top of this handler.
                Dim bsa1 As String = data_row12.Item("taa07")
                Dim bsa2 As String = data_row12.Item("taa08")
                Dim bsa3 As String = data_row12.Item("taa09")
                ' bsa4 (taa10) is the top and bsa5 (taa11) the left of the first header field,
                ' both in millimetres from the Graphics origin. Unlike Val, this implicit
                ' conversion follows the current culture's number format, so a decimal value must
                ' use that culture's decimal separator.
                Dim bsa4 As String = data_row12.Item("taa10")
                Dim bsa5 As String = data_row12.Item("taa11")
                Dim bsa6 As String = data_row12.Item("taa12")
                Dim bsa7 As String = data_row12.Item("taa13")
                Dim bsa8 As String = data_row12.Item("taa14")
                Dim bsa9 As String = data_row12.Item("taa15")
                Dim bsa10 As String = data_row12.Item("taa16")
                ' bsa11 (taa17) holds the alignment code for the first header field. It uses the
                ' header and footer mapping, not the item column mapping.
                Dim bsa11 As String = data_row12.Item("taa17")
                ' The font size arrives as text and is converted to a number when the Font is
                ' built. Non-numeric text throws. If the named family is not installed, the Font
                ' constructor falls back to a default family and does not fail.
                Dim fontbsa12 As New Font(bsa6, bsa7, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatbsa12 As New StringFormat
                ' The alignment code is stored as text and compared with a number, so it is
                ' converted first. Text that is not a number throws. For header and footer fields,
                ' 1 = Far, 2 = Center and 3 = Near. Any other code keeps the default Near. No
                ' right-to-left flag is set, so Far is the right edge of the rectangle.
                If bsa11 = 1 Then
                    ' Each wrapped line is aligned on its own, so with code 1 every line of a
                    ' multi-line value ends at the rectangle's right edge. Text longer than the
                    ' width wraps, and lines below the rectangle's height are clipped.
                    formatbsa12.Alignment = StringAlignment.Far
                ElseIf bsa11 = 2 Then
                    ' Example: a box with left 20 and width 60 centres its text around 50 mm
                    ' across the page.
                    formatbsa12.Alignment = StringAlignment.Center
                ElseIf bsa11 = 3 Then
                    formatbsa12.Alignment = StringAlignment.Near
                End If
                ' A field is drawn only when its show column converts to 1.
                If bsa = 1 Then
                    ' The columns are stored as show, text, width, height, top, left, while
                    ' RectangleF takes left, top, width, height. That is why the arguments appear
                    ' in a different order from the reads above. This first field takes its text
                    ' from the template itself (taa07).
                    Gee.DrawString(bsa1, fontbsa12, Brushes.Black, New RectangleF(bsa5, bsa4, bsa2, bsa3), formatbsa12)
                End If

                ' Each following header and footer field uses a run of consecutive columns: show,
                ' width, height, top, left, font name, font size, three more, then alignment. They
                ' reach RectangleF in the same reordered way as above.
                Dim billShow As String = data_row12.Item("taa18")
                ' The bill number block lines up as taa18 show, taa19 width, taa20 height, taa21
                ' top, taa22 left, taa23 font name, taa24 font size and taa28 alignment. Each
                ' later 11-column header or footer block follows the same pattern, shifted by 11.
                ' Example: box2 begins at taa29 and box3 at taa40.
                Dim billWidth As String = data_row12.Item("taa19")
                Dim billHeight As String = data_row12.Item("taa20")
                Dim billTop As String = data_row12.Item("taa21")
                Dim billLeft As String = data_row12.Item("taa22")
                Dim billFontName As String = data_row12.Item("taa23")
                Dim billFontSize As String = data_row12.Item("taa24")
                Dim billUnused1 As String = data_row12.Item("taa25")
                Dim billUnused2 As String = data_row12.Item("taa26")
                Dim billUnused3 As String = data_row12.Item("taa27")
                Dim billAlign As String = data_row12.Item("taa28")
                ' Each field builds its own Font, so the bill number can use a different family
                ' and size from its neighbours. The style is bold for every Font built in this
                ' handler, whatever the template says.
                Dim fontBill As New Font(billFontName, billFontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatBill As New StringFormat
                ' This 1/2/3 mapping is written out again in every header and footer block.
                ' Changing what a code means requires editing each block separately.
                If billAlign = 1 Then
                    formatBill.Alignment = StringAlignment.Far
                ElseIf billAlign = 2 Then
                    formatBill.Alignment = StringAlignment.Center
                ElseIf billAlign = 3 Then
                    formatBill.Alignment = StringAlignment.Near
                End If
                ' Every show flag is compared as a number. "1" prints the field, "0" or any other
                ' number hides it, and an empty or non-numeric value throws and ends the page at
                ' this field. Example: a stored "1.0" also equals 1 and prints.
                If billShow = 1 Then
                    ' The bill number is drawn from now_number_bill, converted with CStr.
                    Gee.DrawString(CStr(now_number_bill), fontBill, Brushes.Black, New RectangleF(billLeft, billTop, billWidth, billHeight), formatBill)
                End If

                Dim box2Show As String = data_row12.Item("taa29")
                Dim box2Width As String = data_row12.Item("taa30")
                Dim box2Height As String = data_row12.Item("taa31")
                Dim box2Top As String = data_row12.Item("taa32")
                Dim box2Left As String = data_row12.Item("taa33")
                Dim box2FontName As String = data_row12.Item("taa34")
                Dim box2FontSize As String = data_row12.Item("taa35")
                Dim box2Unused1 As String = data_row12.Item("taa36")
                Dim box2Unused2 As String = data_row12.Item("taa37")
                Dim box2Unused3 As String = data_row12.Item("taa38")
                Dim box2Align As String = data_row12.Item("taa39")
                Dim fontBox2 As New Font(box2FontName, box2FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatBox2 As New StringFormat
                If box2Align = 1 Then
                    formatBox2.Alignment = StringAlignment.Far
                ElseIf box2Align = 2 Then
                    formatBox2.Alignment = StringAlignment.Center
                ElseIf box2Align = 3 Then
                    formatBox2.Alignment = StringAlignment.Near
                End If
                If box2Show = 1 Then
                    ' TextBox2's text is trimmed before drawing, so leading or trailing spaces
                    ' typed into the box do not shift the text inside its rectangle.
                    Gee.DrawString(TextBox2.Text.Trim, fontBox2, Brushes.Black, New RectangleF(box2Left, box2Top, box2Width, box2Height), formatBox2)
                End If

                ' TextBox3's trimmed text is placed by taa40 to taa50. It follows the same show,
                ' width, height, top, left, font name, font size and alignment order as the bill
                ' number block.
                Dim box3Show As String = data_row12.Item("taa40")
                Dim box3Width As String = data_row12.Item("taa41")
                Dim box3Height As String = data_row12.Item("taa42")
                Dim box3Top As String = data_row12.Item("taa43")
                Dim box3Left As String = data_row12.Item("taa44")
                Dim box3FontName As String = data_row12.Item("taa45")
                Dim box3FontSize As String = data_row12.Item("taa46")
                Dim box3Unused1 As String = data_row12.Item("taa47")
                Dim box3Unused2 As String = data_row12.Item("taa48")
                Dim box3Unused3 As String = data_row12.Item("taa49")
                Dim box3Align As String = data_row12.Item("taa50")
                Dim fontBox3 As New Font(box3FontName, box3FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatBox3 As New StringFormat
                If box3Align = 1 Then
                    formatBox3.Alignment = StringAlignment.Far
                ElseIf box3Align = 2 Then
                    formatBox3.Alignment = StringAlignment.Center
                ElseIf box3Align = 3 Then
                    formatBox3.Alignment = StringAlignment.Near
                End If
                If box3Show = 1 Then
                    Gee.DrawString(TextBox3.Text.Trim, fontBox3, Brushes.Black, New RectangleF(box3Left, box3Top, box3Width, box3Height), formatBox3)
                End If

                Dim lbl48Show As String = data_row12.Item("taa51")
                Dim lbl48Width As String = data_row12.Item("taa52")
                Dim lbl48Height As String = data_row12.Item("taa53")
                Dim lbl48Top As String = data_row12.Item("taa54")
                Dim lbl48Left As String = data_row12.Item("taa55")
                Dim lbl48FontName As String = data_row12.Item("taa56")
                Dim lbl48FontSize As String = data_row12.Item("taa57")
                Dim lbl48Unused1 As String = data_row12.Item("taa58")
                Dim lbl48Unused2 As String = data_row12.Item("taa59")
                Dim lbl48Unused3 As String = data_row12.Item("taa60")
                Dim lbl48Align As String = data_row12.Item("taa61")
                Dim fontLbl48 As New Font(lbl48FontName, lbl48FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatLbl48 As New StringFormat
                If lbl48Align = 1 Then
                    formatLbl48.Alignment = StringAlignment.Far
                ElseIf lbl48Align = 2 Then
                    formatLbl48.Alignment = StringAlignment.Center
                ElseIf lbl48Align = 3 Then
                    formatLbl48.Alignment = StringAlignment.Near
                End If
                If lbl48Show = 1 Then
                    ' Label48's text is drawn exactly as the label holds it, with no Trim, so any
                    ' padding in the label shows on paper.
                    Gee.DrawString(Label48.Text, fontLbl48, Brushes.Black, New RectangleF(lbl48Left, lbl48Top, lbl48Width, lbl48Height), formatLbl48)
                End If

                Dim cmb1Show As String = data_row12.Item("taa62")
                Dim cmb1Width As String = data_row12.Item("taa63")
                Dim cmb1Height As String = data_row12.Item("taa64")
                Dim cmb1Top As String = data_row12.Item("taa65")
                Dim cmb1Left As String = data_row12.Item("taa66")
                Dim cmb1FontName As String = data_row12.Item("taa67")
                Dim cmb1FontSize As String = data_row12.Item("taa68")
                Dim cmb1Unused1 As String = data_row12.Item("taa69")
                Dim cmb1Unused2 As String = data_row12.Item("taa70")
                Dim cmb1Unused3 As String = data_row12.Item("taa71")
                Dim cmb1Align As String = data_row12.Item("taa72")
                Dim fontCmb1 As New Font(cmb1FontName, cmb1FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCmb1 As New StringFormat
                If cmb1Align = 1 Then
                    formatCmb1.Alignment = StringAlignment.Far
                ElseIf cmb1Align = 2 Then
                    formatCmb1.Alignment = StringAlignment.Center
                ElseIf cmb1Align = 3 Then
                    formatCmb1.Alignment = StringAlignment.Near
                End If
                If cmb1Show = 1 Then
                    ' ComboBox1.Text is the text the combo box currently shows. For an editable
                    ' box this can be typed text rather than a list item, and whatever it shows
                    ' when the page is printed is what prints.
                    Gee.DrawString(ComboBox1.Text, fontCmb1, Brushes.Black, New RectangleF(cmb1Left, cmb1Top, cmb1Width, cmb1Height), formatCmb1)
                End If

                Dim dateShow As String = data_row12.Item("taa73")
                Dim dateWidth As String = data_row12.Item("taa74")
                Dim dateHeight As String = data_row12.Item("taa75")
                Dim dateTop As String = data_row12.Item("taa76")
                Dim dateLeft As String = data_row12.Item("taa77")
                Dim dateFontName As String = data_row12.Item("taa78")
                Dim dateFontSize As String = data_row12.Item("taa79")
                Dim dateUnused1 As String = data_row12.Item("taa80")
                Dim dateUnused2 As String = data_row12.Item("taa81")
                Dim dateUnused3 As String = data_row12.Item("taa82")
                Dim dateAlign As String = data_row12.Item("taa83")
                Dim fontDate As New Font(dateFontName, dateFontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatDate As New StringFormat
                If dateAlign = 1 Then
                    formatDate.Alignment = StringAlignment.Far
                ElseIf dateAlign = 2 Then
                    formatDate.Alignment = StringAlignment.Center
                ElseIf dateAlign = 3 Then
                    formatDate.Alignment = StringAlignment.Near
                End If
                If dateShow = 1 Then
                    ' sdas is rebuilt from DateTimePicker1 at the start of each page, so every
                    ' page of a job shows the same date unless the picker changes while the job is
                    ' running.
                    Gee.DrawString(sdas, fontDate, Brushes.Black, New RectangleF(dateLeft, dateTop, dateWidth, dateHeight), formatDate)
                End If

                Dim timeShow As String = data_row12.Item("taa84")
                Dim timeWidth As String = data_row12.Item("taa85")
                Dim timeHeight As String = data_row12.Item("taa86")
                Dim timeTop As String = data_row12.Item("taa87")
                Dim timeLeft As String = data_row12.Item("taa88")
                Dim timeFontName As String = data_row12.Item("taa89")
                Dim timeFontSize As String = data_row12.Item("taa90")
                Dim timeUnused1 As String = data_row12.Item("taa91")
                Dim timeUnused2 As String = data_row12.Item("taa92")
                Dim timeUnused3 As String = data_row12.Item("taa93")
                Dim timeAlign As String = data_row12.Item("taa94")
                Dim fontTime As New Font(timeFontName, timeFontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatTime As New StringFormat
                If timeAlign = 1 Then
                    formatTime.Alignment = StringAlignment.Far
                ElseIf timeAlign = 2 Then
                    formatTime.Alignment = StringAlignment.Center
                ElseIf timeAlign = 3 Then
                    formatTime.Alignment = StringAlignment.Near
                End If
                If timeShow = 1 Then
                    ' Example: a picker time of 14:05 prints as 02:05 followed by the culture's
                    ' afternoon designator, so the hour alone does not tell morning from afternoon
                    ' if the designator is empty.
                    Gee.DrawString(sdas1, fontTime, Brushes.Black, New RectangleF(timeLeft, timeTop, timeWidth, timeHeight), formatTime)
                End If

                ' The column-0 block also carries taa97 (the height of every item row) and taa98
                ' (the top of the first item row). The other item columns store only show, width,
                ' left, font, size and alignment, and take their top and height from these two
                ' values.
                Dim col0Show As String = data_row12.Item("taa95")
                ' taa96 and taa99 are the width and left of grid column 0 only. taa97 and taa98
                ' are shared by every item column, so changing taa97 changes the spacing of all
                ' rows in every column at once.
                Dim col0Width As String = data_row12.Item("taa96")
                Dim rowHeightText As String = data_row12.Item("taa97")
                Dim rowTopText As String = data_row12.Item("taa98")
                Dim col0Left As String = data_row12.Item("taa99")
                Dim col0FontName As String = data_row12.Item("taa100")
                Dim col0FontSize As String = data_row12.Item("taa101")
                Dim col0Unused1 As String = data_row12.Item("taa102")
                Dim col0Unused2 As String = data_row12.Item("taa103")
                Dim col0Unused3 As String = data_row12.Item("taa104")
                Dim col0Align As String = data_row12.Item("taa105")
                Dim fontCol0 As New Font(col0FontName, col0FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol0 As New StringFormat(0, 1)
                ' In item columns, codes 1 and 3 both map to Far. Only 2 gives Center.
                ' LineAlignment Near puts the text at the top of the row cell. Any other code
                ' leaves both at their defaults.
                If col0Align = 1 Then
                    ' With code 1 or 3 the cell text is right-aligned within the column width and
                    ' held at the top of the row. Every row gets the same fixed height, so text
                    ' that wraps to more lines than the row can hold is clipped, not pushed into
                    ' the next row.
                    formatCol0.Alignment = StringAlignment.Far
                    formatCol0.LineAlignment = StringAlignment.Near
                ElseIf col0Align = 2 Then
                    ' Example: a column with left "100" and width "30" gives a cell from 96 to 126
                    ' mm after the 4 mm offset, so centred text sits around 111 mm across.
                    formatCol0.Alignment = StringAlignment.Center
                    formatCol0.LineAlignment = StringAlignment.Near
                ElseIf col0Align = 3 Then
                    formatCol0.Alignment = StringAlignment.Far
                    formatCol0.LineAlignment = StringAlignment.Near
                End If

                ' This slot's layout is used for grid column 1 and for grid column 2. Which of the
                ' two is drawn depends on bas136 and close_lan.
                Dim col1Show As String = data_row12.Item("taa106")
                Dim col1Width As String = data_row12.Item("taa107")
                Dim col1Left As String = data_row12.Item("taa108")
                Dim col1FontName As String = data_row12.Item("taa109")
                Dim col1FontSize As String = data_row12.Item("taa110")
                Dim col1Unused1 As String = data_row12.Item("taa111")
                Dim col1Unused2 As String = data_row12.Item("taa112")
                Dim col1Unused3 As String = data_row12.Item("taa113")
                Dim col1Align As String = data_row12.Item("taa114")
                Dim fontCol1 As New Font(col1FontName, col1FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol1 As New StringFormat(0, 1)
                If col1Align = 1 Then
                    formatCol1.Alignment = StringAlignment.Far
                    formatCol1.LineAlignment = StringAlignment.Near
                ElseIf col1Align = 2 Then
                    formatCol1.Alignment = StringAlignment.Center
                    formatCol1.LineAlignment = StringAlignment.Near
                ElseIf col1Align = 3 Then
                    formatCol1.Alignment = StringAlignment.Far
                    formatCol1.LineAlignment = StringAlignment.Near
                End If

                ' Grid column 3 uses taa115 to taa123. Item blocks are 9 columns wide because
                ' their top and height come from the column-0 block, so each item block starts 9
                ' columns after the previous one: taa106, then taa115, then taa124.
                Dim col3Show As String = data_row12.Item("taa115")
                Dim col3Width As String = data_row12.Item("taa116")
                Dim col3Left As String = data_row12.Item("taa117")
                Dim col3FontName As String = data_row12.Item("taa118")
                Dim col3FontSize As String = data_row12.Item("taa119")
                Dim col3Unused1 As String = data_row12.Item("taa120")
                Dim col3Unused2 As String = data_row12.Item("taa121")
                Dim col3Unused3 As String = data_row12.Item("taa122")
                Dim col3Align As String = data_row12.Item("taa123")
                Dim fontCol3 As New Font(col3FontName, col3FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol3 As New StringFormat(0, 1)
                If col3Align = 1 Then
                    formatCol3.Alignment = StringAlignment.Far
                    formatCol3.LineAlignment = StringAlignment.Near
                ElseIf col3Align = 2 Then
                    formatCol3.Alignment = StringAlignment.Center
                    formatCol3.LineAlignment = StringAlignment.Near
                ElseIf col3Align = 3 Then
                    formatCol3.Alignment = StringAlignment.Far
                    formatCol3.LineAlignment = StringAlignment.Near
                End If

                Dim col4Show As String = data_row12.Item("taa124")
                Dim col4Width As String = data_row12.Item("taa125")
                Dim col4Left As String = data_row12.Item("taa126")
                Dim col4FontName As String = data_row12.Item("taa127")
                Dim col4FontSize As String = data_row12.Item("taa128")
                Dim col4Unused1 As String = data_row12.Item("taa129")
                Dim col4Unused2 As String = data_row12.Item("taa130")
                Dim col4Unused3 As String = data_row12.Item("taa131")
                Dim col4Align As String = data_row12.Item("taa132")
                Dim fontCol4 As New Font(col4FontName, col4FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol4 As New StringFormat(0, 1)
                If col4Align = 1 Then
                    formatCol4.Alignment = StringAlignment.Far
                    formatCol4.LineAlignment = StringAlignment.Near
                ElseIf col4Align = 2 Then
                    formatCol4.Alignment = StringAlignment.Center
                    formatCol4.LineAlignment = StringAlignment.Near
                ElseIf col4Align = 3 Then
                    formatCol4.Alignment = StringAlignment.Far
                    formatCol4.LineAlignment = StringAlignment.Near
                End If

                ' Column 5's settings come from taa353 to taa361, a range that lies after the paid
                ' and remaining blocks. The template columns are not in column order.
                Dim col5Show As String = data_row12.Item("taa353")
                Dim col5Width As String = data_row12.Item("taa354")
                Dim col5Left As String = data_row12.Item("taa355")
                Dim col5FontName As String = data_row12.Item("taa356")
                Dim col5FontSize As String = data_row12.Item("taa357")
                Dim col5Unused1 As String = data_row12.Item("taa358")
                Dim col5Unused2 As String = data_row12.Item("taa359")
                Dim col5Unused3 As String = data_row12.Item("taa360")
                Dim col5Align As String = data_row12.Item("taa361")
                Dim fontCol5 As New Font(col5FontName, col5FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol5 As New StringFormat(0, 1)
                If col5Align = 1 Then
                    formatCol5.Alignment = StringAlignment.Far
                    formatCol5.LineAlignment = StringAlignment.Near
                ElseIf col5Align = 2 Then
                    formatCol5.Alignment = StringAlignment.Center
                    formatCol5.LineAlignment = StringAlignment.Near
                ElseIf col5Align = 3 Then
                    formatCol5.Alignment = StringAlignment.Far
                    formatCol5.LineAlignment = StringAlignment.Near
                End If

                Dim col6Show As String = data_row12.Item("taa362")
                Dim col6Width As String = data_row12.Item("taa363")
                Dim col6Left As String = data_row12.Item("taa364")
                Dim col6FontName As String = data_row12.Item("taa365")
                Dim col6FontSize As String = data_row12.Item("taa366")
                Dim col6Unused1 As String = data_row12.Item("taa367")
                Dim col6Unused2 As String = data_row12.Item("taa368")
                Dim col6Unused3 As String = data_row12.Item("taa369")
                Dim col6Align As String = data_row12.Item("taa370")
                Dim fontCol6 As New Font(col6FontName, col6FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol6 As New StringFormat(0, 1)
                If col6Align = 1 Then
                    formatCol6.Alignment = StringAlignment.Far
                    formatCol6.LineAlignment = StringAlignment.Near
                ElseIf col6Align = 2 Then
                    formatCol6.Alignment = StringAlignment.Center
                    formatCol6.LineAlignment = StringAlignment.Near
                ElseIf col6Align = 3 Then
                    formatCol6.Alignment = StringAlignment.Far
                    formatCol6.LineAlignment = StringAlignment.Near
                End If

                Dim col7Show As String = data_row12.Item("taa371")
                Dim col7Width As String = data_row12.Item("taa372")
                Dim col7Left As String = data_row12.Item("taa373")
                Dim col7FontName As String = data_row12.Item("taa374")
                Dim col7FontSize As String = data_row12.Item("taa375")
                Dim col7Unused1 As String = data_row12.Item("taa376")
                Dim col7Unused2 As String = data_row12.Item("taa377")
                Dim col7Unused3 As String = data_row12.Item("taa378")
                Dim col7Align As String = data_row12.Item("taa379")
                Dim fontCol7 As New Font(col7FontName, col7FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol7 As New StringFormat(0, 1)
                If col7Align = 1 Then
                    formatCol7.Alignment = StringAlignment.Far
                    formatCol7.LineAlignment = StringAlignment.Near
                ElseIf col7Align = 2 Then
                    formatCol7.Alignment = StringAlignment.Center
                    formatCol7.LineAlignment = StringAlignment.Near
                ElseIf col7Align = 3 Then
                    formatCol7.Alignment = StringAlignment.Far
                    formatCol7.LineAlignment = StringAlignment.Near
                End If

                ' Grid column 8's block starts at taa133, right after column 4's block ends at
                ' taa132, because the blocks for columns 5 to 7 sit in the later taa353 range.
                Dim col8Show As String = data_row12.Item("taa133")
                Dim col8Width As String = data_row12.Item("taa134")
                Dim col8Left As String = data_row12.Item("taa135")
                Dim col8FontName As String = data_row12.Item("taa136")
                Dim col8FontSize As String = data_row12.Item("taa137")
                Dim col8Unused1 As String = data_row12.Item("taa138")
                Dim col8Unused2 As String = data_row12.Item("taa139")
                Dim col8Unused3 As String = data_row12.Item("taa140")
                Dim col8Align As String = data_row12.Item("taa141")
                Dim fontCol8 As New Font(col8FontName, col8FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol8 As New StringFormat(0, 1)
                If col8Align = 1 Then
                    formatCol8.Alignment = StringAlignment.Far
                    formatCol8.LineAlignment = StringAlignment.Near
                ElseIf col8Align = 2 Then
                    formatCol8.Alignment = StringAlignment.Center
                    formatCol8.LineAlignment = StringAlignment.Near
                ElseIf col8Align = 3 Then
                    formatCol8.Alignment = StringAlignment.Far
                    formatCol8.LineAlignment = StringAlignment.Near
                End If

                Dim col9Show As String = data_row12.Item("taa142")
                Dim col9Width As String = data_row12.Item("taa143")
                Dim col9Left As String = data_row12.Item("taa144")
                Dim col9FontName As String = data_row12.Item("taa145")
                Dim col9FontSize As String = data_row12.Item("taa146")
                Dim col9Unused1 As String = data_row12.Item("taa147")
                Dim col9Unused2 As String = data_row12.Item("taa148")
                Dim col9Unused3 As String = data_row12.Item("taa149")
                Dim col9Align As String = data_row12.Item("taa150")
                Dim fontCol9 As New Font(col9FontName, col9FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol9 As New StringFormat(0, 1)
                If col9Align = 1 Then
                    formatCol9.Alignment = StringAlignment.Far
                    formatCol9.LineAlignment = StringAlignment.Near
                ElseIf col9Align = 2 Then
                    formatCol9.Alignment = StringAlignment.Center
                    formatCol9.LineAlignment = StringAlignment.Near
                ElseIf col9Align = 3 Then
                    formatCol9.Alignment = StringAlignment.Far
                    formatCol9.LineAlignment = StringAlignment.Near
                End If

                ' This slot's layout is used for grid columns 10 and 11, chosen the same way as
                ' columns 1 and 2.
                Dim col10Show As String = data_row12.Item("taa151")
                Dim col10Width As String = data_row12.Item("taa152")
                Dim col10Left As String = data_row12.Item("taa153")
                Dim col10FontName As String = data_row12.Item("taa154")
                Dim col10FontSize As String = data_row12.Item("taa155")
                Dim col10Unused1 As String = data_row12.Item("taa156")
                Dim col10Unused2 As String = data_row12.Item("taa157")
                Dim col10Unused3 As String = data_row12.Item("taa158")
                Dim col10Align As String = data_row12.Item("taa159")
                Dim fontCol10 As New Font(col10FontName, col10FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol10 As New StringFormat(0, 1)
                If col10Align = 1 Then
                    formatCol10.Alignment = StringAlignment.Far
                    formatCol10.LineAlignment = StringAlignment.Near
                ElseIf col10Align = 2 Then
                    formatCol10.Alignment = StringAlignment.Center
                    formatCol10.LineAlignment = StringAlignment.Near
                ElseIf col10Align = 3 Then
                    formatCol10.Alignment = StringAlignment.Far
                    formatCol10.LineAlignment = StringAlignment.Near
                End If

                ' This block is ten columns wide, taa160 to taa169, because taa164 falls in its
                ' middle. The next block, for column 13, starts at taa170.
                Dim col12Show As String = data_row12.Item("taa160")
                Dim col12Width As String = data_row12.Item("taa161")
                Dim col12Left As String = data_row12.Item("taa162")
                Dim col12FontName As String = data_row12.Item("taa163")
                ' The font size is read from taa165, skipping taa164. taa164 is the template key
                ' used by the "d" query above.
                Dim col12FontSize As String = data_row12.Item("taa165")
                Dim col12Unused1 As String = data_row12.Item("taa166")
                Dim col12Unused2 As String = data_row12.Item("taa167")
                Dim col12Unused3 As String = data_row12.Item("taa168")
                Dim col12Align As String = data_row12.Item("taa169")
                Dim fontCol12 As New Font(col12FontName, col12FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol12 As New StringFormat(0, 1)
                If col12Align = 1 Then
                    formatCol12.Alignment = StringAlignment.Far
                    formatCol12.LineAlignment = StringAlignment.Near
                ElseIf col12Align = 2 Then
                    formatCol12.Alignment = StringAlignment.Center
                    formatCol12.LineAlignment = StringAlignment.Near
                ElseIf col12Align = 3 Then
                    formatCol12.Alignment = StringAlignment.Far
                    formatCol12.LineAlignment = StringAlignment.Near
                End If

                Dim col13Show As String = data_row12.Item("taa170")
                Dim col13Width As String = data_row12.Item("taa171")
                Dim col13Left As String = data_row12.Item("taa172")
                Dim col13FontName As String = data_row12.Item("taa173")
                Dim col13FontSize As String = data_row12.Item("taa174")
                Dim col13Unused1 As String = data_row12.Item("taa175")
                Dim col13Unused2 As String = data_row12.Item("taa176")
                Dim col13Unused3 As String = data_row12.Item("taa177")
                Dim col13Align As String = data_row12.Item("taa178")
                Dim fontCol13 As New Font(col13FontName, col13FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol13 As New StringFormat(0, 1)
                If col13Align = 1 Then
                    formatCol13.Alignment = StringAlignment.Far
                    formatCol13.LineAlignment = StringAlignment.Near
                ElseIf col13Align = 2 Then
                    formatCol13.Alignment = StringAlignment.Center
                    formatCol13.LineAlignment = StringAlignment.Near
                ElseIf col13Align = 3 Then
                    formatCol13.Alignment = StringAlignment.Far
                    formatCol13.LineAlignment = StringAlignment.Near
                End If

                Dim col14Show As String = data_row12.Item("taa179")
                Dim col14Width As String = data_row12.Item("taa180")
                Dim col14Left As String = data_row12.Item("taa181")
                Dim col14FontName As String = data_row12.Item("taa182")
                Dim col14FontSize As String = data_row12.Item("taa183")
                Dim col14Unused1 As String = data_row12.Item("taa184")
                Dim col14Unused2 As String = data_row12.Item("taa185")
                Dim col14Unused3 As String = data_row12.Item("taa186")
                Dim col14Align As String = data_row12.Item("taa187")
                Dim fontCol14 As New Font(col14FontName, col14FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol14 As New StringFormat(0, 1)
                If col14Align = 1 Then
                    formatCol14.Alignment = StringAlignment.Far
                    formatCol14.LineAlignment = StringAlignment.Near
                ElseIf col14Align = 2 Then
                    formatCol14.Alignment = StringAlignment.Center
                    formatCol14.LineAlignment = StringAlignment.Near
                ElseIf col14Align = 3 Then
                    formatCol14.Alignment = StringAlignment.Far
                    formatCol14.LineAlignment = StringAlignment.Near
                End If

                ' Grid column 16 has no template block. After column 15 (taa188 to taa196), the
                ' next block, taa197, belongs to the slot shared by columns 17 and 18.
                Dim col15Show As String = data_row12.Item("taa188")
                Dim col15Width As String = data_row12.Item("taa189")
                Dim col15Left As String = data_row12.Item("taa190")
                Dim col15FontName As String = data_row12.Item("taa191")
                Dim col15FontSize As String = data_row12.Item("taa192")
                Dim col15Unused1 As String = data_row12.Item("taa193")
                Dim col15Unused2 As String = data_row12.Item("taa194")
                Dim col15Unused3 As String = data_row12.Item("taa195")
                Dim col15Align As String = data_row12.Item("taa196")
                Dim fontCol15 As New Font(col15FontName, col15FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol15 As New StringFormat(0, 1)
                If col15Align = 1 Then
                    formatCol15.Alignment = StringAlignment.Far
                    formatCol15.LineAlignment = StringAlignment.Near
                ElseIf col15Align = 2 Then
                    formatCol15.Alignment = StringAlignment.Center
                    formatCol15.LineAlignment = StringAlignment.Near
                ElseIf col15Align = 3 Then
                    formatCol15.Alignment = StringAlignment.Far
                    formatCol15.LineAlignment = StringAlignment.Near
                End If

                ' This slot's layout is used for grid columns 17 and 18.
                Dim col17Show As String = data_row12.Item("taa197")
                Dim col17Width As String = data_row12.Item("taa198")
                Dim col17Left As String = data_row12.Item("taa199")
                Dim col17FontName As String = data_row12.Item("taa200")
                Dim col17FontSize As String = data_row12.Item("taa201")
                Dim col17Unused1 As String = data_row12.Item("taa202")
                Dim col17Unused2 As String = data_row12.Item("taa203")
                Dim col17Unused3 As String = data_row12.Item("taa204")
                Dim col17Align As String = data_row12.Item("taa205")
                Dim fontCol17 As New Font(col17FontName, col17FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol17 As New StringFormat(0, 1)
                If col17Align = 1 Then
                    formatCol17.Alignment = StringAlignment.Far
                    formatCol17.LineAlignment = StringAlignment.Near
                ElseIf col17Align = 2 Then
                    formatCol17.Alignment = StringAlignment.Center
                    formatCol17.LineAlignment = StringAlignment.Near
                ElseIf col17Align = 3 Then
                    formatCol17.Alignment = StringAlignment.Far
                    formatCol17.LineAlignment = StringAlignment.Near
                End If

                ' Columns 19, 20 and 22 take their settings from taa380 to taa406, again after the
                ' paid and remaining blocks.
                Dim col19Show As String = data_row12.Item("taa380")
                Dim col19Width As String = data_row12.Item("taa381")
                Dim col19Left As String = data_row12.Item("taa382")
                Dim col19FontName As String = data_row12.Item("taa383")
                Dim col19FontSize As String = data_row12.Item("taa384")
                Dim col19Unused1 As String = data_row12.Item("taa385")
                Dim col19Unused2 As String = data_row12.Item("taa386")
                Dim col19Unused3 As String = data_row12.Item("taa387")
                Dim col19Align As String = data_row12.Item("taa388")
                Dim fontCol19 As New Font(col19FontName, col19FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol19 As New StringFormat(0, 1)
                If col19Align = 1 Then
                    formatCol19.Alignment = StringAlignment.Far
                    formatCol19.LineAlignment = StringAlignment.Near
                ElseIf col19Align = 2 Then
                    formatCol19.Alignment = StringAlignment.Center
                    formatCol19.LineAlignment = StringAlignment.Near
                ElseIf col19Align = 3 Then
                    formatCol19.Alignment = StringAlignment.Far
                    formatCol19.LineAlignment = StringAlignment.Near
                End If

                ' This slot's layout is used for grid columns 20 and 21.
                Dim col20Show As String = data_row12.Item("taa389")
                Dim col20Width As String = data_row12.Item("taa390")
                Dim col20Left As String = data_row12.Item("taa391")
                Dim col20FontName As String = data_row12.Item("taa392")
                Dim col20FontSize As String = data_row12.Item("taa393")
                Dim col20Unused1 As String = data_row12.Item("taa394")
                Dim col20Unused2 As String = data_row12.Item("taa395")
                Dim col20Unused3 As String = data_row12.Item("taa396")
                Dim col20Align As String = data_row12.Item("taa397")
                Dim fontCol20 As New Font(col20FontName, col20FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol20 As New StringFormat(0, 1)
                If col20Align = 1 Then
                    formatCol20.Alignment = StringAlignment.Far
                    formatCol20.LineAlignment = StringAlignment.Near
                ElseIf col20Align = 2 Then
                    formatCol20.Alignment = StringAlignment.Center
                    formatCol20.LineAlignment = StringAlignment.Near
                ElseIf col20Align = 3 Then
                    formatCol20.Alignment = StringAlignment.Far
                    formatCol20.LineAlignment = StringAlignment.Near
                End If

                ' taa406, the alignment of column 22, is the highest template column read. The
                ' layout row must therefore provide every column named between taa06 and taa406
                ' that this handler reads.
                Dim col22Show As String = data_row12.Item("taa398")
                Dim col22Width As String = data_row12.Item("taa399")
                Dim col22Left As String = data_row12.Item("taa400")
                Dim col22FontName As String = data_row12.Item("taa401")
                Dim col22FontSize As String = data_row12.Item("taa402")
                Dim col22Unused1 As String = data_row12.Item("taa403")
                Dim col22Unused2 As String = data_row12.Item("taa404")
                Dim col22Unused3 As String = data_row12.Item("taa405")
                Dim col22Align As String = data_row12.Item("taa406")
                Dim fontCol22 As New Font(col22FontName, col22FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCol22 As New StringFormat(0, 1)
                If col22Align = 1 Then
                    formatCol22.Alignment = StringAlignment.Far
                    formatCol22.LineAlignment = StringAlignment.Near
                ElseIf col22Align = 2 Then
                    formatCol22.Alignment = StringAlignment.Center
                    formatCol22.LineAlignment = StringAlignment.Near
                ElseIf col22Align = 3 Then
                    formatCol22.Alignment = StringAlignment.Far
                    formatCol22.LineAlignment = StringAlignment.Near
                End If

                ' Each page starts one row after the previous page ended. For the first page to
                ' start at grid row 0, to_row must be -1 when printing begins. Nothing in this
                ' handler resets it.
                from_row = to_row + 1
                ' taa319 is the number of item rows per page, and row_voice is that number minus
                ' one, so from_row to from_row + row_voice spans exactly taa319 rows. taa319 must
                ' be at least 1. With 0, to_row becomes from_row - 1, no row is drawn, and the
                ' next page starts at the same row again.
                row_voice = data_row12.Item("taa319") - 1
                ' sonn is the row height and fono is the running top of the current row, both in
                ' millimetres.
                sonn = rowHeightText
                ' fono restarts at taa98 on every page, so the first item row of each page prints
                ' at the same height whichever grid row it is. taa97 goes through Decimal into
                ' sonn, while taa98 goes straight to Single.
                fono = rowTopText
                ' cr11 is used as the last grid row index to print, inclusive. Example with 20
                ' rows per page and cr11 = 44: page 1 prints 0..19, page 2 prints 20..39, and page
                ' 3 prints 40..44 and stops. If cr11 equals from_row + row_voice exactly, that
                ' page is the last one and no empty page follows.
                If cr11 > from_row + row_voice Then
                    ' to_row is written back to the shared field, and the next call computes
                    ' from_row from it. This assignment is what moves the job forward from page to
                    ' page.
                    to_row = from_row + row_voice
                    ' new_page keeps a copy of the page decision in a form field: True here when
                    ' more rows remain, False in the Else branch on the last page.
                    new_page = True
                    ' HasMorePages is False at the start of each call, so it only needs setting
                    ' when rows remain. It is set before the rows are drawn. An exception later on
                    ' this page therefore still lets the next page be requested.
                    e.HasMorePages = True
                Else
                    ' On the last page to_row is cr11, so the loop stops at cr11 even when the
                    ' page has room for more rows. If cr11 is below from_row, for example -1 with
                    ' from_row 0, the loop runs zero times and only the header and footer print.
                    to_row = cr11
                    new_page = False
                End If

                ' Rows are read straight from DataGridView1 by index. A to_row beyond the grid's
                ' last row throws inside the loop.
                For lope As Integer = from_row To to_row

                    ' Columns are visited from last to first. Each column has its own rectangle,
                    ' so the order does not change the output. Only indices 0 to 22 have cases.
                    ' Column 16 has an empty case and is never drawn, and columns above 22 are
                    ' read but not drawn.
                    For k = Me.DataGridView1.ColumnCount - 1 To 0 Step -1

                        ' CStr turns a Nothing cell into an empty string. A DBNull cell throws and
                        ' ends the page through the Catch.
                        son = CStr(Me.DataGridView1.Item(k, lope).Value)

                        ' Cells are matched to template blocks by column index, not by header
                        ' text. Inserting or removing a column in DataGridView1's Columns
                        ' collection shifts every later column onto a different block.
                        If k = 0 Then
                            ' The show flag is checked for each cell of each row. A hidden column
                            ' 0 still has its value read through CStr, so a DBNull there still
                            ' throws, and the row still advances by the full row height.
                            If col0Show = 1 Then
                                ' Every item column is drawn 4 mm to the left of its stored left
                                ' value. Header and footer fields have no such offset, so template
                                ' left values for item columns must allow for it.
                                e.Graphics.DrawString(son, fontCol0, Brushes.Black, New RectangleF(col0Left - 4, fono, col0Width, Convert.ToSingle(sonn)), formatCol0)
                            End If
                        ElseIf k = 1 Then
                            ' Grid columns 1 and 2 print into the same slot. Column 1 is drawn
                            ' when bas136 is 1 or close_lan is "1" or "3". Column 2 is drawn when
                            ' bas136 is 0 or close_lan is "2". The pairs 10/11, 17/18 and 20/21
                            ' follow the same rule.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                ' col1Show controls the shared slot, so a 0 in taa106 hides grid
                                ' column 1 and grid column 2 together, whichever of the two the
                                ' language rule would pick.
                                If col1Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol1, Brushes.Black, New RectangleF(col1Left - 4, fono, col1Width, Convert.ToSingle(sonn)), formatCol1)
                                End If
                            End If
                        ElseIf k = 2 Then
                            ' If neither rule holds, for example bas136 "2" with close_lan "0",
                            ' neither column 1 nor column 2 prints. If both hold, for example
                            ' bas136 "1" with close_lan "2", both are drawn into the same
                            ' rectangle on top of each other.
                            If bas136 = "0" Or close_lan = "2" Then ' 1= rtl
                                If col1Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol1, Brushes.Black, New RectangleF(col1Left - 4, fono, col1Width, Convert.ToSingle(sonn)), formatCol1)
                                End If
                            End If
                        ElseIf k = 3 Then
                            ' Example: col3Left "100", col3Width "25", fono 86 and sonn 6 give a
                            ' cell from 96 to 121 mm across and from 86 to 92 mm down the page.
                            If col3Show = 1 Then
                                e.Graphics.DrawString(son, fontCol3, Brushes.Black, New RectangleF(col3Left - 4, fono, col3Width, Convert.ToSingle(sonn)), formatCol3)
                            End If
                        ElseIf k = 4 Then
                            If col4Show = 1 Then
                                e.Graphics.DrawString(son, fontCol4, Brushes.Black, New RectangleF(col4Left - 4, fono, col4Width, Convert.ToSingle(sonn)), formatCol4)
                            End If
                        ElseIf k = 5 Then
                            If col5Show = 1 Then
                                e.Graphics.DrawString(son, fontCol5, Brushes.Black, New RectangleF(col5Left - 4, fono, col5Width, Convert.ToSingle(sonn)), formatCol5)
                            End If
                        ElseIf k = 6 Then
                            If col6Show = 1 Then
                                e.Graphics.DrawString(son, fontCol6, Brushes.Black, New RectangleF(col6Left - 4, fono, col6Width, Convert.ToSingle(sonn)), formatCol6)
                            End If
                        ElseIf k = 7 Then
                            If col7Show = 1 Then
                                e.Graphics.DrawString(son, fontCol7, Brushes.Black, New RectangleF(col7Left - 4, fono, col7Width, Convert.ToSingle(sonn)), formatCol7)
                            End If
                        ElseIf k = 8 Then
                            If col8Show = 1 Then
                                e.Graphics.DrawString(son, fontCol8, Brushes.Black, New RectangleF(col8Left - 4, fono, col8Width, Convert.ToSingle(sonn)), formatCol8)
                            End If
                        ElseIf k = 9 Then
                            If col9Show = 1 Then
                                e.Graphics.DrawString(son, fontCol9, Brushes.Black, New RectangleF(col9Left - 4, fono, col9Width, Convert.ToSingle(sonn)), formatCol9)
                            End If
                        ElseIf k = 10 Then
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If col10Show = 1 Then
                                    ' Grid columns 10 and 11 both draw with the col10 settings, so
                                    ' whichever is printed gets column 10's font, width, position
                                    ' and alignment.
                                    e.Graphics.DrawString(son, fontCol10, Brushes.Black, New RectangleF(col10Left - 4, fono, col10Width, Convert.ToSingle(sonn)), formatCol10)
                                End If
                            End If
                        ElseIf k = 11 Then
                            If bas136 = "0" Or close_lan = "2" Then
                                If col10Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol10, Brushes.Black, New RectangleF(col10Left - 4, fono, col10Width, Convert.ToSingle(sonn)), formatCol10)
                                End If
                            End If
                        ElseIf k = 12 Then
                            If col12Show = 1 Then
                                e.Graphics.DrawString(son, fontCol12, Brushes.Black, New RectangleF(col12Left - 4, fono, col12Width, Convert.ToSingle(sonn)), formatCol12)
                            End If
                        ElseIf k = 13 Then
                            If col13Show = 1 Then
                                e.Graphics.DrawString(son, fontCol13, Brushes.Black, New RectangleF(col13Left - 4, fono, col13Width, Convert.ToSingle(sonn)), formatCol13)
                            End If
                        ElseIf k = 14 Then
                            If col14Show = 1 Then
                                e.Graphics.DrawString(son, fontCol14, Brushes.Black, New RectangleF(col14Left - 4, fono, col14Width, Convert.ToSingle(sonn)), formatCol14)
                            End If
                        ElseIf k = 15 Then
                            If col15Show = 1 Then
                                e.Graphics.DrawString(son, fontCol15, Brushes.Black, New RectangleF(col15Left - 4, fono, col15Width, Convert.ToSingle(sonn)), formatCol15)
                            End If
                        ElseIf k = 16 Then
                        ElseIf k = 17 Then
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If col17Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol17, Brushes.Black, New RectangleF(col17Left - 4, fono, col17Width, Convert.ToSingle(sonn)), formatCol17)
                                End If
                            End If
                        ElseIf k = 18 Then
                            If bas136 = "0" Or close_lan = "2" Then
                                If col17Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol17, Brushes.Black, New RectangleF(col17Left - 4, fono, col17Width, Convert.ToSingle(sonn)), formatCol17)
                                End If
                            End If
                        ElseIf k = 19 Then
                            If col19Show = 1 Then
                                e.Graphics.DrawString(son, fontCol19, Brushes.Black, New RectangleF(col19Left - 4, fono, col19Width, Convert.ToSingle(sonn)), formatCol19)
                            End If
                        ElseIf k = 20 Then
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If col20Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol20, Brushes.Black, New RectangleF(col20Left - 4, fono, col20Width, Convert.ToSingle(sonn)), formatCol20)
                                End If
                            End If
                        ElseIf k = 21 Then
                            If bas136 = "0" Or close_lan = "2" Then
                                If col20Show = 1 Then
                                    e.Graphics.DrawString(son, fontCol20, Brushes.Black, New RectangleF(col20Left - 4, fono, col20Width, Convert.ToSingle(sonn)), formatCol20)
                                End If
                            End If
                        ElseIf k = 22 Then
                            ' Column 22 is the highest index that has a case. A grid with fewer
                            ' than 23 columns never reaches the higher cases, because k starts at
                            ' ColumnCount - 1.
                            If col22Show = 1 Then
                                e.Graphics.DrawString(son, fontCol22, Brushes.Black, New RectangleF(col22Left - 4, fono, col22Width, Convert.ToSingle(sonn)), formatCol22)
                            End If
                        End If
                    Next
                    ' This advances to the next row. Example: top 80 and height 6 put the rows at
                    ' 80, 86, 92 and so on.
                    fono = fono + Convert.ToSingle(sonn)

                Next

                ' The footer fields below are drawn on every page, not only the last, because
                ' nothing here checks new_page or HasMorePages. Their positions are fixed by the
                ' template and do not depend on how many rows were printed.
                Dim lbl23Show As String = data_row12.Item("taa206")
                ' The footer blocks start again at taa206, just after the slot shared by columns
                ' 17 and 18. Label23 uses taa206 to taa216 in the same 11-column order as the
                ' header fields.
                Dim lbl23Width As String = data_row12.Item("taa207")
                Dim lbl23Height As String = data_row12.Item("taa208")
                Dim lbl23Top As String = data_row12.Item("taa209")
                Dim lbl23Left As String = data_row12.Item("taa210")
                Dim lbl23FontName As String = data_row12.Item("taa211")
                Dim lbl23FontSize As String = data_row12.Item("taa212")
                Dim lbl23Unused1 As String = data_row12.Item("taa213")
                Dim lbl23Unused2 As String = data_row12.Item("taa214")
                Dim lbl23Unused3 As String = data_row12.Item("taa215")
                Dim lbl23Align As String = data_row12.Item("taa216")
                Dim fontLbl23 As New Font(lbl23FontName, lbl23FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatLbl23 As New StringFormat
                If lbl23Align = 1 Then
                    formatLbl23.Alignment = StringAlignment.Far
                ElseIf lbl23Align = 2 Then
                    formatLbl23.Alignment = StringAlignment.Center
                ElseIf lbl23Align = 3 Then
                    formatLbl23.Alignment = StringAlignment.Near
                End If
                If lbl23Show = 1 Then
                    Gee.DrawString(Label23.Text, fontLbl23, Brushes.Black, New RectangleF(lbl23Left, lbl23Top, lbl23Width, lbl23Height), formatLbl23)
                End If

                ' TextBox6's trimmed text is placed by taa217 to taa227.
                Dim box6Show As String = data_row12.Item("taa217")
                Dim box6Width As String = data_row12.Item("taa218")
                Dim box6Height As String = data_row12.Item("taa219")
                Dim box6Top As String = data_row12.Item("taa220")
                Dim box6Left As String = data_row12.Item("taa221")
                Dim box6FontName As String = data_row12.Item("taa222")
                Dim box6FontSize As String = data_row12.Item("taa223")
                Dim box6Unused1 As String = data_row12.Item("taa224")
                Dim box6Unused2 As String = data_row12.Item("taa225")
                Dim box6Unused3 As String = data_row12.Item("taa226")
                Dim box6Align As String = data_row12.Item("taa227")
                Dim fontBox6 As New Font(box6FontName, box6FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatBox6 As New StringFormat
                If box6Align = 1 Then
                    formatBox6.Alignment = StringAlignment.Far
                ElseIf box6Align = 2 Then
                    formatBox6.Alignment = StringAlignment.Center
                ElseIf box6Align = 3 Then
                    formatBox6.Alignment = StringAlignment.Near
                End If
                If box6Show = 1 Then
                    Gee.DrawString(TextBox6.Text.Trim, fontBox6, Brushes.Black, New RectangleF(box6Left, box6Top, box6Width, box6Height), formatBox6)
                End If

                ' Label22's settings sit at taa320 to taa330, between the rows-per-page column
                ' (taa319) and the paid block (taa331).
                Dim lbl22Show As String = data_row12.Item("taa320")
                Dim lbl22Width As String = data_row12.Item("taa321")
                Dim lbl22Height As String = data_row12.Item("taa322")
                Dim lbl22Top As String = data_row12.Item("taa323")
                Dim lbl22Left As String = data_row12.Item("taa324")
                Dim lbl22FontName As String = data_row12.Item("taa325")
                Dim lbl22FontSize As String = data_row12.Item("taa326")
                Dim lbl22Unused1 As String = data_row12.Item("taa327")
                Dim lbl22Unused2 As String = data_row12.Item("taa328")
                Dim lbl22Unused3 As String = data_row12.Item("taa329")
                Dim lbl22Align As String = data_row12.Item("taa330")
                Dim fontLbl22 As New Font(lbl22FontName, lbl22FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatLbl22 As New StringFormat
                If lbl22Align = 1 Then
                    formatLbl22.Alignment = StringAlignment.Far
                ElseIf lbl22Align = 2 Then
                    formatLbl22.Alignment = StringAlignment.Center
                ElseIf lbl22Align = 3 Then
                    formatLbl22.Alignment = StringAlignment.Near
                End If
                If lbl22Show = 1 Then
                    Gee.DrawString(Label22.Text, fontLbl22, Brushes.Black, New RectangleF(lbl22Left, lbl22Top, lbl22Width, lbl22Height), formatLbl22)
                End If

                ' TextBox17 is drawn here trimmed, as plain text. The same box also feeds dos, the
                ' total in som and the remaining amount, and it becomes the paid amount when
                ' Label41 is hidden, so its text affects several footer fields.
                Dim box17Show As String = data_row12.Item("taa228")
                Dim box17Width As String = data_row12.Item("taa229")
                Dim box17Height As String = data_row12.Item("taa230")
                Dim box17Top As String = data_row12.Item("taa231")
                Dim box17Left As String = data_row12.Item("taa232")
                Dim box17FontName As String = data_row12.Item("taa233")
                Dim box17FontSize As String = data_row12.Item("taa234")
                Dim box17Unused1 As String = data_row12.Item("taa235")
                Dim box17Unused2 As String = data_row12.Item("taa236")
                Dim box17Unused3 As String = data_row12.Item("taa237")
                Dim box17Align As String = data_row12.Item("taa238")
                Dim fontBox17 As New Font(box17FontName, box17FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatBox17 As New StringFormat
                If box17Align = 1 Then
                    formatBox17.Alignment = StringAlignment.Far
                ElseIf box17Align = 2 Then
                    formatBox17.Alignment = StringAlignment.Center
                ElseIf box17Align = 3 Then
                    formatBox17.Alignment = StringAlignment.Near
                End If
                If box17Show = 1 Then
                    Gee.DrawString(TextBox17.Text.Trim, fontBox17, Brushes.Black, New RectangleF(box17Left, box17Top, box17Width, box17Height), formatBox17)
                End If

                ' The words field uses taa239 to taa249. Its rectangle usually needs more height
                ' than a number field, because dos can be long and wraps inside the box.
                Dim wordsShow As String = data_row12.Item("taa239")
                Dim wordsWidth As String = data_row12.Item("taa240")
                Dim wordsHeight As String = data_row12.Item("taa241")
                Dim wordsTop As String = data_row12.Item("taa242")
                Dim wordsLeft As String = data_row12.Item("taa243")
                Dim wordsFontName As String = data_row12.Item("taa244")
                Dim wordsFontSize As String = data_row12.Item("taa245")
                Dim wordsUnused1 As String = data_row12.Item("taa246")
                Dim wordsUnused2 As String = data_row12.Item("taa247")
                Dim wordsUnused3 As String = data_row12.Item("taa248")
                Dim wordsAlign As String = data_row12.Item("taa249")
                Dim fontWords As New Font(wordsFontName, wordsFontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatWords As New StringFormat
                If wordsAlign = 1 Then
                    formatWords.Alignment = StringAlignment.Far
                ElseIf wordsAlign = 2 Then
                    formatWords.Alignment = StringAlignment.Center
                ElseIf wordsAlign = 3 Then
                    formatWords.Alignment = StringAlignment.Near
                End If
                If wordsShow = 1 Then
                    ' This draws the amount-in-words text built into dos at the top of the
                    ' handler.
                    Gee.DrawString(dos, fontWords, Brushes.Black, New RectangleF(wordsLeft, wordsTop, wordsWidth, wordsHeight), formatWords)
                End If

                ' taa250 to taa260 place the text of ToolStripLabel3, which is read through its
                ' Text property like any other label here.
                Dim tool3Show As String = data_row12.Item("taa250")
                Dim tool3Width As String = data_row12.Item("taa251")
                Dim tool3Height As String = data_row12.Item("taa252")
                Dim tool3Top As String = data_row12.Item("taa253")
                Dim tool3Left As String = data_row12.Item("taa254")
                Dim tool3FontName As String = data_row12.Item("taa255")
                Dim tool3FontSize As String = data_row12.Item("taa256")
                Dim tool3Unused1 As String = data_row12.Item("taa257")
                Dim tool3Unused2 As String = data_row12.Item("taa258")
                Dim tool3Unused3 As String = data_row12.Item("taa259")
                Dim tool3Align As String = data_row12.Item("taa260")
                Dim fontTool3 As New Font(tool3FontName, tool3FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatTool3 As New StringFormat
                If tool3Align = 1 Then
                    formatTool3.Alignment = StringAlignment.Far
                ElseIf tool3Align = 2 Then
                    formatTool3.Alignment = StringAlignment.Center
                ElseIf tool3Align = 3 Then
                    formatTool3.Alignment = StringAlignment.Near
                End If
                If tool3Show = 1 Then
                    Gee.DrawString(ToolStripLabel3.Text, fontTool3, Brushes.Black, New RectangleF(tool3Left, tool3Top, tool3Width, tool3Height), formatTool3)
                End If

                ' ComboBox20's current text is placed by taa261 to taa271, following the same
                ' show, size, position, font and alignment order.
                Dim cmb20Show As String = data_row12.Item("taa261")
                Dim cmb20Width As String = data_row12.Item("taa262")
                Dim cmb20Height As String = data_row12.Item("taa263")
                Dim cmb20Top As String = data_row12.Item("taa264")
                Dim cmb20Left As String = data_row12.Item("taa265")
                Dim cmb20FontName As String = data_row12.Item("taa266")
                Dim cmb20FontSize As String = data_row12.Item("taa267")
                Dim cmb20Unused1 As String = data_row12.Item("taa268")
                Dim cmb20Unused2 As String = data_row12.Item("taa269")
                Dim cmb20Unused3 As String = data_row12.Item("taa270")
                Dim cmb20Align As String = data_row12.Item("taa271")
                Dim fontCmb20 As New Font(cmb20FontName, cmb20FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatCmb20 As New StringFormat
                If cmb20Align = 1 Then
                    formatCmb20.Alignment = StringAlignment.Far
                ElseIf cmb20Align = 2 Then
                    formatCmb20.Alignment = StringAlignment.Center
                ElseIf cmb20Align = 3 Then
                    formatCmb20.Alignment = StringAlignment.Near
                End If
                If cmb20Show = 1 Then
                    Gee.DrawString(ComboBox20.Text, fontCmb20, Brushes.Black, New RectangleF(cmb20Left, cmb20Top, cmb20Width, cmb20Height), formatCmb20)
                End If

                ' Val reads leading numeric characters, always uses "." as the decimal point, and
                ' returns 0 for empty or non-numeric text. Example: "150.5" and "20" give 170.5.
                ' "1,200" reads as 1 because Val stops at the comma.
                som = Val(Label29.Text) + Val(TextBox17.Text.Trim)

                ' The total drawn from this block is som, Label29 plus TextBox17, computed just
                ' above. It is worked out again on each page from the controls' text at that
                ' moment.
                Dim totalShow As String = data_row12.Item("taa272")
                Dim totalWidth As String = data_row12.Item("taa273")
                Dim totalHeight As String = data_row12.Item("taa274")
                Dim totalTop As String = data_row12.Item("taa275")
                Dim totalLeft As String = data_row12.Item("taa276")
                Dim totalFontName As String = data_row12.Item("taa277")
                Dim totalFontSize As String = data_row12.Item("taa278")
                Dim totalUnused1 As String = data_row12.Item("taa279")
                Dim totalUnused2 As String = data_row12.Item("taa280")
                Dim totalUnused3 As String = data_row12.Item("taa281")
                Dim totalAlign As String = data_row12.Item("taa282")
                Dim fontTotal As New Font(totalFontName, totalFontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatTotal As New StringFormat
                If totalAlign = 1 Then
                    formatTotal.Alignment = StringAlignment.Far
                ElseIf totalAlign = 2 Then
                    formatTotal.Alignment = StringAlignment.Center
                ElseIf totalAlign = 3 Then
                    formatTotal.Alignment = StringAlignment.Near
                End If
                ' Example: som 170.5 prints as 170.5 where the culture uses a point and 170,5
                ' where it uses a comma. A whole amount such as 200 prints as 200 with no
                ' decimals.
                If totalShow = 1 Then
                    ' CStr formats the total with the current culture and no fixed number of
                    ' decimals.
                    Gee.DrawString(CStr(som), fontTotal, Brushes.Black, New RectangleF(totalLeft, totalTop, totalWidth, totalHeight), formatTotal)
                End If

                ' Each note block is 12 columns wide, not 11, because its second column holds the
                ' note text. note1 spans taa283 to taa294.
                Dim note1Show As String = data_row12.Item("taa283")
                ' Unlike most fields, the three note fields take their text from the template
                ' (taa284, taa296, taa308), not from a control.
                Dim note1Text As String = data_row12.Item("taa284")
                Dim note1Width As String = data_row12.Item("taa285")
                Dim note1Height As String = data_row12.Item("taa286")
                Dim note1Top As String = data_row12.Item("taa287")
                Dim note1Left As String = data_row12.Item("taa288")
                Dim note1FontName As String = data_row12.Item("taa289")
                Dim note1FontSize As String = data_row12.Item("taa290")
                Dim note1Unused1 As String = data_row12.Item("taa291")
                Dim note1Unused2 As String = data_row12.Item("taa292")
                Dim note1Unused3 As String = data_row12.Item("taa293")
                Dim note1Align As String = data_row12.Item("taa294")
                Dim fontNote1 As New Font(note1FontName, note1FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatNote1 As New StringFormat
                If note1Align = 1 Then
                    formatNote1.Alignment = StringAlignment.Far
                ElseIf note1Align = 2 Then
                    formatNote1.Alignment = StringAlignment.Center
                ElseIf note1Align = 3 Then
                    formatNote1.Alignment = StringAlignment.Near
                End If
                If note1Show = 1 Then
                    ' note1Text is drawn without conversion or Trim, so line breaks stored in
                    ' taa284 start new lines inside the box, and extra lines are clipped at the
                    ' box height.
                    Gee.DrawString(note1Text, fontNote1, Brushes.Black, New RectangleF(note1Left, note1Top, note1Width, note1Height), formatNote1)
                End If

                ' note2 spans taa295 to taa306, with its text in taa296.
                Dim note2Show As String = data_row12.Item("taa295")
                Dim note2Text As String = data_row12.Item("taa296")
                Dim note2Width As String = data_row12.Item("taa297")
                Dim note2Height As String = data_row12.Item("taa298")
                Dim note2Top As String = data_row12.Item("taa299")
                Dim note2Left As String = data_row12.Item("taa300")
                Dim note2FontName As String = data_row12.Item("taa301")
                Dim note2FontSize As String = data_row12.Item("taa302")
                Dim note2Unused1 As String = data_row12.Item("taa303")
                Dim note2Unused2 As String = data_row12.Item("taa304")
                Dim note2Unused3 As String = data_row12.Item("taa305")
                Dim note2Align As String = data_row12.Item("taa306")
                Dim fontNote2 As New Font(note2FontName, note2FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatNote2 As New StringFormat
                If note2Align = 1 Then
                    formatNote2.Alignment = StringAlignment.Far
                ElseIf note2Align = 2 Then
                    formatNote2.Alignment = StringAlignment.Center
                ElseIf note2Align = 3 Then
                    formatNote2.Alignment = StringAlignment.Near
                End If
                If note2Show = 1 Then
                    Gee.DrawString(note2Text, fontNote2, Brushes.Black, New RectangleF(note2Left, note2Top, note2Width, note2Height), formatNote2)
                End If

                ' note3 spans taa307 to taa318. It ends just before taa319, the rows-per-page
                ' value read earlier in the handler.
                Dim note3Show As String = data_row12.Item("taa307")
                Dim note3Text As String = data_row12.Item("taa308")
                Dim note3Width As String = data_row12.Item("taa309")
                Dim note3Height As String = data_row12.Item("taa310")
                Dim note3Top As String = data_row12.Item("taa311")
                Dim note3Left As String = data_row12.Item("taa312")
                Dim note3FontName As String = data_row12.Item("taa313")
                Dim note3FontSize As String = data_row12.Item("taa314")
                Dim note3Unused1 As String = data_row12.Item("taa315")
                Dim note3Unused2 As String = data_row12.Item("taa316")
                Dim note3Unused3 As String = data_row12.Item("taa317")
                Dim note3Align As String = data_row12.Item("taa318")
                Dim fontNote3 As New Font(note3FontName, note3FontSize, FontStyle.Bold, GraphicsUnit.Point)
                Dim formatNote3 As New StringFormat
                If note3Align = 1 Then
                    formatNote3.Alignment = StringAlignment.Far
                ElseIf note3Align = 2 Then
                    formatNote3.Alignment = StringAlignment.Center
                ElseIf note3Align = 3 Then
                    formatNote3.Alignment = StringAlignment.Near
                End If
                If note3Show = 1 Then
                    Gee.DrawString(note3Text, fontNote3, Brushes.Black, New RectangleF(note3Left, note3Top, note3Width, note3Height), formatNote3)
                End If

                ' Both the paid and the remaining amounts are drawn only when taa331 is 1. That
                ' same column is also read as paidShow below.
                If data_row12.Item("taa331") = 1 Then
                    ' If Label41 is hidden, the paid amount is set to the full TextBox17 amount,
                    ' so the remaining amount prints as 0. This writes to the form's label during
                    ' printing, and the new text stays after printing ends.
                    If Not Label41.Visible Then
                        Label41.Text = TextBox17.Text.Trim
                    End If

                    ' The paid amount uses taa331 to taa341 and the remaining amount uses taa342
                    ' to taa352. These are the last footer columns before the late item blocks
                    ' that start at taa353.
                    Dim paidShow As String = data_row12.Item("taa331")
                    Dim paidWidth As String = data_row12.Item("taa332")
                    Dim paidHeight As String = data_row12.Item("taa333")
                    Dim paidTop As String = data_row12.Item("taa334")
                    Dim paidLeft As String = data_row12.Item("taa335")
                    Dim paidFontName As String = data_row12.Item("taa336")
                    Dim paidFontSize As String = data_row12.Item("taa337")
                    Dim paidUnused1 As String = data_row12.Item("taa338")
                    Dim paidUnused2 As String = data_row12.Item("taa339")
                    Dim paidUnused3 As String = data_row12.Item("taa340")
                    Dim paidAlign As String = data_row12.Item("taa341")
                    ' cout0 is Decimal, so the Double from the Val subtraction is converted on
                    ' assignment and then formatted by Decimal's ToString with countn.
                    Dim cout0 As Decimal
                    Dim fontPaid As New Font(paidFontName, paidFontSize, FontStyle.Bold, GraphicsUnit.Point)
                    Dim formatPaid As New StringFormat
                    If paidAlign = 1 Then
                        formatPaid.Alignment = StringAlignment.Far
                    ElseIf paidAlign = 2 Then
                        formatPaid.Alignment = StringAlignment.Center
                    ElseIf paidAlign = 3 Then
                        formatPaid.Alignment = StringAlignment.Near
                    End If

                    Dim restShow As String = data_row12.Item("taa342")
                    Dim restWidth As String = data_row12.Item("taa343")
                    Dim restHeight As String = data_row12.Item("taa344")
                    Dim restTop As String = data_row12.Item("taa345")
                    Dim restLeft As String = data_row12.Item("taa346")
                    Dim restFontName As String = data_row12.Item("taa347")
                    Dim restFontSize As String = data_row12.Item("taa348")
                    Dim restUnused1 As String = data_row12.Item("taa349")
                    Dim restUnused2 As String = data_row12.Item("taa350")
                    Dim restUnused3 As String = data_row12.Item("taa351")
                    Dim restAlign As String = data_row12.Item("taa352")
                    Dim fontRest As New Font(restFontName, restFontSize, FontStyle.Bold, GraphicsUnit.Point)
                    Dim formatRest As New StringFormat
                    If restAlign = 1 Then
                        formatRest.Alignment = StringAlignment.Far
                    ElseIf restAlign = 2 Then
                        formatRest.Alignment = StringAlignment.Center
                    ElseIf restAlign = 3 Then
                        formatRest.Alignment = StringAlignment.Near
                    End If

                    ' Label41's text is drawn trimmed but not reformatted, so the paid figure and
                    ' the remaining figure can show different decimals. Example: with Label41
                    ' "350" and a countn that asks for two decimals, paid prints as 350 beside a
                    ' remaining 150.00.
                    Gee.DrawString(Label41.Text.Trim, fontPaid, Brushes.Black, New RectangleF(paidLeft, paidTop, paidWidth, paidHeight), formatPaid)

                    ' Remaining = full amount minus paid, both read with Val. Example: 500 - 350 =
                    ' 150. A paid amount larger than the total prints a negative number.
                    cout0 = Val(TextBox17.Text.Trim) - Val(Label41.Text.Trim)

                    cout0.ToString(countn)
                    ' cout0 is drawn using the countn format string.
                    Gee.DrawString(cout0.ToString(countn), fontRest, Brushes.Black, New RectangleF(restLeft, restTop, restWidth, restHeight), formatRest)
                End If

            End If
        Catch ex As Exception

            ' Any error shows a message box and ends this page. If it happens before the row
            ' block, HasMorePages is still False and the job stops there.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2679")
        End Try

    End Sub

End Class
