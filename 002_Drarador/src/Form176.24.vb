' Draws one printed page of a form from a layout row in table drarador014, in which each printable
' field has its own group of columns giving a show flag, a position, a size, a font and an
' alignment code. The PrintPage handler runs once per page. On each run it reloads the grid,
' queries the layout row and draws the header fields from form controls. It then draws a slice of
' DataGridView1 rows, one grid column per layout group, and finally the footer and discount
' fields. The form-level values from_row, to_row and cr11 carry the paging position from one page
' to the next.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form176
    Inherits Form

    ''' <summary>
    ''' Handles every page of PrintDocument1, so the whole body, including the database query and
    ''' the grid reload, runs again for each page. Rows print from from_row to to_row inclusive.
    ''' to_row is left at the last printed row, and the next call starts one past it. The first page
    ''' therefore starts at the row after the value to_row holds when printing begins; to_row = -1
    ''' gives row 0. e.HasMorePages is set to True only when rows remain past this page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim myFont = New Font("Arial", "12", FontStyle.Bold, Drawing.GraphicsUnit.Point)
            Dim stringFormat = New StringFormat(0, 1)

            Dim y As Single = "0"

            ' Called before anything reads DataGridView1, and again on every page because the
            ' whole handler reruns per page. The grid cells read in the row loop are whatever this
            ' call leaves in place.
            Lap_datagridveiw1()

            Dim i1 As Integer
            Dim x As String
            Dim k As Single
            Dim rowno As Integer
            Dim row_h As Decimal

            ' Joins the result of Get_String_A for TextBox17's text, a space and ComboBox3's text.
            ' If Get_String_A returned "abc" and ComboBox3 showed "kg", the result would be "abc
            ' kg". The value is drawn later in the field controlled by taa239.
            Dim text167 As String = Get_String_A(TextBox17.Text)
            text167 = text167 & " " & ComboBox3.Text
            Dim g As Graphics = e.Graphics
            Dim drawFormatrigh As New StringFormat
            drawFormatrigh.FormatFlags = StringFormatFlags.DirectionRightToLeft

            Dim drawFormatCenter As New StringFormat
            drawFormatCenter.Alignment = StringAlignment.Center
            Dim drawFormatlift As New StringFormat
            drawFormatlift.Alignment = StringAlignment.Far

            ' Millimetres become the page unit, so every x, y, width and height read from the
            ' layout row is taken as millimetres. Font sizes stay in points because each Font is
            ' built with GraphicsUnit.Point. g is the same object as e.Graphics, so this line and
            ' the next set the same property.
            g.PageUnit = Drawing.GraphicsUnit.Millimeter
            e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter
            ' text2 is a fixed literal matched against taa02 in both queries, so only layout rows
            ' whose taa02 holds exactly this text can be chosen. text8 is sent as the string "1"
            ' for the taa164 filter.
            Dim text2 = "فاتورة"
            Dim text8 As Integer = 1
            ' The date comes from DateTimePicker1 and the time from DateTimePicker2. In the .NET
            ' custom format used by Format, "/" is replaced by the current culture's date
            ' separator. "hh:mm tt" gives a 12-hour clock with the culture's AM/PM designator.
            ' Both strings are drawn in the header fields controlled by taa73 and taa84.
            Dim text77 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim text78 = Format(DateTimePicker2.Value, "hh:mm tt")

            ' temp1 picks the lookup key. When it is "d", the layout row is found by taa164 = "1".
            ' Otherwise temp1 itself is matched against taa04. Both queries also need taa02 to
            ' equal text2 and taa05 to equal snnb3.
            If temp1 = "d" Then
                strsql12 = "select * from drarador014 where taa164 = @taa164 and taa02= @taa02 and taa05= @taa05" & " order by serial"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa164", CStr(text8))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", text2)
                ' If() returns "" when snnb3 is Nothing, so the parameter always has a value. A
                ' Nothing snnb3 therefore matches only rows whose taa05 is an empty string.
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' kk12 is the index of the last row returned. Because the query orders by serial,
                ' that is the matching row with the highest serial. An empty result gives -1.
                kk12 = data_set12.Tables(0).Rows.Count - 1
            Else
                strsql12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05" & " order by serial"
                data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                ' Same query as the "d" branch, but keyed on taa04. A Nothing temp1 is sent as "",
                ' although the If at the top already compared temp1 with "d".
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", If(temp1, ""))
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", text2)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
            End If
            ' With no matching layout row nothing is drawn at all. HasMorePages keeps its default
            ' of False, so the job ends after one blank page.
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' Every header field group follows one pattern. The first column is the show flag,
                ' where "1" means draw. Next come the text (for static fields), width, height, y
                ' and x, then the font name, the font size and an alignment code in the last
                ' column. Each value is read into a String. A DBNull or a missing column throws
                ' here, which ends the page in the outer Catch.
                Dim text81 As String = data_row12.Item("taa06")
                Dim text82 As String = data_row12.Item("taa07")
                Dim text83 As String = data_row12.Item("taa08")
                Dim text84 As String = data_row12.Item("taa09")
                Dim text85 As String = data_row12.Item("taa10")
                Dim text86 As String = data_row12.Item("taa11")
                Dim text87 As String = data_row12.Item("taa12")
                Dim text88 As String = data_row12.Item("taa13")
                Dim text89 As String = data_row12.Item("taa14")
                Dim text91 As String = data_row12.Item("taa15")
                Dim text92 As String = data_row12.Item("taa16")
                Dim text94 As String = data_row12.Item("taa17") 'محاذاة

                ' The font name and size both come from the layout row. The size string converts
                ' implicitly to Single using the current culture, so "10,5" and "10.5" read
                ' differently under different cultures. A non-numeric size throws, and the outer
                ' Catch stops the page.
                Dim myFont01 = New Font(text87, text88, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat01 = New StringFormat()
                ' Alignment codes for header fields are "1" for Far, "2" for Center and "3" for
                ' Near. Any other value leaves the StringFormat default, Near, so an empty code
                ' lays out like "3".
                If text94 = "1" Then
                    stringFormat01.Alignment = StringAlignment.Far
                ElseIf text94 = "2" Then
                    stringFormat01.Alignment = StringAlignment.Center
                ElseIf text94 = "3" Then
                    stringFormat01.Alignment = StringAlignment.Near
                End If
                Dim textp81 = text81

                If textp81 = "1" Then
                    ' RectangleF takes x, y, width, height in that order, which here means taa11,
                    ' taa10, taa08 and taa09. With x 20, y 15, width 60 and height 8, the static
                    ' text from taa07 is drawn in a 60 by 8 mm box whose top-left corner is 20 mm
                    ' from the left and 15 mm from the top.
                    g.DrawString(text82, myFont01, Brushes.Black, New RectangleF(text86, text85, text83, text84), stringFormat01)
                End If
                '------------------------------
                Dim text95 As String = data_row12.Item("taa18")
                Dim text96 As String = data_row12.Item("taa19")
                Dim text97 As String = data_row12.Item("taa20")
                Dim text98 As String = data_row12.Item("taa21")
                Dim text99 As String = data_row12.Item("taa22")
                Dim text107 As String = data_row12.Item("taa23")
                Dim text108 As String = data_row12.Item("taa24")
                Dim text115 As String = data_row12.Item("taa25")
                Dim text121 As String = data_row12.Item("taa26")
                Dim text122 As String = data_row12.Item("taa27")
                Dim text123 As String = data_row12.Item("taa28")
                Dim myFont11 = New Font(text107, text108, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat11 = New StringFormat()
                If text123 = "1" Then
                    stringFormat11.Alignment = StringAlignment.Far
                ElseIf text123 = "2" Then
                    stringFormat11.Alignment = StringAlignment.Center
                ElseIf text123 = "3" Then
                    stringFormat11.Alignment = StringAlignment.Near
                End If
                Dim textp88 = text95
                If textp88 = "1" Then
                    ' Draws now_number_bill with the taa18–taa28 settings, in the order x taa22, y
                    ' taa21, width taa19, height taa20. now_number_bill is read as it stands when
                    ' this page is drawn.
                    g.DrawString(now_number_bill, myFont11, Brushes.Black, New RectangleF(text99, text98, text96, text97), stringFormat11)
                End If
                '--------------------------
                Dim text102A As String = data_row12.Item("taa29")
                Dim text103A As String = data_row12.Item("taa30")
                Dim text104A As String = data_row12.Item("taa31")
                Dim text105A As String = data_row12.Item("taa32")
                Dim text106A As String = data_row12.Item("taa33")
                Dim text128A As String = data_row12.Item("taa34")
                Dim text136A As String = data_row12.Item("taa35")
                Dim text137A As String = data_row12.Item("taa36")
                Dim text148A As String = data_row12.Item("taa37")
                Dim text158A As String = data_row12.Item("taa38")
                Dim text168A As String = data_row12.Item("taa39")
                Dim myFont102 = New Font(text128A, text136A, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat102 = New StringFormat()
                If text168A = "1" Then
                    stringFormat102.Alignment = StringAlignment.Far
                ElseIf text168A = "2" Then
                    stringFormat102.Alignment = StringAlignment.Center
                ElseIf text168A = "3" Then
                    stringFormat102.Alignment = StringAlignment.Near
                End If
                Dim textp102 = text102A
                If textp102 = "1" Then
                    ' Draws TextBox2's trimmed text using the taa29–taa39 group.
                    g.DrawString(TextBox2.Text.Trim, myFont102, Brushes.Black, New RectangleF(text106A, text105A, text103A, text104A), stringFormat102)
                End If
                '-------------------------
                Dim text113A As String = data_row12.Item("taa40")
                Dim text114A As String = data_row12.Item("taa41")
                Dim text115A As String = data_row12.Item("taa42")
                Dim text116A As String = data_row12.Item("taa43")
                Dim text117A As String = data_row12.Item("taa44")
                Dim text131A As String = data_row12.Item("taa45")
                Dim text141A As String = data_row12.Item("taa46")
                Dim text151A As String = data_row12.Item("taa47")
                Dim text161A As String = data_row12.Item("taa48")
                Dim text171A As String = data_row12.Item("taa49")
                Dim text181A As String = data_row12.Item("taa50")
                Dim myFont111 = New Font(text131A, text141A, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat111 = New StringFormat()
                If text181A = "1" Then
                    stringFormat111.Alignment = StringAlignment.Far
                ElseIf text181A = "2" Then
                    stringFormat111.Alignment = StringAlignment.Center
                ElseIf text181A = "3" Then
                    stringFormat111.Alignment = StringAlignment.Near
                End If
                Dim textp111 = text113A
                If textp111 = "1" Then
                    ' Draws TextBox3's trimmed text using the taa40–taa50 group.
                    g.DrawString(TextBox3.Text.Trim, myFont111, Brushes.Black, New RectangleF(text117A, text116A, text114A, text115A), stringFormat111)
                End If
                '--------------------------
                Try
                    Dim text191A As String = data_row12.Item("taa417")
                    Dim txt_43 As String = data_row12.Item("taa418")
                    Dim txt_44 As String = data_row12.Item("taa419")
                    Dim txt_45 As String = data_row12.Item("taa420")
                    Dim txt_46 As String = data_row12.Item("taa421")
                    Dim txt_47 As String = data_row12.Item("taa422")
                    Dim txt_48 As String = data_row12.Item("taa423")
                    Dim txt_49 As String = data_row12.Item("taa424")
                    Dim txt_50 As String = data_row12.Item("taa425")
                    Dim txt_51 As String = data_row12.Item("taa426")
                    Dim txt_52 As String = data_row12.Item("taa427")
                    Dim myFont91A = New Font(txt_47, txt_48, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                    Dim stringFormat91A = New StringFormat()
                    If txt_52 = "1" Then
                        stringFormat91A.Alignment = StringAlignment.Far
                    ElseIf txt_52 = "2" Then
                        stringFormat91A.Alignment = StringAlignment.Center
                    ElseIf txt_52 = "3" Then
                        stringFormat91A.Alignment = StringAlignment.Near
                    End If
                    Dim textp91A = text191A
                    If textp91A = "1" Then
                        ' TextBox15's trimmed text is placed at x taa421, y taa420, width taa418
                        ' and height taa419. The font comes from taa422 and taa423 and the
                        ' alignment from taa427.
                        g.DrawString(TextBox15.Text.Trim, myFont91A, Brushes.Black, New RectangleF(txt_46, txt_45, txt_43, txt_44), stringFormat91A)
                    End If
                Catch ex As Exception

                End Try

                '------------------------------
                Dim text111A As String = data_row12.Item("taa51")
                Dim text112A As String = data_row12.Item("taa52")
                Dim text113AA As String = data_row12.Item("taa53")
                Dim text114AA As String = data_row12.Item("taa54")
                Dim text115AA As String = data_row12.Item("taa55")
                Dim text116AA As String = data_row12.Item("taa56")
                Dim text117AA As String = data_row12.Item("taa57")
                Dim text121AA As String = data_row12.Item("taa58")
                Dim text122AA As String = data_row12.Item("taa59")
                Dim text123AA As String = data_row12.Item("taa60")
                Dim text124AA As String = data_row12.Item("taa61")
                Dim myFont112 = New Font(text116AA, text117AA, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat112 = New StringFormat()
                If text124AA = "1" Then
                    stringFormat112.Alignment = StringAlignment.Far
                ElseIf text124AA = "2" Then
                    stringFormat112.Alignment = StringAlignment.Center
                ElseIf text124AA = "3" Then
                    stringFormat112.Alignment = StringAlignment.Near
                End If
                Dim textp112 = text111A
                If textp112 = "1" Then
                    ' Draws Label48's text, not trimmed, with the taa51–taa61 group.
                    g.DrawString(Label48.Text, myFont112, Brushes.Black, New RectangleF(text115AA, text114AA, text112A, text113AA), stringFormat112)
                End If
                '--------------------------
                Dim text131AA As String = data_row12.Item("taa62")
                Dim text132AA As String = data_row12.Item("taa63")
                Dim text133AA As String = data_row12.Item("taa64")
                Dim text134AA As String = data_row12.Item("taa65")
                Dim text135AA As String = data_row12.Item("taa66")
                Dim text136AA As String = data_row12.Item("taa67")
                Dim text137AA As String = data_row12.Item("taa68")
                Dim text144AA As String = data_row12.Item("taa69")
                Dim text145AA As String = data_row12.Item("taa70")
                Dim text146AA As String = data_row12.Item("taa71")
                Dim text147AA As String = data_row12.Item("taa72")
                Dim myFont113 = New Font(text136AA, text137AA, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat113 = New StringFormat()
                If text147AA = "1" Then
                    stringFormat113.Alignment = StringAlignment.Far
                ElseIf text147AA = "2" Then
                    stringFormat113.Alignment = StringAlignment.Center
                ElseIf text147AA = "3" Then
                    stringFormat113.Alignment = StringAlignment.Near
                End If
                Dim textp113 = text131AA
                If textp113 = "1" Then
                    ' Draws ComboBox1's visible text with the taa62–taa72 group.
                    g.DrawString(ComboBox1.Text, myFont113, Brushes.Black, New RectangleF(text135AA, text134AA, text132AA, text133AA), stringFormat113)
                End If
                '-------------------------------
                Dim text151AA As String = data_row12.Item("taa73")
                Dim text152AA As String = data_row12.Item("taa74")
                Dim text153AA As String = data_row12.Item("taa75")
                Dim text154AA As String = data_row12.Item("taa76")
                Dim text155AA As String = data_row12.Item("taa77")
                Dim text156AA As String = data_row12.Item("taa78")
                Dim text157AA As String = data_row12.Item("taa79")
                Dim text161AA As String = data_row12.Item("taa80")
                Dim text162AA As String = data_row12.Item("taa81")
                Dim text163AA As String = data_row12.Item("taa82")
                Dim text164AA As String = data_row12.Item("taa83")
                Dim myFont114 = New Font(text156AA, text157AA, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat114 = New StringFormat()
                If text164AA = "1" Then
                    stringFormat114.Alignment = StringAlignment.Far
                ElseIf text164AA = "2" Then
                    stringFormat114.Alignment = StringAlignment.Center
                ElseIf text164AA = "3" Then
                    stringFormat114.Alignment = StringAlignment.Near
                End If
                Dim textp114 = text151AA
                If textp114 = "1" Then
                    ' Draws the formatted DateTimePicker1 date with the taa73–taa83 group.
                    g.DrawString(text77, myFont114, Brushes.Black, New RectangleF(text155AA, text154AA, text152AA, text153AA), stringFormat114)
                End If
                '-----------------------------------
                Dim text171AA As String = data_row12.Item("taa84")
                Dim text172AA As String = data_row12.Item("taa85")
                Dim text173AA As String = data_row12.Item("taa86")
                Dim text174AA As String = data_row12.Item("taa87")
                Dim text175AA As String = data_row12.Item("taa88")
                Dim text176AA As String = data_row12.Item("taa89")
                Dim text177AA As String = data_row12.Item("taa90")
                Dim text181AA As String = data_row12.Item("taa91")
                Dim text182AA As String = data_row12.Item("taa92")
                Dim text183AA As String = data_row12.Item("taa93")
                Dim text184AA As String = data_row12.Item("taa94")
                Dim myFont115 = New Font(text176AA, text177AA, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat115 = New StringFormat()
                If text184AA = "1" Then
                    stringFormat115.Alignment = StringAlignment.Far
                ElseIf text184AA = "2" Then
                    stringFormat115.Alignment = StringAlignment.Center
                ElseIf text184AA = "3" Then
                    stringFormat115.Alignment = StringAlignment.Near
                End If
                Dim textp115 = text171AA
                If textp115 = "1" Then
                    ' Draws the formatted DateTimePicker2 time with the taa84–taa94 group.
                    g.DrawString(text78, myFont115, Brushes.Black, New RectangleF(text175AA, text174AA, text172AA, text173AA), stringFormat115)
                End If
                '------------------------------
                Dim text191AA As String = data_row12.Item("taa95")
                Dim text192AA As String = data_row12.Item("taa96")
                Dim text193AA As String = data_row12.Item("taa97")
                Dim text194AA As String = data_row12.Item("taa98")
                Dim text195AA As String = data_row12.Item("taa99")
                Dim text196AA As String = data_row12.Item("taa100")
                Dim text197AA As String = data_row12.Item("taa101")
                Dim text201AA As String = data_row12.Item("taa102")
                Dim text202AA As String = data_row12.Item("taa103")
                Dim text203AA As String = data_row12.Item("taa104")
                Dim text204AA As String = data_row12.Item("taa105")
                Dim myFont900 = New Font(text196AA, text197AA, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                ' Cell formats are built with no format flags and a language argument of 1. In
                ' these table-cell groups code "3" maps to Far, the same as "1", and only "2"
                ' centres. Every code keeps the text at the top of its cell through LineAlignment
                ' Near.
                Dim stringFormat900 = New StringFormat(0, 1)
                If text204AA = "1" Then
                    stringFormat900.Alignment = StringAlignment.Far
                    stringFormat900.LineAlignment = StringAlignment.Near
                ElseIf text204AA = "2" Then
                    stringFormat900.Alignment = StringAlignment.Center
                    stringFormat900.LineAlignment = StringAlignment.Near
                ElseIf text204AA = "3" Then
                    stringFormat900.Alignment = StringAlignment.Far
                    stringFormat900.LineAlignment = StringAlignment.Near
                End If
                ' Settings shared by grid columns 1 and 2. taa106 is the flag, taa107 the width
                ' and taa108 the x. Font name and size come from taa109 and taa110, and the
                ' alignment from taa114.
                Dim text205 As String = data_row12.Item("taa106")
                Dim text206 As String = data_row12.Item("taa107")
                Dim text207aa As String = data_row12.Item("taa108")
                Dim text208aa As String = data_row12.Item("taa109")
                Dim text209aa As String = data_row12.Item("taa110")
                Dim text210 As String = data_row12.Item("taa111")
                Dim text212 As String = data_row12.Item("taa112")
                Dim text213 As String = data_row12.Item("taa113")
                Dim text214 As String = data_row12.Item("taa114")
                Dim myFont90 = New Font(text208aa, text209aa, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat90 = New StringFormat(0, 1)
                If text214 = "1" Then
                    stringFormat90.Alignment = StringAlignment.Far
                    stringFormat90.LineAlignment = StringAlignment.Near
                ElseIf text214 = "2" Then
                    stringFormat90.Alignment = StringAlignment.Center
                    stringFormat90.LineAlignment = StringAlignment.Near
                ElseIf text214 = "3" Then
                    stringFormat90.Alignment = StringAlignment.Far
                    stringFormat90.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 4. taa115 is the flag, taa116 the width and taa117 the
                ' x. The font name is taa118, the size taa119 and the alignment taa123.
                Dim text215 As String = data_row12.Item("taa115")
                Dim text216 As String = data_row12.Item("taa116")
                Dim text217 As String = data_row12.Item("taa117")
                Dim text218 As String = data_row12.Item("taa118")
                Dim text223 As String = data_row12.Item("taa119")
                Dim text224 As String = data_row12.Item("taa120")
                Dim text225 As String = data_row12.Item("taa121")
                Dim text226 As String = data_row12.Item("taa122")
                Dim text227 As String = data_row12.Item("taa123")
                Dim myFont92 = New Font(text218, text223, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat92 = New StringFormat(0, 1)
                If text227 = "1" Then
                    stringFormat92.Alignment = StringAlignment.Far
                    stringFormat92.LineAlignment = StringAlignment.Near
                ElseIf text227 = "2" Then
                    stringFormat92.Alignment = StringAlignment.Center
                    stringFormat92.LineAlignment = StringAlignment.Near
                ElseIf text227 = "3" Then
                    stringFormat92.Alignment = StringAlignment.Far
                    stringFormat92.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 5. taa124 is the flag, taa125 the width and taa126 the
                ' x. The font comes from taa127 and taa128, and the alignment from taa132.
                Dim text228 As String = data_row12.Item("taa124")
                Dim text231 As String = data_row12.Item("taa125")
                Dim text232 As String = data_row12.Item("taa126")
                Dim text233aa As String = data_row12.Item("taa127")
                Dim text234aa As String = data_row12.Item("taa128")
                Dim text236 As String = data_row12.Item("taa129")
                Dim text238 As String = data_row12.Item("taa130")
                Dim text237 As String = data_row12.Item("taa131")
                Dim text241 As String = data_row12.Item("taa132")
                Dim myFont93 = New Font(text233aa, text234aa, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat93 = New StringFormat(0, 1)
                If text241 = "1" Then
                    stringFormat93.Alignment = StringAlignment.Far
                    stringFormat93.LineAlignment = StringAlignment.Near
                ElseIf text241 = "2" Then
                    stringFormat93.Alignment = StringAlignment.Center
                    stringFormat93.LineAlignment = StringAlignment.Near
                ElseIf text241 = "3" Then
                    stringFormat93.Alignment = StringAlignment.Far
                    stringFormat93.LineAlignment = StringAlignment.Near
                End If
                ' Settings used by both grid columns 6 and 7. taa353 is the flag, taa354 the width
                ' and taa355 the x. The font comes from taa356 and taa357, and the alignment from
                ' taa361.
                Dim text242 As String = data_row12.Item("taa353")
                Dim text243222 As String = data_row12.Item("taa354")
                Dim text244222 As String = data_row12.Item("taa355")
                Dim text245aaa As String = data_row12.Item("taa356")
                Dim text246aaa As String = data_row12.Item("taa357")
                Dim text248 As String = data_row12.Item("taa358")
                Dim text249 As String = data_row12.Item("taa359")
                Dim text251 As String = data_row12.Item("taa360")
                Dim text252 As String = data_row12.Item("taa361")
                Dim myFont94 = New Font(text245aaa, text246aaa, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat94 = New StringFormat(0, 1)
                If text252 = "1" Then
                    stringFormat94.Alignment = StringAlignment.Far
                    stringFormat94.LineAlignment = StringAlignment.Near
                ElseIf text252 = "2" Then
                    stringFormat94.Alignment = StringAlignment.Center
                    stringFormat94.LineAlignment = StringAlignment.Near
                ElseIf text252 = "3" Then
                    stringFormat94.Alignment = StringAlignment.Far
                    stringFormat94.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 8. taa362 is the flag, taa363 the width and taa364 the
                ' x. The font comes from taa365 and taa366, and the alignment from taa370.
                Dim text253 As String = data_row12.Item("taa362")
                Dim text254333 As String = data_row12.Item("taa363")
                Dim text255222 As String = data_row12.Item("taa364")
                Dim text256333 As String = data_row12.Item("taa365")
                Dim text257222 As String = data_row12.Item("taa366")
                Dim text258 As String = data_row12.Item("taa367")
                Dim text262 As String = data_row12.Item("taa368")
                Dim text263 As String = data_row12.Item("taa369")
                Dim text265 As String = data_row12.Item("taa370")
                Dim myFont95 = New Font(text256333, text257222, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat95 = New StringFormat(0, 1)
                If text265 = "1" Then
                    stringFormat95.Alignment = StringAlignment.Far
                    stringFormat95.LineAlignment = StringAlignment.Near
                ElseIf text265 = "2" Then
                    stringFormat95.Alignment = StringAlignment.Center
                    stringFormat95.LineAlignment = StringAlignment.Near
                ElseIf text265 = "3" Then
                    stringFormat95.Alignment = StringAlignment.Far
                    stringFormat95.LineAlignment = StringAlignment.Near
                End If
                ' Settings used by both grid columns 9 and 10. taa371 is the flag, taa372 the
                ' width and taa373 the x. The font comes from taa374 and taa375, and the alignment
                ' from taa379.
                Dim text266 As String = data_row12.Item("taa371")
                Dim text267333 As String = data_row12.Item("taa372")
                Dim text268222 As String = data_row12.Item("taa373")
                Dim text271222 As String = data_row12.Item("taa374")
                Dim text272222 As String = data_row12.Item("taa375")
                Dim text273 As String = data_row12.Item("taa376")
                Dim text274 As String = data_row12.Item("taa377")
                Dim text275 As String = data_row12.Item("taa378")
                Dim text276 As String = data_row12.Item("taa379")
                Dim myFont96 = New Font(text271222, text272222, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat96 = New StringFormat(0, 1)
                If text276 = "1" Then
                    stringFormat96.Alignment = StringAlignment.Far
                    stringFormat96.LineAlignment = StringAlignment.Near
                ElseIf text276 = "2" Then
                    stringFormat96.Alignment = StringAlignment.Center
                    stringFormat96.LineAlignment = StringAlignment.Near
                ElseIf text276 = "3" Then
                    stringFormat96.Alignment = StringAlignment.Far
                    stringFormat96.LineAlignment = StringAlignment.Near
                End If
                '---------------------
                Dim text278 As String = data_row12.Item("taa133")
                Dim text281333 As String = data_row12.Item("taa134")
                Dim text282333 As String = data_row12.Item("taa135")
                Dim text283333 As String = data_row12.Item("taa136")
                Dim text284333 As String = data_row12.Item("taa137")
                Dim text285abb As String = data_row12.Item("taa138")
                Dim text286 As String = data_row12.Item("taa139")
                Dim text287 As String = data_row12.Item("taa140")
                Dim text288 As String = data_row12.Item("taa141")
                Dim myFont97 = New Font(text283333, text284333, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat97 = New StringFormat(0, 1)
                If text288 = "1" Then
                    stringFormat97.Alignment = StringAlignment.Far
                    stringFormat97.LineAlignment = StringAlignment.Near
                ElseIf text288 = "2" Then
                    stringFormat97.Alignment = StringAlignment.Center
                    stringFormat97.LineAlignment = StringAlignment.Near
                ElseIf text288 = "3" Then
                    stringFormat97.Alignment = StringAlignment.Far
                    stringFormat97.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 12. taa142 is the flag, taa143 the width and taa144 the
                ' x. The font comes from taa145 and taa146, and the alignment from taa150.
                Dim text291 As String = data_row12.Item("taa142")
                Dim text292iol As String = data_row12.Item("taa143")
                Dim text293iol As String = data_row12.Item("taa144")
                Dim text294iol As String = data_row12.Item("taa145")
                Dim text295iol As String = data_row12.Item("taa146")
                Dim text296 As String = data_row12.Item("taa147")
                Dim text297 As String = data_row12.Item("taa148")
                Dim text298 As String = data_row12.Item("taa149")
                Dim text301 As String = data_row12.Item("taa150")
                Dim myFont98 = New Font(text294iol, text295iol, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat98 = New StringFormat(0, 1)
                If text301 = "1" Then
                    stringFormat98.Alignment = StringAlignment.Far
                    stringFormat98.LineAlignment = StringAlignment.Near
                ElseIf text301 = "2" Then
                    stringFormat98.Alignment = StringAlignment.Center
                    stringFormat98.LineAlignment = StringAlignment.Near
                ElseIf text301 = "3" Then
                    stringFormat98.Alignment = StringAlignment.Far
                    stringFormat98.LineAlignment = StringAlignment.Near
                End If
                ' Settings shared by grid columns 13 and 14. taa151 is the flag, taa152 the width
                ' and taa153 the x. The font comes from taa154 and taa155, and the alignment from
                ' taa159.
                Dim text302 As String = data_row12.Item("taa151")
                Dim text303iol As String = data_row12.Item("taa152")
                Dim text304iol As String = data_row12.Item("taa153")
                Dim text305iol As String = data_row12.Item("taa154")
                Dim text306iol As String = data_row12.Item("taa155")
                Dim text311 As String = data_row12.Item("taa156")
                Dim text312 As String = data_row12.Item("taa157")
                Dim text313 As String = data_row12.Item("taa158")
                Dim text314 As String = data_row12.Item("taa159")
                Dim myFont99 = New Font(text305iol, text306iol, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat99 = New StringFormat(0, 1)
                If text314 = "1" Then
                    stringFormat99.Alignment = StringAlignment.Far
                    stringFormat99.LineAlignment = StringAlignment.Near
                ElseIf text314 = "2" Then
                    stringFormat99.Alignment = StringAlignment.Center
                    stringFormat99.LineAlignment = StringAlignment.Near
                ElseIf text314 = "3" Then
                    stringFormat99.Alignment = StringAlignment.Far
                    stringFormat99.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 15. taa160 is the flag, taa161 the width and taa162 the
                ' x. The font name is taa163 and the size taa165, because taa164 is the column the
                ' first query filters on. The alignment comes from taa169.
                Dim text315 As String = data_row12.Item("taa160")
                Dim text316333 As String = data_row12.Item("taa161")
                Dim text317333 As String = data_row12.Item("taa162")
                Dim text318222 As String = data_row12.Item("taa163")
                Dim text323222 As String = data_row12.Item("taa165")
                Dim text324 As String = data_row12.Item("taa166")
                Dim text325 As String = data_row12.Item("taa167")
                Dim text326 As String = data_row12.Item("taa168")
                Dim text327 As String = data_row12.Item("taa169")
                Dim myFont110 = New Font(text318222, text323222, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat110 = New StringFormat(0, 1)
                If text327 = "1" Then
                    stringFormat110.Alignment = StringAlignment.Far
                    stringFormat110.LineAlignment = StringAlignment.Near
                ElseIf text327 = "2" Then
                    stringFormat110.Alignment = StringAlignment.Center
                    stringFormat110.LineAlignment = StringAlignment.Near
                ElseIf text327 = "3" Then
                    stringFormat110.Alignment = StringAlignment.Far
                    stringFormat110.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 16. taa170 is the flag, taa171 the width and taa172 the
                ' x. The font comes from taa173 and taa174, and the alignment from taa178.
                Dim text328 As String = data_row12.Item("taa170")
                Dim text331333 As String = data_row12.Item("taa171")
                Dim text332333 As String = data_row12.Item("taa172")
                Dim text333333 As String = data_row12.Item("taa173")
                Dim text334333 As String = data_row12.Item("taa174")
                Dim text335 As String = data_row12.Item("taa175")
                Dim text336 As String = data_row12.Item("taa176")
                Dim text337 As String = data_row12.Item("taa177")
                Dim text338 As String = data_row12.Item("taa178")
                Dim myFont111A = New Font(text333333, text334333, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat111A = New StringFormat(0, 1)
                If text338 = "1" Then
                    stringFormat111A.Alignment = StringAlignment.Far
                    stringFormat111A.LineAlignment = StringAlignment.Near
                ElseIf text338 = "2" Then
                    stringFormat111A.Alignment = StringAlignment.Center
                    stringFormat111A.LineAlignment = StringAlignment.Near
                ElseIf text338 = "3" Then
                    stringFormat111A.Alignment = StringAlignment.Far
                    stringFormat111A.LineAlignment = StringAlignment.Near
                End If

                ' Settings for grid column 17. taa179 is the flag, taa180 the width and taa181 the
                ' x. The font comes from taa182 and taa183, and the alignment from taa187.
                Dim text341 As String = data_row12.Item("taa179")
                Dim text342here333 As String = data_row12.Item("taa180")
                Dim text343here333 As String = data_row12.Item("taa181")
                Dim text344here333 As String = data_row12.Item("taa182")
                Dim text345here333 As String = data_row12.Item("taa183")
                Dim text346here As String = data_row12.Item("taa184")
                Dim text347here As String = data_row12.Item("taa185")
                Dim text348here As String = data_row12.Item("taa186")
                Dim text351here As String = data_row12.Item("taa187")
                Dim myFont112A = New Font(text344here333, text345here333, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat112A = New StringFormat(0, 1)
                If text351here = "1" Then
                    stringFormat112A.Alignment = StringAlignment.Far
                    stringFormat112A.LineAlignment = StringAlignment.Near
                ElseIf text351here = "2" Then
                    stringFormat112A.Alignment = StringAlignment.Center
                    stringFormat112A.LineAlignment = StringAlignment.Near
                ElseIf text351here = "3" Then
                    stringFormat112A.Alignment = StringAlignment.Far
                    stringFormat112A.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 19, from taa645 to taa653. Codes 2 and 3 are compared
                ' as numbers here, so a code other than "1" must be convertible to a number. A
                ' non-numeric code throws, and the outer Catch ends the page.
                Dim text352 As String = data_row12.Item("taa645")
                Dim text353 As String = data_row12.Item("taa646")
                Dim text354nnn As String = data_row12.Item("taa647")
                Dim text355444 As String = data_row12.Item("taa648")
                Dim text356444 As String = data_row12.Item("taa649")
                Dim text3561444 As String = data_row12.Item("taa650")
                Dim text3562444 As String = data_row12.Item("taa651")
                Dim text3563444 As String = data_row12.Item("taa652")
                Dim text357free As String = data_row12.Item("taa653")
                Dim myFont1117 = New Font(text355444, text356444, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1117 = New StringFormat(0, 1)
                If text357free = "1" Then
                    stringFormat1117.Alignment = StringAlignment.Far
                    stringFormat1117.LineAlignment = StringAlignment.Near
                ElseIf text357free = 2 Then
                    stringFormat1117.Alignment = StringAlignment.Center
                    stringFormat1117.LineAlignment = StringAlignment.Near
                ElseIf text357free = 3 Then
                    stringFormat1117.Alignment = StringAlignment.Far
                    stringFormat1117.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 20. taa188 is the flag, taa189 the width and taa190 the
                ' x. The font comes from taa191 and taa192, and the alignment from taa196.
                Dim text361 As String = data_row12.Item("taa188")
                Dim text362free99 As String = data_row12.Item("taa189")
                Dim text363110 As String = data_row12.Item("taa190")
                Dim text364444 As String = data_row12.Item("taa191")
                Dim text365444 As String = data_row12.Item("taa192")
                Dim text367444 As String = data_row12.Item("taa193")
                Dim text368444 As String = data_row12.Item("taa194")
                Dim text3669444 As String = data_row12.Item("taa195")
                Dim text371free As String = data_row12.Item("taa196")
                Dim myFont1118 = New Font(text364444, text365444, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1118 = New StringFormat(0, 1)
                If text371free = "1" Then
                    stringFormat1118.Alignment = StringAlignment.Far
                    stringFormat1118.LineAlignment = StringAlignment.Near
                ElseIf text371free = "2" Then
                    stringFormat1118.Alignment = StringAlignment.Center
                    stringFormat1118.LineAlignment = StringAlignment.Near
                ElseIf text371free = "3" Then
                    stringFormat1118.Alignment = StringAlignment.Far
                    stringFormat1118.LineAlignment = StringAlignment.Near
                End If
                ' Settings shared by grid columns 25 and 26. taa197 is the flag, taa198 the width
                ' and taa199 the x. The font comes from taa200 and taa201, and the alignment from
                ' taa205.
                Dim text372 As String = data_row12.Item("taa197")
                Dim text373free As String = data_row12.Item("taa198")
                Dim text374free As String = data_row12.Item("taa199")
                Dim text375free As String = data_row12.Item("taa200")
                Dim text376free As String = data_row12.Item("taa201")
                Dim text378free As String = data_row12.Item("taa202")
                Dim text379free As String = data_row12.Item("taa203")
                Dim text381free As String = data_row12.Item("taa204")
                Dim text382free As String = data_row12.Item("taa205")
                Dim myFont1119 = New Font(text375free, text376free, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1119 = New StringFormat(0, 1)
                If text382free = "1" Then
                    stringFormat1119.Alignment = StringAlignment.Far
                    stringFormat1119.LineAlignment = StringAlignment.Near
                ElseIf text382free = "2" Then
                    stringFormat1119.Alignment = StringAlignment.Center
                    stringFormat1119.LineAlignment = StringAlignment.Near
                ElseIf text382free = "3" Then
                    stringFormat1119.Alignment = StringAlignment.Far
                    stringFormat1119.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 27. taa380 is the flag, taa381 the width and taa382 the
                ' x. The font comes from taa383 and taa384, and the alignment from taa388.
                Dim text383 As String = data_row12.Item("taa380")
                Dim text384free As String = data_row12.Item("taa381")
                Dim text385free As String = data_row12.Item("taa382")
                Dim text386453 As String = data_row12.Item("taa383")
                Dim text387444 As String = data_row12.Item("taa384")
                Dim text389444 As String = data_row12.Item("taa385")
                Dim text391444 As String = data_row12.Item("taa386")
                Dim text392444 As String = data_row12.Item("taa387")
                Dim text393free As String = data_row12.Item("taa388")
                Dim myFont1119aqa = New Font(text386453, text387444, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1119aqa = New StringFormat(0, 1)
                If text393free = "1" Then
                    stringFormat1119aqa.Alignment = StringAlignment.Far
                    stringFormat1119aqa.LineAlignment = StringAlignment.Near
                ElseIf text393free = "2" Then
                    stringFormat1119aqa.Alignment = StringAlignment.Center
                    stringFormat1119aqa.LineAlignment = StringAlignment.Near
                ElseIf text393free = "3" Then
                    stringFormat1119aqa.Alignment = StringAlignment.Far
                    stringFormat1119aqa.LineAlignment = StringAlignment.Near
                End If
                ' Settings shared by grid columns 28 and 29. taa389 is the flag, taa390 the width
                ' and taa391 the x. The font comes from taa392 and taa393, and the alignment from
                ' taa397.
                Dim text394 As String = data_row12.Item("taa389")
                Dim text395free As String = data_row12.Item("taa390")
                Dim text396free As String = data_row12.Item("taa391")
                Dim text397free As String = data_row12.Item("taa392")
                Dim text398free As String = data_row12.Item("taa393")
                Dim text399free As String = data_row12.Item("taa394")
                Dim text401free As String = data_row12.Item("taa395")
                Dim text402free As String = data_row12.Item("taa396")
                Dim text403free As String = data_row12.Item("taa397")
                Dim myFont1119aqo = New Font(text397free, text398free, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1119aqo = New StringFormat(0, 1)
                If text403free = "1" Then
                    stringFormat1119aqo.Alignment = StringAlignment.Far
                    stringFormat1119aqo.LineAlignment = StringAlignment.Near
                ElseIf text403free = "2" Then
                    stringFormat1119aqo.Alignment = StringAlignment.Center
                    stringFormat1119aqo.LineAlignment = StringAlignment.Near
                ElseIf text403free = "3" Then
                    stringFormat1119aqo.Alignment = StringAlignment.Far
                    stringFormat1119aqo.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 30. taa398 is the flag, taa399 the width and taa400 the
                ' x. The font comes from taa401 and taa402, and the alignment from taa406.
                Dim text404 As String = data_row12.Item("taa398")
                Dim text405free As String = data_row12.Item("taa399")
                Dim text406free As String = data_row12.Item("taa400")
                Dim text408free As String = data_row12.Item("taa401")
                Dim text409free As String = data_row12.Item("taa402")
                Dim text411free As String = data_row12.Item("taa403")
                Dim text412free As String = data_row12.Item("taa404")
                Dim text413free As String = data_row12.Item("taa405")
                Dim text414free As String = data_row12.Item("taa406")
                Dim myFont1119aqoA = New Font(text408free, text409free, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1119aqoA = New StringFormat(0, 1)
                If text414free = "1" Then
                    stringFormat1119aqoA.Alignment = StringAlignment.Far
                    stringFormat1119aqoA.LineAlignment = StringAlignment.Near
                ElseIf text414free = "2" Then
                    stringFormat1119aqoA.Alignment = StringAlignment.Center
                    stringFormat1119aqoA.LineAlignment = StringAlignment.Near
                ElseIf text414free = "3" Then
                    stringFormat1119aqoA.Alignment = StringAlignment.Far
                    stringFormat1119aqoA.LineAlignment = StringAlignment.Near
                End If
                ' Settings for grid column 3. taa407 is the flag, taa408 the width and taa409 the
                ' x. The font comes from taa410 and taa411, and the alignment from taa415.
                Dim text415 As String = data_row12.Item("taa407")
                Dim text416free As String = data_row12.Item("taa408")
                Dim text417free As String = data_row12.Item("taa409")
                Dim text418free As String = data_row12.Item("taa410")
                Dim text419free As String = data_row12.Item("taa411")
                Dim text421free As String = data_row12.Item("taa412")
                Dim text422free As String = data_row12.Item("taa413")
                Dim text423free As String = data_row12.Item("taa414")
                Dim text424free As String = data_row12.Item("taa415")
                Dim myFont1119aqoAF = New Font(text418free, text419free, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1119aqoAF = New StringFormat(0, 1)
                If text424free = "1" Then
                    stringFormat1119aqoAF.Alignment = StringAlignment.Far
                    stringFormat1119aqoAF.LineAlignment = StringAlignment.Near
                ElseIf text424free = "2" Then
                    stringFormat1119aqoAF.Alignment = StringAlignment.Center
                    stringFormat1119aqoAF.LineAlignment = StringAlignment.Near
                ElseIf text424free = "3" Then
                    stringFormat1119aqoAF.Alignment = StringAlignment.Far
                    stringFormat1119aqoAF.LineAlignment = StringAlignment.Near
                End If


                ' Settings for the extra per-row value drawn after each cell. taa428 is the flag,
                ' taa429 the width and taa430 the x. The font name is taa431 and the size taa432,
                ' and the alignment is taa436.
                Dim text426free As String = data_row12.Item("taa428")
                Dim text427free As String = data_row12.Item("taa429")
                Dim text428free As String = data_row12.Item("taa430")
                Dim text429free As String = data_row12.Item("taa431")
                Dim text431free As String = data_row12.Item("taa432")
                Dim text432free As String = data_row12.Item("taa433")
                Dim text433free As String = data_row12.Item("taa434")
                Dim text434free As String = data_row12.Item("taa435")
                Dim text436free As String = data_row12.Item("taa436")
                Dim myFont1108 = New Font(text429free, text431free, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat1108 = New StringFormat(0, 1)
                If text436free = "1" Then
                    stringFormat1108.Alignment = StringAlignment.Far
                    stringFormat1108.LineAlignment = StringAlignment.Near
                ElseIf text436free = "2" Then
                    stringFormat1108.Alignment = StringAlignment.Center
                    stringFormat1108.LineAlignment = StringAlignment.Near
                ElseIf text436free = "3" Then
                    stringFormat1108.Alignment = StringAlignment.Far
                    stringFormat1108.LineAlignment = StringAlignment.Near
                End If

                '_____________________________________________________________________________________
                from_row = to_row + 1
                ' taa319 is the number of grid rows per page, and row_voice is that count minus
                ' one, because the row range below is inclusive. taa319 needs to be at least 1 for
                ' from_row to move forward from one page to the next.
                row_voice = data_row12.Item("taa319") - 1
                row_h = text193AA
                k = text194AA
                ' cr11 is the last row index to print. Take 10 rows per page and cr11 = 24,
                ' starting from from_row = 0. Page one prints rows 0–9 and asks for more. Page two
                ' prints rows 10–19. On page three 24 is not greater than 29, so rows 20–24 print
                ' and printing stops. new_page records the same choice for code that reads it
                ' elsewhere.
                If cr11 > from_row + row_voice Then
                    to_row = from_row + row_voice
                    new_page = True
                    e.HasMorePages = True
                Else
                    to_row = cr11
                    new_page = False
                End If
                '_____________________________________________________________________________________
                For rowno = from_row To to_row
                    ' Columns are visited from the last to the first. Order does not change
                    ' placement, since each column's x comes from its own layout group. Each
                    ' column index selects its layout group in the ElseIf chain.
                    For i1 = DataGridView1.ColumnCount - 1 To 0 Step -1
                        ' The cell value is converted to String when stored in x, and DrawString
                        ' prints that text as it is. No number formatting is applied to cell
                        ' values here.
                        x = DataGridView1(i1, rowno).Value
                        ' The Integer index is compared with the string "0", and that string is
                        ' converted to a number for the comparison, so this behaves the same as
                        ' comparing with 0. Later branches compare with plain numbers.
                        If i1 = "0" Then
                            If text191AA = "1" Then
                                ' Every cell rectangle uses the layout x shifted 4 mm left, the
                                ' current k as its top, the layout width and row_h as its height.
                                e.Graphics.DrawString(x, myFont900, Brushes.Black, New RectangleF(text195AA - 4, k, text192AA, Convert.ToSingle(row_h)), stringFormat900)
                            End If
                        ElseIf i1 = "1" Then
                            ' Grid columns 1 and 2 share the taa106 settings and so print in the
                            ' same place. When close_lan is "1" or "3", column 1 prints if the
                            ' taa106 flag is "1". When close_lan is "2", column 1 prints only when
                            ' bas136 is "1", and the taa106 flag is not consulted.
                            If close_lan = "1" Or close_lan = "3" Then
                                If text205 = "1" Then
                                    e.Graphics.DrawString(x, myFont90, Brushes.Black, New RectangleF(text207aa - 4, k, text206, Convert.ToSingle(row_h)), stringFormat90)
                                End If
                            ElseIf close_lan = "2" Then
                                If bas136 = "1" Then
                                    e.Graphics.DrawString(x, myFont90, Brushes.Black, New RectangleF(text207aa - 4, k, text206, Convert.ToSingle(row_h)), stringFormat90)
                                End If
                            End If
                        ElseIf i1 = "2" Then
                            ' Column 2 takes the shared place only when close_lan is "2", the
                            ' taa106 flag is "1" and bas136 is "0". This is the case in which
                            ' column 1 is skipped.
                            If close_lan = "2" Then
                                If text205 = "1" Then
                                    If bas136 = "0" Then
                                        e.Graphics.DrawString(x, myFont90, Brushes.Black, New RectangleF(text207aa - 4, k, text206, Convert.ToSingle(row_h)), stringFormat90)
                                    End If
                                End If
                            End If
                        ElseIf i1 = "3" Then
                            ' Column 3 uses the group read last among the cell settings,
                            ' taa407–taa415, not the one that follows column 2 in the taa
                            ' numbering.
                            If text415 = "1" Then
                                e.Graphics.DrawString(x, myFont1119aqoAF, Brushes.Black, New RectangleF(text417free - 4, k, text416free, Convert.ToSingle(row_h)), stringFormat1119aqoAF)
                            End If
                        ElseIf i1 = 4 Then
                            If text215 = "1" Then
                                e.Graphics.DrawString(x, myFont92, Brushes.Black, New RectangleF(text217 - 4, k, text216, Convert.ToSingle(row_h)), stringFormat92)
                            End If
                        ElseIf i1 = 5 Then
                            If text228 = "1" Then
                                e.Graphics.DrawString(x, myFont93, Brushes.Black, New RectangleF(text232 - 4, k, text231, Convert.ToSingle(row_h)), stringFormat93)
                            End If
                        ElseIf i1 = 6 Then
                            If text242 = "1" Then
                                e.Graphics.DrawString(x, myFont94, Brushes.Black, New RectangleF(text244222 - 4, k, text243222, Convert.ToSingle(row_h)), stringFormat94)
                            End If

                        ElseIf i1 = 7 Then
                            ' Column 7 reuses column 6's taa353 flag, font and rectangle, so both
                            ' values are drawn into the same box on each row.
                            If text242 = "1" Then
                                e.Graphics.DrawString(x, myFont94, Brushes.Black, New RectangleF(text244222 - 4, k, text243222, Convert.ToSingle(row_h)), stringFormat94)
                            End If
                        ElseIf i1 = 8 Then
                            If text253 = "1" Then
                                e.Graphics.DrawString(x, myFont95, Brushes.Black, New RectangleF(text255222 - 4, k, text254333, Convert.ToSingle(row_h)), stringFormat95)
                            End If
                        ElseIf i1 = 9 Then
                            If text266 = "1" Then
                                e.Graphics.DrawString(x, myFont96, Brushes.Black, New RectangleF(text268222 - 4, k, text267333, Convert.ToSingle(row_h)), stringFormat96)
                            End If
                        ElseIf i1 = 10 Then
                            ' Column 10 reuses column 9's taa371 settings in the same way, so both
                            ' values are drawn into one box.
                            If text266 = "1" Then
                                e.Graphics.DrawString(x, myFont96, Brushes.Black, New RectangleF(text268222 - 4, k, text267333, Convert.ToSingle(row_h)), stringFormat96)
                            End If
                        ElseIf i1 = 11 Then
                            If text278 = "1" Then
                                e.Graphics.DrawString(x, myFont97, Brushes.Black, New RectangleF(text282333 - 4, k, text281333, Convert.ToSingle(row_h)), stringFormat97)
                            End If
                        ElseIf i1 = 12 Then
                            If text291 = "1" Then
                                e.Graphics.DrawString(x, myFont98, Brushes.Black, New RectangleF(text293iol - 4, k, text292iol, Convert.ToSingle(row_h)), stringFormat98)
                            End If

                        ElseIf i1 = 13 Then
                            ' Columns 13 and 14 share the taa151 settings. When bas136 is "0" or
                            ' "1" and close_lan is "1", "2" or "3", exactly one of the two meets
                            ' its condition. Column 13 wins whenever close_lan is "1" or "3", or
                            ' when bas136 is "1". Column 14 is drawn only for bas136 "0" together
                            ' with close_lan "2".
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If text302 = "1" Then
                                    e.Graphics.DrawString(x, myFont99, Brushes.Black, New RectangleF(text304iol - 4, k, text303iol, Convert.ToSingle(row_h)), stringFormat99)
                                End If
                            End If
                        ElseIf i1 = 14 Then
                            If bas136 = "0" And close_lan = "2" Then
                                If text302 = "1" Then
                                    e.Graphics.DrawString(x, myFont99, Brushes.Black, New RectangleF(text304iol - 4, k, text303iol, Convert.ToSingle(row_h)), stringFormat99)
                                End If
                            End If
                        ElseIf i1 = 15 Then
                            If text315 = "1" Then
                                e.Graphics.DrawString(x, myFont110, Brushes.Black, New RectangleF(text317333 - 4, k, text316333, Convert.ToSingle(row_h)), stringFormat110)
                            End If
                        ElseIf i1 = 16 Then
                            If text328 = "1" Then
                                e.Graphics.DrawString(x, myFont111A, Brushes.Black, New RectangleF(text332333 - 4, k, text331333, Convert.ToSingle(row_h)), stringFormat111A)
                            End If
                        ElseIf i1 = 17 Then
                            If text341 = "1" Then
                                e.Graphics.DrawString(x, myFont112A, Brushes.Black, New RectangleF(text343here333 - 4, k, text342here333, Convert.ToSingle(row_h)), stringFormat112A)
                            End If
                        ElseIf i1 = 19 Then
                            If text352 = "1" Then
                                ' Column 19's rectangle is shifted 3 mm left, where every other
                                ' cell is shifted 4 mm.
                                e.Graphics.DrawString(x, myFont1117, Brushes.Black, New RectangleF(text354nnn - 3, k, text353, Convert.ToSingle(row_h)), stringFormat1117)
                            End If
                        ElseIf i1 = 20 Then
                            ' Grid columns 18 and 21 to 24, and any column past 30, have no branch
                            ' in this chain, so their cell values never print.
                            If text361 = "1" Then
                                e.Graphics.DrawString(x, myFont1118, Brushes.Black, New RectangleF(text363110 - 4, k, text362free99, Convert.ToSingle(row_h)), stringFormat1118)
                            End If
                        ElseIf i1 = 25 Then
                            ' Columns 25 and 26, and 28 and 29 below, follow the same one-of-two
                            ' rule as columns 13 and 14. Each pair shares one rectangle, and
                            ' bas136 with close_lan decides which column's value goes into it.
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If text372 = "1" Then
                                    e.Graphics.DrawString(x, myFont1119, Brushes.Black, New RectangleF(text374free - 4, k, text373free, Convert.ToSingle(row_h)), stringFormat1119)
                                End If
                            End If
                        ElseIf i1 = 26 Then
                            If bas136 = "0" And close_lan = "2" Then
                                If text372 = "1" Then
                                    e.Graphics.DrawString(x, myFont1119, Brushes.Black, New RectangleF(text374free - 4, k, text373free, Convert.ToSingle(row_h)), stringFormat1119)
                                End If
                            End If
                        ElseIf i1 = 27 Then
                            If text383 = "1" Then
                                e.Graphics.DrawString(x, myFont1119aqa, Brushes.Black, New RectangleF(text385free - 4, k, text384free, Convert.ToSingle(row_h)), stringFormat1119aqa)
                            End If
                        ElseIf i1 = 28 Then
                            If bas136 = "1" Or close_lan = "1" Or close_lan = "3" Then
                                If text394 = "1" Then
                                    e.Graphics.DrawString(x, myFont1119aqo, Brushes.Black, New RectangleF(text396free - 4, k, text395free, Convert.ToSingle(row_h)), stringFormat1119aqo)
                                End If
                            End If
                        ElseIf i1 = 29 Then
                            If bas136 = "0" And close_lan = "2" Then
                                If text394 = "1" Then
                                    e.Graphics.DrawString(x, myFont1119aqo, Brushes.Black, New RectangleF(text396free - 4, k, text395free, Convert.ToSingle(row_h)), stringFormat1119aqo)
                                End If
                            End If
                        ElseIf i1 = 30 Then
                            If text404 = "1" Then
                                e.Graphics.DrawString(x, myFont1119aqoA, Brushes.Black, New RectangleF(text406free - 4, k, text405free, Convert.ToSingle(row_h)), stringFormat1119aqoA)
                            End If

                        End If

                        '---------------------
                        If text426free = "1" Then
                            Inport_tabeea(DataGridView1(0, rowno).Value)
                            e.Graphics.DrawString(txt_62, myFont1108, Brushes.Black, New RectangleF(text428free - 4, k, text427free, Convert.ToSingle(row_h)), stringFormat1108)
                        End If
                    Next
                    '--------------------------------------------------------
                    k = k + Convert.ToSingle(row_h)

                Next

                ' The fields from here on use fixed positions from the layout row, not k. They
                ' land in the same place on every page, whatever number of rows were drawn.
                Dim text244b As String = data_row12.Item("taa206")
                Dim text245b As String = data_row12.Item("taa207")
                Dim text246b As String = data_row12.Item("taa208")
                Dim text247b As String = data_row12.Item("taa209")
                Dim text248b As String = data_row12.Item("taa210")
                Dim text251b As String = data_row12.Item("taa211")
                Dim text253b As String = data_row12.Item("taa212")
                Dim text254b As String = data_row12.Item("taa213")
                Dim text255b As String = data_row12.Item("taa214")
                Dim text256b As String = data_row12.Item("taa215")
                Dim text257b As String = data_row12.Item("taa216")
                Dim myFont13 = New Font(text251b, text253b, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat13 = New StringFormat()
                If text257b = "1" Then
                    stringFormat13.Alignment = StringAlignment.Far
                ElseIf text257b = "2" Then
                    stringFormat13.Alignment = StringAlignment.Center
                ElseIf text257b = "3" Then
                    stringFormat13.Alignment = StringAlignment.Near
                End If
                Dim textp7 = text244b
                If textp7 = "1" Then
                    ' Draws TextBox40's text, not trimmed, with the taa206–taa216 group.
                    g.DrawString(TextBox40.Text, myFont13, Brushes.Black, New RectangleF(text248b, text247b, text245b, text246b), stringFormat13)
                End If
                '---------------------------
                Dim text263444 As String = data_row12.Item("taa654")
                Dim text264444 As String = data_row12.Item("taa655")
                Dim text266444 As String = data_row12.Item("taa656")
                Dim text267444 As String = data_row12.Item("taa657")
                Dim text268444 As String = data_row12.Item("taa658")
                Dim text269444 As String = data_row12.Item("taa659")
                Dim text271444 As String = data_row12.Item("taa660")
                Dim text272444 As String = data_row12.Item("taa661")
                Dim text274444 As String = data_row12.Item("taa662")
                Dim text275444 As String = data_row12.Item("taa663")
                Dim text277444 As String = data_row12.Item("taa664")
                Dim myFont12 = New Font(text269444, text271444, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat12 = New StringFormat()
                If text277444 = "1" Then
                    stringFormat12.Alignment = StringAlignment.Far
                ElseIf text277444 = 2 Then
                    stringFormat12.Alignment = StringAlignment.Center
                ElseIf text277444 = 3 Then
                    stringFormat12.Alignment = StringAlignment.Near
                End If
                Dim textp6 = text263444
                If textp6 = "1" Then
                    ' Draws Label25's trimmed text with the taa654–taa664 group.
                    g.DrawString(Label25.Text.Trim, myFont12, Brushes.Black, New RectangleF(text268444, text267444, text264444, text266444), stringFormat12)
                End If

                '-------------------------
                Dim text204b As String = data_row12.Item("taa217")
                Dim text205a As String = data_row12.Item("taa218")
                Dim text206a As String = data_row12.Item("taa219")
                Dim text207a As String = data_row12.Item("taa220")
                Dim text208a As String = data_row12.Item("taa221")
                Dim text211a As String = data_row12.Item("taa222")
                Dim text212a As String = data_row12.Item("taa223")
                Dim text213a As String = data_row12.Item("taa224")
                Dim text214a As String = data_row12.Item("taa225")
                Dim text215a As String = data_row12.Item("taa226")
                Dim text216a As String = data_row12.Item("taa227")
                Dim myFont4 = New Font(text211a, text212a, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat4 = New StringFormat()
                If text216a = "1" Then
                    stringFormat4.Alignment = StringAlignment.Far
                ElseIf text216a = "2" Then
                    stringFormat4.Alignment = StringAlignment.Center
                ElseIf text216a = "3" Then
                    stringFormat4.Alignment = StringAlignment.Near
                End If
                Dim textp2 = text204b
                If textp2 = "1" Then
                    ' Draws TextBox6's trimmed text with the taa217–taa227 group.
                    g.DrawString(TextBox6.Text.Trim, myFont4, Brushes.Black, New RectangleF(text208a, text207a, text205a, text206a), stringFormat4)
                End If
                '----------------------
                Dim text312a As String = data_row12.Item("taa320")
                Dim text313a As String = data_row12.Item("taa321")
                Dim text314a As String = data_row12.Item("taa322")
                Dim text315aa As String = data_row12.Item("taa323")
                Dim text316a As String = data_row12.Item("taa324")
                Dim text317a As String = data_row12.Item("taa325")
                Dim text318a As String = data_row12.Item("taa326")
                Dim text321aaa As String = data_row12.Item("taa327")
                Dim text322aaa As String = data_row12.Item("taa328")
                Dim text323aaa As String = data_row12.Item("taa329")
                Dim text324aaa As String = data_row12.Item("taa330")
                Dim myFont14 = New Font(text317a, text318a, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat14 = New StringFormat()
                If text324aaa = "1" Then
                    stringFormat14.Alignment = StringAlignment.Far
                ElseIf text324aaa = "2" Then
                    stringFormat14.Alignment = StringAlignment.Center
                ElseIf text324aaa = "3" Then
                    stringFormat14.Alignment = StringAlignment.Near
                End If
                Dim textp8 = text312a
                If textp8 = "1" Then
                    ' Draws Label22's text with the taa320–taa330 group.
                    g.DrawString(Label22.Text, myFont14, Brushes.Black, New RectangleF(text316a, text315aa, text313a, text314a), stringFormat14)
                End If
                '--------------------------
                Dim text226a As String = data_row12.Item("taa228")
                Dim text222a As String = data_row12.Item("taa229")
                Dim text223a As String = data_row12.Item("taa230")
                Dim text224a As String = data_row12.Item("taa231")
                Dim text225a As String = data_row12.Item("taa232")
                Dim text227a As String = data_row12.Item("taa233")
                Dim text228a As String = data_row12.Item("taa234")
                Dim text231a As String = data_row12.Item("taa235")
                Dim text232a As String = data_row12.Item("taa236")
                Dim text233a As String = data_row12.Item("taa237")
                Dim text234a As String = data_row12.Item("taa238")
                Dim myFont3 = New Font(text227a, text228a, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat3 = New StringFormat()
                If text234a = "1" Then
                    stringFormat3.Alignment = StringAlignment.Far
                ElseIf text234a = "2" Then
                    stringFormat3.Alignment = StringAlignment.Center
                ElseIf text234a = "3" Then
                    stringFormat3.Alignment = StringAlignment.Near
                End If
                Dim textp1 = text226a
                If textp1 = "1" Then
                    ' Draws TextBox17's trimmed text with the taa228–taa238 group. TextBox17 also
                    ' feeds text167, count10 and the discount values below.
                    g.DrawString(TextBox17.Text.Trim, myFont3, Brushes.Black, New RectangleF(text225a, text224a, text222a, text223a), stringFormat3)
                End If
                '-------------------------------
                Dim text285 As String = data_row12.Item("taa239")
                Dim text286c As String = data_row12.Item("taa240")
                Dim text287c As String = data_row12.Item("taa241")
                Dim text288a As String = data_row12.Item("taa242")
                Dim text289a As String = data_row12.Item("taa243")
                Dim text292 As String = data_row12.Item("taa244")
                Dim text293 As String = data_row12.Item("taa245")
                Dim text295 As String = data_row12.Item("taa246")
                Dim text296a As String = data_row12.Item("taa247")
                Dim text297a As String = data_row12.Item("taa248")
                Dim text298aa As String = data_row12.Item("taa249")
                Dim myFont6 = New Font(text292, text293, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat6 = New StringFormat()
                If text298aa = "1" Then
                    stringFormat6.Alignment = StringAlignment.Far
                ElseIf text298aa = "2" Then
                    stringFormat6.Alignment = StringAlignment.Center
                ElseIf text298aa = "3" Then
                    stringFormat6.Alignment = StringAlignment.Near
                End If
                Dim textp4 = text285
                If textp4 = "1" Then
                    ' Draws text167, the Get_String_A result for TextBox17 plus ComboBox3's text,
                    ' with the taa239–taa249 group.
                    g.DrawString(text167, myFont6, Brushes.Black, New RectangleF(text289a, text288a, text286c, text287c), stringFormat6)
                End If
                '-----------------------------------
                Dim text255A As String = data_row12.Item("taa250")
                Dim text256A As String = data_row12.Item("taa251")
                Dim text257A As String = data_row12.Item("taa252")
                Dim text258A As String = data_row12.Item("taa253")
                Dim text262A As String = data_row12.Item("taa254")
                Dim text272A As String = data_row12.Item("taa255")
                Dim text282A As String = data_row12.Item("taa256")
                Dim text286d As String = data_row12.Item("taa257")
                Dim text287d As String = data_row12.Item("taa258")
                Dim text288d As String = data_row12.Item("taa259")
                Dim text289d As String = data_row12.Item("taa260")
                Dim myFont21 = New Font(text272A, text282A, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat21 = New StringFormat()
                If text289d = "1" Then
                    stringFormat21.Alignment = StringAlignment.Far
                ElseIf text289d = "2" Then
                    stringFormat21.Alignment = StringAlignment.Center
                ElseIf text289d = "3" Then
                    stringFormat21.Alignment = StringAlignment.Near
                End If
                Dim textp9 = text255A
                If textp9 = "1" Then
                    ' Draws ToolStripLabel3's text with the taa250–taa260 group.
                    g.DrawString(ToolStripLabel3.Text, myFont21, Brushes.Black, New RectangleF(text262A, text258A, text256A, text257A), stringFormat21)
                End If
                '-----------------------------------------
                Dim text304A As String = data_row12.Item("taa261")
                Dim text305A As String = data_row12.Item("taa262")
                Dim text306A As String = data_row12.Item("taa263")
                Dim text311A As String = data_row12.Item("taa264")
                Dim text312e As String = data_row12.Item("taa265")
                Dim text313e As String = data_row12.Item("taa266")
                Dim text314AA As String = data_row12.Item("taa267")
                Dim text315A As String = data_row12.Item("taa268")
                Dim text321A As String = data_row12.Item("taa269")
                Dim text324A As String = data_row12.Item("taa270")
                Dim text331e As String = data_row12.Item("taa271")
                Dim myFont31 = New Font(text313e, text314AA, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat31 = New StringFormat()
                If text331e = "1" Then
                    stringFormat31.Alignment = StringAlignment.Far
                ElseIf text331e = "2" Then
                    stringFormat31.Alignment = StringAlignment.Center
                ElseIf text331e = "3" Then
                    stringFormat31.Alignment = StringAlignment.Near
                End If
                Dim textp99 = text304A
                If textp99 = "1" Then
                    ' Draws ToolStripComboBox3's visible text with the taa261–taa271 group.
                    g.DrawString(ToolStripComboBox3.Text, myFont31, Brushes.Black, New RectangleF(text312e, text311A, text305A, text306A), stringFormat31)
                End If
                '-------------------------
                Dim count10 As Decimal
                ' Val reads the leading number of each text with "." as the decimal point and
                ' returns 0 when there is none. Label29 "150" and TextBox17 "120" give 30. An
                ' empty TextBox17 gives the whole of Label29.
                count10 = Val(Label29.Text) - Val(TextBox17.Text.Trim)
                Dim text338Aa As String = data_row12.Item("taa272")
                Dim text339 As String = data_row12.Item("taa273")
                Dim text3410 As String = data_row12.Item("taa274")
                Dim text341A As String = data_row12.Item("taa275")
                Dim text341Al As String = data_row12.Item("taa276")
                Dim text342Al As String = data_row12.Item("taa277")
                Dim text343Al As String = data_row12.Item("taa278")
                Dim text344Al As String = data_row12.Item("taa279")
                Dim text345El As String = data_row12.Item("taa280")
                Dim text346Ebry As String = data_row12.Item("taa281")
                Dim text348Ebry As String = data_row12.Item("taa282")
                Dim myFont32 = New Font(text342Al, text343Al, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat32 = New StringFormat()
                If text348Ebry = "1" Then
                    stringFormat32.Alignment = StringAlignment.Far
                ElseIf text348Ebry = "2" Then
                    stringFormat32.Alignment = StringAlignment.Center
                ElseIf text348Ebry = "3" Then
                    stringFormat32.Alignment = StringAlignment.Near
                End If
                Dim textp119 = text338Aa
                If textp119 = "1" Then
                    ' count10 is a Decimal and is turned into text for DrawString with default
                    ' formatting, unlike the discount amount, which uses countn. It uses the
                    ' taa272–taa282 group, placed at x taa276 and y taa275.
                    g.DrawString(count10, myFont32, Brushes.Black, New RectangleF(text341Al, text341A, text339, text3410), stringFormat32)
                End If
                '-------------------------
                Dim text362A As String = data_row12.Item("taa283")
                Dim text363A As String = data_row12.Item("taa284")
                Dim text364A As String = data_row12.Item("taa285")
                Dim text365A As String = data_row12.Item("taa286")
                Dim text366A As String = data_row12.Item("taa287")
                Dim text367A As String = data_row12.Item("taa288")
                Dim text368A As String = data_row12.Item("taa289")
                Dim text369A As String = data_row12.Item("taa290")
                Dim text3711A As String = data_row12.Item("taa291")
                Dim text3712A As String = data_row12.Item("taa292")
                Dim text3713A As String = data_row12.Item("taa293")
                Dim text3714A As String = data_row12.Item("taa294")
                Dim myFont51 = New Font(text368A, text369A, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat51 = New StringFormat()
                If text3714A = "1" Then
                    stringFormat51.Alignment = StringAlignment.Far
                ElseIf text3714A = "2" Then
                    stringFormat51.Alignment = StringAlignment.Center
                ElseIf text3714A = "3" Then
                    stringFormat51.Alignment = StringAlignment.Near
                End If
                Dim textp114A = text362A
                If textp114A = "1" Then
                    ' A static caption stored in taa284 is drawn with the taa283–taa294 group. The
                    ' font name is in taa290 and the size in taa291, and the alignment code is
                    ' taa294.
                    g.DrawString(text363A, myFont51, Brushes.Black, New RectangleF(text367A, text366A, text364A, text365A), stringFormat51)
                End If
                '----------------------------
                Dim text3833a As String = data_row12.Item("taa295")
                Dim text3844a As String = data_row12.Item("taa296")
                Dim text3855 As String = data_row12.Item("taa297")
                Dim text3866 As String = data_row12.Item("taa298")
                Dim text3877 As String = data_row12.Item("taa299")
                Dim text3888 As String = data_row12.Item("taa300")
                Dim text3899 As String = data_row12.Item("taa301")
                Dim text391aa As String = data_row12.Item("taa302")
                Dim text392aa As String = data_row12.Item("taa303")
                Dim text393a As String = data_row12.Item("taa304")
                Dim text394a As String = data_row12.Item("taa305")
                Dim text396a As String = data_row12.Item("taa306")
                Dim myFont81 = New Font(text3899, text391aa, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat81 = New StringFormat()
                If text396a = "1" Then
                    stringFormat81.Alignment = StringAlignment.Far
                ElseIf text396a = "2" Then
                    stringFormat81.Alignment = StringAlignment.Center
                ElseIf text396a = "3" Then
                    stringFormat81.Alignment = StringAlignment.Near
                End If
                Dim textp81aa = text3833a
                If textp81aa = "1" Then
                    ' Another static caption, stored in taa296 and drawn with the taa295–taa306
                    ' group. The font is in taa301 and taa302, and the alignment in taa306.
                    g.DrawString(text3844a, myFont81, Brushes.Black, New RectangleF(text3888, text3877, text3855, text3866), stringFormat81)
                End If
                '----------------------------
                Dim text501 As String = data_row12.Item("taa307")
                Dim text502 As String = data_row12.Item("taa308")
                Dim text503 As String = data_row12.Item("taa309")
                Dim text504 As String = data_row12.Item("taa310")
                Dim text505 As String = data_row12.Item("taa311")
                Dim text506 As String = data_row12.Item("taa312")
                Dim text507 As String = data_row12.Item("taa313")
                Dim text508 As String = data_row12.Item("taa314")
                Dim text509 As String = data_row12.Item("taa315")
                Dim text510 As String = data_row12.Item("taa316")
                Dim text511 As String = data_row12.Item("taa317")
                Dim text512 As String = data_row12.Item("taa318")
                Dim myFont33 = New Font(text507, text508, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat33 = New StringFormat()
                If text512 = "1" Then
                    stringFormat33.Alignment = StringAlignment.Far
                ElseIf text512 = "2" Then
                    stringFormat33.Alignment = StringAlignment.Center
                ElseIf text512 = "3" Then
                    stringFormat33.Alignment = StringAlignment.Near
                End If
                If text501 = "1" Then
                    ' Static caption taa308, placed at x taa312, y taa311, width taa309 and height
                    ' taa310. The font comes from taa313 and taa314.
                    g.DrawString(text502, myFont33, Brushes.Black, New RectangleF(text506, text505, text503, text504), stringFormat33)
                End If
                '----------------------------
                Dim text513 As String = data_row12.Item("taa665")
                Dim text514 As String = data_row12.Item("taa666")
                Dim text515 As String = data_row12.Item("taa667")
                Dim text516 As String = data_row12.Item("taa668")
                Dim text517 As String = data_row12.Item("taa669")
                Dim text518 As String = data_row12.Item("taa670")
                Dim text519 As String = data_row12.Item("taa671")
                Dim text520 As String = data_row12.Item("taa672")
                Dim text521 As String = data_row12.Item("taa673")
                Dim text522 As String = data_row12.Item("taa674")
                Dim text523 As String = data_row12.Item("taa675")
                Dim text524 As String = data_row12.Item("taa676")
                ' This font and the next two take their size from taa314, the size column of the
                ' previous group, and only their font name from their own group.
                Dim myFont34 = New Font(text519, text508, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat34 = New StringFormat()
                If text524 = "1" Then
                    stringFormat34.Alignment = StringAlignment.Far
                ElseIf text524 = 2 Then
                    stringFormat34.Alignment = StringAlignment.Center
                ElseIf text524 = 3 Then
                    stringFormat34.Alignment = StringAlignment.Near
                End If
                If text513 = "1" Then
                    ' Static caption taa666 is drawn at x taa670, y taa669, width taa667 and
                    ' height taa668.
                    g.DrawString(text514, myFont34, Brushes.Black, New RectangleF(text518, text517, text515, text516), stringFormat34)
                End If
                '----------------------------
                Dim text525 As String = data_row12.Item("taa677")
                Dim text526 As String = data_row12.Item("taa678")
                Dim text527 As String = data_row12.Item("taa679")
                Dim text528 As String = data_row12.Item("taa680")
                Dim text529 As String = data_row12.Item("taa681")
                Dim text530 As String = data_row12.Item("taa682")
                Dim text531 As String = data_row12.Item("taa683")
                Dim text532 As String = data_row12.Item("taa684")
                Dim text533 As String = data_row12.Item("taa685")
                Dim text534 As String = data_row12.Item("taa686")
                Dim text535 As String = data_row12.Item("taa678")
                Dim text536 As String = data_row12.Item("taa688")
                Dim myFont35 = New Font(text531, text508, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat35 = New StringFormat()
                If text536 = "1" Then
                    stringFormat35.Alignment = StringAlignment.Far
                ElseIf text536 = 2 Then
                    stringFormat35.Alignment = StringAlignment.Center
                ElseIf text536 = 3 Then
                    stringFormat35.Alignment = StringAlignment.Near
                End If
                If text525 = "1" Then
                    ' Static caption taa678 is drawn at x taa682, y taa681, width taa679 and
                    ' height taa680. The font name comes from taa683.
                    g.DrawString(text526, myFont35, Brushes.Black, New RectangleF(text530, text529, text527, text528), stringFormat35)
                End If
                '----------------------------
                Dim text537 As String = data_row12.Item("taa689")
                Dim text538 As String = data_row12.Item("taa690")
                Dim text539 As String = data_row12.Item("taa691")
                Dim text540 As String = data_row12.Item("taa692")
                Dim text541 As String = data_row12.Item("taa693")
                Dim text542 As String = data_row12.Item("taa694")
                Dim text543 As String = data_row12.Item("taa695")
                Dim text544 As String = data_row12.Item("taa696")
                Dim text545 As String = data_row12.Item("taa697")
                Dim text546 As String = data_row12.Item("taa698")
                Dim text547 As String = data_row12.Item("taa699")
                Dim text548 As String = data_row12.Item("taa700")
                Dim myFont36 = New Font(text543, text508, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                Dim stringFormat36 = New StringFormat()
                If text548 = "1" Then
                    stringFormat36.Alignment = StringAlignment.Far
                ElseIf text548 = 2 Then
                    stringFormat36.Alignment = StringAlignment.Center
                ElseIf text548 = 3 Then
                    stringFormat36.Alignment = StringAlignment.Near
                End If
                If text537 = "1" Then
                    ' Static caption taa690 is drawn at x taa694, y taa693, width taa691 and
                    ' height taa692. The font name comes from taa695.
                    g.DrawString(text538, myFont36, Brushes.Black, New RectangleF(text542, text541, text539, text540), stringFormat36)
                End If

                '_______________________________________________________طبع كلمة خصم_______________________________________________
                '_______________________________________________________طبع كلمة خصم_______________________________________________
                '_______________________________________________________طبع كلمة خصم_______________________________________________
                '*************************************************************************************
                If data_row12("taa331") = "1" Then
                    ' When Label41 is hidden, its text is overwritten with TextBox17's trimmed
                    ' text. That change stays on the form after printing, and the discount
                    ' difference below then comes out as 0.
                    If Label41.Visible = False Then
                        Label41.Text = TextBox17.Text.Trim
                    End If
                    Dim text3784a As String = data_row12.Item("taa331")
                    ' The first discount group places Label41's text at x taa335, y taa334, width
                    ' taa332 and height taa333. Its font comes from taa336 and taa337, and its
                    ' alignment code from taa341.
                    Dim text4851 As String = data_row12.Item("taa332")  ' ترتيبات خصم 
                    Dim text4852 As String = data_row12.Item("taa333")
                    Dim text4853 As String = data_row12.Item("taa334")
                    Dim text4854 As String = data_row12.Item("taa335")
                    Dim text4855 As String = data_row12.Item("taa336")
                    Dim text4856 As String = data_row12.Item("taa337")
                    Dim text4858 As String = data_row12.Item("taa338")
                    Dim text4859 As String = data_row12.Item("taa339")
                    Dim text48510 As String = data_row12.Item("taa340")
                    Dim loc_par7 As String = data_row12.Item("taa341")
                    Dim myFont7 = New Font(text4855, text4856, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                    Dim stringFormat7 = New StringFormat()
                    If loc_par7 = "1" Then
                        stringFormat7.Alignment = StringAlignment.Far
                    ElseIf loc_par7 = "2" Then
                        stringFormat7.Alignment = StringAlignment.Center
                    ElseIf loc_par7 = "3" Then
                        stringFormat7.Alignment = StringAlignment.Near
                    End If

                    Dim text4857 As String = data_row12.Item("taa342")
                    ' The second discount group places the computed difference at x taa346, y
                    ' taa345, width taa343 and height taa344. Its font comes from taa347 and
                    ' taa348, and its alignment code from taa352.
                    Dim text48512 As String = data_row12.Item("taa343")
                    Dim text48513 As String = data_row12.Item("taa344")
                    Dim text48514 As String = data_row12.Item("taa345")
                    Dim text4859213 As String = data_row12.Item("taa346")
                    Dim text48515 As String = data_row12.Item("taa347")
                    Dim text48516 As String = data_row12.Item("taa348")
                    Dim text48517 As String = data_row12.Item("taa349")
                    Dim text48518 As String = data_row12.Item("taa350")
                    Dim text48519 As String = data_row12.Item("taa351")
                    Dim text48520 As String = data_row12.Item("taa352")
                    Dim myFont10 = New Font(text48515, text48516, FontStyle.Bold, Drawing.GraphicsUnit.Point)
                    Dim stringFormat10 = New StringFormat()
                    If text48520 = "1" Then
                        stringFormat10.Alignment = StringAlignment.Far
                    ElseIf text48520 = "2" Then
                        stringFormat10.Alignment = StringAlignment.Center
                    ElseIf text48520 = "3" Then
                        stringFormat10.Alignment = StringAlignment.Near
                    End If
                    g.DrawString(Label41.Text.Trim, myFont7, Brushes.Black, New RectangleF(text4854, text4853, text4851, text4852), stringFormat7)
                    ' The difference is TextBox17 minus Label41, both read with Val. TextBox17
                    ' "250" and a visible Label41 "200" give 50. A hidden Label41 was just set
                    ' from TextBox17, so the result is 0.
                    Dim text493211 As Decimal = Val(TextBox17.Text.Trim) - Val(Label41.Text.Trim)
                    text493211.ToString(countn)
                    ' The Decimal is converted to text with the countn format and the current culture when drawn.
                    g.DrawString(text493211.ToString(countn), myFont10, Brushes.Black, New RectangleF(text4859213, text48514, text48512, text48513), stringFormat10)
                End If
            End If
            '-------------------------------------------------------- end staments -----------------------------------------

        Catch ex As Exception
            ' Any exception not caught by the inner Try ends this page early and shows the
            ' message. If it happens after HasMorePages was set to True, the print job still asks
            ' for the next page. That page then starts after the to_row already chosen, so rows
            ' left undrawn here are not printed again.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2679")
        End Try

    End Sub


End Class
