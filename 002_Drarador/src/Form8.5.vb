' Draws one printed page for Form8 by fetching a single layout row from drarador014 and placing up
' to eighteen values on the page at positions stored in that row. The PrintPage handler first
' selects the layout row, either the one marked by taa164 or the one keyed by temp1, always
' together with a fixed taa02 value and snnb3. Each value then follows the same pattern: a flag
' column decides whether it is drawn, two columns give font family and point size, one gives
' alignment, and four give the rectangle in millimetres. Values come from text boxes, labels, a
' combo box, the two date pickers, the first row of DataGrid1 and text stored in the layout row
' itself.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb


Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once for each page PrintDocument1 asks for; e.HasMorePages is never set, so it stays
    ''' False and every job ends after this one page. temp1, snnb3, countn and bas42 are read but
    ''' not assigned in this handler, so they must already hold the values for the document being
    ''' printed. strSQL12, data_adapter12, data_set12, kk12 and data_row12 are overwritten on every
    ''' page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim mtam13a As String
            Dim Nam_tbl13a As Integer
            ' Fixed value matched against taa02 in both queries, so only layout rows carrying this
            ' value are considered, whatever temp1 holds.
            mtam13a = "سند"

            Dim gg13a1 As Graphics = e.Graphics
            ' With millimetres as the page unit, every rectangle coordinate and size read from the
            ' layout row is a millimetre figure. Font sizes stay in points because each Font below
            ' is built with GraphicsUnit.Point, which the page unit does not rescale.
            gg13a1.PageUnit = GraphicsUnit.Millimeter

            Dim myds1, myde1 As String
            Dim mysum1, mysum2 As Decimal


            ' Format with a custom pattern uses the current culture, and the '/' in the pattern is
            ' replaced by that culture's date separator, so the printed text follows the machine's
            ' regional settings. myds1 is drawn by the taa51 group and myde1 by the taa187 group.
            myds1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            myde1 = Format(DateTimePicker3.Value, "yyyy/MM/dd")

            Dim m11 As Integer
            m11 = 1

            ' When temp1 is exactly "d" the layout is chosen by the taa164 marker instead of by
            ' key; any other value, including Nothing, is matched against taa04.
            If temp1 = "d" Then
                ' m11 is concatenated into the SQL text, so this query always compares taa164 with
                ' the literal '1'; the @taa04 parameter is still bound below but this statement
                ' does not reference it.
                strSQL12 = "select * from drarador014 where taa164 = '" & m11 & "' and taa02= @taa02 and taa05= @taa05"
            Else
                strSQL12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05"
            End If

            ' Fill opens a closed connection for the query and returns it to its closed state
            ' afterwards, so no explicit Open or Close is needed around it.
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            ' Appending "" turns a Nothing temp1 or snnb3 into an empty string, so each parameter
            ' value is a String. The same three parameters are bound whichever query text was
            ' chosen.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", temp1 & "")
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", mtam13a)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", snnb3 & "")
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)

            ' kk12 is the index of the last returned row, or -1 when the query returns nothing.
            ' When several rows match, only the last one in result order is used as the layout.
            kk12 = data_set12.Tables(0).Rows.Count - 1

            ' With no matching layout row nothing is drawn and the job is not cancelled, so a
            ' blank page is printed.
            If kk12 >= 0 Then

                data_row12 = data_set12.Tables(0).Rows(kk12)

                Dim gun11 As String
                Dim dir11, he11, ue11, te11, xs11, ys11, po11, gp11, fonts11, ff11, al11 As String

                ' Each Item read is assigned to a String, so a DBNull in any column read here
                ' throws InvalidCastException, which the Catch turns into a cancelled job. In this
                ' first group the printed text is the stored taa07 value and taa06 is its draw
                ' flag.
                gun11 = data_row12.Item("taa06")
                dir11 = data_row12.Item("taa07")
                he11 = data_row12.Item("taa08")
                ue11 = data_row12.Item("taa09")
                te11 = data_row12.Item("taa10")
                xs11 = data_row12.Item("taa11")
                ys11 = data_row12.Item("taa12")
                fonts11 = data_row12.Item("taa13")
                gp11 = data_row12.Item("taa14")
                po11 = data_row12.Item("taa15")
                ff11 = data_row12.Item("taa16")
                al11 = data_row12.Item("taa17")


                ' New Font receives the strings from taa12 as family name and taa13 as size; the
                ' size is converted to Single, so taa13 must hold a number such as 10, and
                ' non-numeric text throws. A family name that matches no installed font makes GDI+
                ' fall back to a default family rather than fail.
                Dim fama11 As New Font(ys11, fonts11, FontStyle.Bold, GraphicsUnit.Point)
                Dim bp11 As StringFormat = New StringFormat()
                ' Alignment codes: 1 is Far, 2 is Center, 3 is Near, applied horizontally inside
                ' the rectangle; with no right-to-left flag set, Far means the right edge. Any
                ' other number leaves the StringFormat default, Near. The string is compared with
                ' the integer 1, so VB converts it to a number and non-numeric text throws. The
                ' same mapping repeats in every group below.
                If al11 = 1 Then
                    bp11.Alignment = StringAlignment.Far
                ElseIf al11 = 2 Then
                    bp11.Alignment = StringAlignment.Center
                ElseIf al11 = 3 Then
                    bp11.Alignment = StringAlignment.Near
                End If

                ' Draw flag: only the value 1 prints the field; any other number skips it. Its
                ' columns are still read and its font still built, so a bad value in a hidden
                ' field's columns still cancels the page.
                If gun11 = 1 Then
                    ' RectangleF takes x, y, width and height, here taa11, taa10, taa08 and taa09
                    ' converted to Single. For example taa11=20, taa10=35, taa08=80, taa09=10
                    ' gives a box 20 mm right and 35 mm down from the graphics origin, 80 mm wide
                    ' and 10 mm tall. Text that does not fit wraps inside the box and is clipped
                    ' at its edge.
                    gg13a1.DrawString(dir11, fama11, Brushes.Black, New System.Drawing.RectangleF(xs11, te11, he11, ue11), bp11)
                End If


                Dim juno11 As Integer
                juno11 = 470
                Dim value11 As String
                Dim sy11, asi11, itm11, itn11, puo11, lop11, ffg11 As String
                Dim rt11, rty11, yui11, asd11, fgh11, gui11, fonts211, hyu11, ty211, ure11 As String

                ' Second group: flag taa18, rectangle taa22 (x), taa21 (y), taa19 (width), taa20
                ' (height), font taa23 and taa24, alignment taa28.
                value11 = data_row12.Item("taa18")
                sy11 = data_row12.Item("taa19")
                asi11 = data_row12.Item("taa20")
                itm11 = data_row12.Item("taa21")
                itn11 = data_row12.Item("taa22")
                puo11 = data_row12.Item("taa23")
                lop11 = data_row12.Item("taa24")
                ffg11 = data_row12.Item("taa25")
                rt11 = data_row12.Item("taa26")
                rty11 = data_row12.Item("taa27")
                yui11 = data_row12.Item("taa28")

                Dim pas11 As New Font(puo11, lop11, FontStyle.Bold, GraphicsUnit.Point)
                Dim ur11 As StringFormat = New StringFormat()
                If yui11 = 1 Then
                    ur11.Alignment = StringAlignment.Far
                ElseIf yui11 = 2 Then
                    ur11.Alignment = StringAlignment.Center
                ElseIf yui11 = 3 Then
                    ur11.Alignment = StringAlignment.Near
                End If

                If value11 = 1 Then
                    ' Val reads only the leading numeric part of the trimmed TextBox1 text, and
                    ' the resulting Double is converted back to text for drawing. So "1500" prints
                    ' 1500, "12abc" prints 12, empty or non-numeric text prints 0, and a group
                    ' separator stops the scan, so "1,500" prints 1.
                    gg13a1.DrawString(Val(TextBox1.Text.Trim), pas11, Brushes.Black, New System.Drawing.RectangleF(itn11, itm11, sy11, asi11), ur11)
                End If

                juno11 = juno11 + 5
                Dim val21 As String
                Dim ghi11, jki112, jkl11, zxc11, txc11, cix11, bci11, tu11, qw11 As String
                Dim fon11, gon11, fon211, xoc11, tyu11, uyt11, yit11, tex11, yit12 As String

                ' Third group draws the trimmed TextBox3 text: flag taa29, rectangle taa33 (x),
                ' taa32 (y), taa30 (width), taa31 (height), font taa34 and taa35, alignment taa39.
                val21 = data_row12.Item("taa29")
                ghi11 = data_row12.Item("taa30")
                jki112 = data_row12.Item("taa31")
                jkl11 = data_row12.Item("taa32")
                zxc11 = data_row12.Item("taa33")
                txc11 = data_row12.Item("taa34")
                cix11 = data_row12.Item("taa35")
                bci11 = data_row12.Item("taa36")
                tu11 = data_row12.Item("taa37")
                qw11 = data_row12.Item("taa38")
                fon11 = data_row12.Item("taa39")


                Dim asf11 As New Font(txc11, cix11, FontStyle.Bold, GraphicsUnit.Point)
                Dim ui11 As StringFormat = New StringFormat()
                If fon11 = 1 Then
                    ui11.Alignment = StringAlignment.Far
                ElseIf fon11 = 2 Then
                    ui11.Alignment = StringAlignment.Center
                ElseIf fon11 = 3 Then
                    ui11.Alignment = StringAlignment.Near
                End If

                If val21 = 1 Then
                    gg13a1.DrawString(TextBox3.Text.Trim, asf11, Brushes.Black, New System.Drawing.RectangleF(zxc11, jkl11, ghi11, jki112), ui11)
                End If

                juno11 = juno11 + 7
                Dim value9 As String
                Dim teb9, gun9, toy9, sam9, itm9, rye9, seb9, ich9, ger9 As String
                Dim teghy9, mey9, mier9, kiar9, sareh9 As String

                ' Fourth group draws the trimmed TextBox2 text: flag taa40, rectangle taa44 (x),
                ' taa43 (y), taa41 (width), taa42 (height), font taa45 and taa46, alignment taa50.
                value9 = data_row12.Item("taa40")
                teb9 = data_row12.Item("taa41")
                gun9 = data_row12.Item("taa42")
                toy9 = data_row12.Item("taa43")
                sam9 = data_row12.Item("taa44")
                itm9 = data_row12.Item("taa45")
                rye9 = data_row12.Item("taa46")
                seb9 = data_row12.Item("taa47")
                ich9 = data_row12.Item("taa48")
                ger9 = data_row12.Item("taa49")
                teghy9 = data_row12.Item("taa50")


                Dim sidna9 As New Font(itm9, rye9, FontStyle.Bold, GraphicsUnit.Point)
                Dim ui9 As StringFormat = New StringFormat()
                If teghy9 = 1 Then
                    ui9.Alignment = StringAlignment.Far
                ElseIf teghy9 = 2 Then
                    ui9.Alignment = StringAlignment.Center
                ElseIf teghy9 = 3 Then
                    ui9.Alignment = StringAlignment.Near
                End If

                If value9 = 1 Then
                    gg13a1.DrawString(TextBox2.Text.Trim, sidna9, Brushes.Black, New System.Drawing.RectangleF(sam9, toy9, teb9, gun9), ui9)
                End If

                juno11 = juno11 + 6
                Dim gozi11, soozan11, valo11, koz11, gha11, po11ul, asrar11, keu11, beow11, arsh11 As String
                Dim haro11, var11, forodo11, fonts11kesh, asas11 As String

                ' Fifth group prints myds1, the DateTimePicker1 date: flag taa51, rectangle taa55
                ' (x), taa54 (y), taa52 (width), taa53 (height), font taa56 and taa57, alignment
                ' taa61.
                gozi11 = data_row12.Item("taa51")
                soozan11 = data_row12.Item("taa52")
                valo11 = data_row12.Item("taa53")
                koz11 = data_row12.Item("taa54")
                gha11 = data_row12.Item("taa55")
                po11ul = data_row12.Item("taa56")
                asrar11 = data_row12.Item("taa57")
                keu11 = data_row12.Item("taa58")
                beow11 = data_row12.Item("taa59")
                arsh11 = data_row12.Item("taa60")
                haro11 = data_row12.Item("taa61")


                Dim mojodi11 As New Font(po11ul, asrar11, FontStyle.Bold, GraphicsUnit.Point)
                Dim vorod11 As StringFormat = New StringFormat()
                If haro11 = 1 Then
                    vorod11.Alignment = StringAlignment.Far
                ElseIf haro11 = 2 Then
                    vorod11.Alignment = StringAlignment.Center
                ElseIf haro11 = 3 Then
                    vorod11.Alignment = StringAlignment.Near
                End If

                If gozi11 = 1 Then
                    gg13a1.DrawString(myds1, mojodi11, Brushes.Black, New System.Drawing.RectangleF(gha11, koz11, soozan11, valo11), vorod11)
                End If

                juno11 = juno11 + 7
                Dim khor11, pio11, ghat11, mend11, oyer911, d11, az11, tup911, knon911, mash911, amar11l As String
                Dim vaz11, mamF11, jozf11, d1ocs1lh, mashk11 As String

                ' Sixth group prints the first grid cell: flag taa62, rectangle taa66 (x), taa65
                ' (y), taa63 (width), taa64 (height), font taa67 and taa68, alignment taa72.
                khor11 = data_row12.Item("taa62")
                pio11 = data_row12.Item("taa63")
                ghat11 = data_row12.Item("taa64")
                mend11 = data_row12.Item("taa65")
                oyer911 = data_row12.Item("taa66")
                d11 = data_row12.Item("taa67")
                az11 = data_row12.Item("taa68")
                tup911 = data_row12.Item("taa69")
                knon911 = data_row12.Item("taa70")
                mash911 = data_row12.Item("taa71")
                amar11l = data_row12.Item("taa72")


                Dim zamin912 As New Font(d11, az11, FontStyle.Bold, GraphicsUnit.Point)
                Dim yadab911 As StringFormat = New StringFormat()
                If amar11l = 1 Then
                    yadab911.Alignment = StringAlignment.Far
                ElseIf amar11l = 2 Then
                    yadab911.Alignment = StringAlignment.Center
                ElseIf amar11l = 3 Then
                    yadab911.Alignment = StringAlignment.Near
                End If

                If khor11 = 1 Then
                    ' DataGrid.Item takes row then column and returns the cell as an Object, so
                    ' (0, 0) is the first row's first column; it is converted to text where
                    ' DrawString expects a String. The next two grid groups read (0, 1) and (0,
                    ' 2), the same row.
                    gg13a1.DrawString(DataGrid1.Item(0, 0), zamin912, Brushes.Black, New System.Drawing.RectangleF(oyer911, mend11, pio11, ghat11), yadab911)
                End If

                Dim horof11, horofw11, horofh11, horofy11, horofx11, horoff11, horofs11, horof172, horof173, horof174, horofal11 As String
                Dim harfjam11 As String

                ' Seventh group uses columns taa165 to taa175, which follow the taa164 marker:
                ' flag taa165, rectangle taa169 (x), taa168 (y), taa166 (width), taa167 (height),
                ' font taa170 and taa171, alignment taa175.
                horof11 = data_row12.Item("taa165")
                horofw11 = data_row12.Item("taa166")
                horofh11 = data_row12.Item("taa167")
                horofy11 = data_row12.Item("taa168")
                horofx11 = data_row12.Item("taa169")
                horoff11 = data_row12.Item("taa170")
                horofs11 = data_row12.Item("taa171")
                horof172 = data_row12.Item("taa172")
                horof173 = data_row12.Item("taa173")
                horof174 = data_row12.Item("taa174")
                horofal11 = data_row12.Item("taa175")

                ' The printed text is Get_String_A applied to the same first grid cell as the
                ' taa62 group, followed by a space and bas42. This runs before the flag check, so
                ' the grid read and the call happen even when taa165 is not 1, and any exception
                ' they raise still cancels the page.
                harfjam11 = Get_String_A(DataGrid1.Item(0, 0))
                harfjam11 = harfjam11 & " " & bas42

                Dim horofFont11 As New Font(horoff11, horofs11, FontStyle.Bold, GraphicsUnit.Point)
                Dim horofFormat11 As StringFormat = New StringFormat()
                If horofal11 = 1 Then
                    horofFormat11.Alignment = StringAlignment.Far
                ElseIf horofal11 = 2 Then
                    horofFormat11.Alignment = StringAlignment.Center
                ElseIf horofal11 = 3 Then
                    horofFormat11.Alignment = StringAlignment.Near
                End If

                If horof11 = 1 Then
                    gg13a1.DrawString(harfjam11, horofFont11, Brushes.Black, New System.Drawing.RectangleF(horofx11, horofy11, horofw11, horofh11), horofFormat11)
                End If

                juno11 = juno11 + 7
                Dim gozi211, soozan122, valo122, khor122, gha122, pood122, asrar122, keu122, beow122, arsh122 As String
                Dim haro122, mamF122, jozf122, pardakht911, mashk122 As String

                ' Eighth group prints the second column of the grid's first row: flag taa73,
                ' rectangle taa77 (x), taa76 (y), taa74 (width), taa75 (height), font taa78 and
                ' taa79, alignment taa83.
                gozi211 = data_row12.Item("taa73")
                soozan122 = data_row12.Item("taa74")
                valo122 = data_row12.Item("taa75")
                khor122 = data_row12.Item("taa76")
                gha122 = data_row12.Item("taa77")
                pood122 = data_row12.Item("taa78")
                asrar122 = data_row12.Item("taa79")
                keu122 = data_row12.Item("taa80")
                beow122 = data_row12.Item("taa81")
                arsh122 = data_row12.Item("taa82")
                haro122 = data_row12.Item("taa83")


                Dim tagh122 As New Font(pood122, asrar122, FontStyle.Bold, GraphicsUnit.Point)
                Dim ui122 As StringFormat = New StringFormat()
                If haro122 = 1 Then
                    ui122.Alignment = StringAlignment.Far
                ElseIf haro122 = 2 Then
                    ui122.Alignment = StringAlignment.Center
                ElseIf haro122 = 3 Then
                    ui122.Alignment = StringAlignment.Near
                End If

                If gozi211 = 1 Then
                    gg13a1.DrawString(DataGrid1.Item(0, 1), tagh122, Brushes.Black, New System.Drawing.RectangleF(gha122, khor122, soozan122, valo122), ui122)
                End If

                juno11 = juno11 + 7
                Dim goti11, raja11, omri11, shnam911, ni11, nazdik11, ostad11, shogh11, tegh11, kol11 As String
                Dim shar11, sad11, amal911, govahi11 As String

                ' Ninth group prints the third column of the grid's first row: flag taa84,
                ' rectangle taa88 (x), taa87 (y), taa85 (width), taa86 (height), font taa89 and
                ' taa90, alignment taa94.
                goti11 = data_row12.Item("taa84")
                raja11 = data_row12.Item("taa85")
                omri11 = data_row12.Item("taa86")
                shnam911 = data_row12.Item("taa87")
                ni11 = data_row12.Item("taa88")
                nazdik11 = data_row12.Item("taa89")
                ostad11 = data_row12.Item("taa90")
                shogh11 = data_row12.Item("taa91")
                tegh11 = data_row12.Item("taa92")
                kol11 = data_row12.Item("taa93")
                shar11 = data_row12.Item("taa94")


                Dim ozir11 As New Font(nazdik11, ostad11, FontStyle.Bold, GraphicsUnit.Point)
                Dim khatir11 As StringFormat = New StringFormat()
                If shar11 = 1 Then
                    khatir11.Alignment = StringAlignment.Far
                ElseIf shar11 = 2 Then
                    khatir11.Alignment = StringAlignment.Center
                ElseIf shar11 = 3 Then
                    khatir11.Alignment = StringAlignment.Near
                End If

                If goti11 = 1 Then
                    gg13a1.DrawString(DataGrid1.Item(0, 2), ozir11, Brushes.Black, New System.Drawing.RectangleF(ni11, shnam911, raja11, omri11), khatir11)
                End If


                Dim harfha11 As String

                Dim jonob11, sha11, shomal11, yek11, dow11, seh11, chah11, pan11 As String
                Dim shesh11, haft11 As String

                juno11 = juno11 + 8
                ' Tenth group prints mysum1: flag taa95, rectangle taa99 (x), taa98 (y), taa96
                ' (width), taa97 (height), font taa100 and taa101, alignment taa105.
                harfha11 = data_row12.Item("taa95")
                jonob11 = data_row12.Item("taa96")
                sha11 = data_row12.Item("taa97")
                shomal11 = data_row12.Item("taa98")
                yek11 = data_row12.Item("taa99")
                dow11 = data_row12.Item("taa100")
                seh11 = data_row12.Item("taa101")
                chah11 = data_row12.Item("taa102")
                pan11 = data_row12.Item("taa103")
                shesh11 = data_row12.Item("taa104")
                haft11 = data_row12.Item("taa105")

                ' CDbl parses each label with the current culture and throws on empty or
                ' non-numeric text, cancelling the page even when taa95 is not 1. The sum is then
                ' formatted with the countn pattern and parsed back, rounding it to that pattern's
                ' precision: with countn holding "0.00", labels 10.125 and 0.131 sum to 10.256,
                ' format as "10.26" and are stored as 10.26.
                mysum1 = Val(CDbl(Label17.Text)) + Val(CDbl(Label18.Text))
                mysum1 = CDbl(mysum1.ToString(countn))

                Dim mohr23 As New Font(dow11, seh11, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang23 As StringFormat = New StringFormat()
                If haft11 = 1 Then
                    zang23.Alignment = StringAlignment.Far
                ElseIf haft11 = 2 Then
                    zang23.Alignment = StringAlignment.Center
                ElseIf haft11 = 3 Then
                    zang23.Alignment = StringAlignment.Near
                End If

                If harfha11 = 1 Then
                    ' The re-parse goes through Double, so trailing zeros from the pattern are
                    ' lost, and the Decimal is converted to text with the current culture rather
                    ' than countn: "10.50" becomes 10.5 and prints as 10.5.
                    gg13a1.DrawString(mysum1, mohr23, Brushes.Black, New System.Drawing.RectangleF(yek11, shomal11, jonob11, sha11), zang23)
                End If

                juno11 = juno11 + 5
                Dim pooshesh11, kar11, marof11, amr11, mostami11, gom11, namo11, baye911, hokm11, ebteda11 As String
                Dim mr23, var911, hazine11, excel11, hazfe11 As String

                ' Eleventh group prints mysum2: flag taa106, rectangle taa110 (x), taa109 (y),
                ' taa107 (width), taa108 (height), font taa111 and taa112, alignment taa116.
                pooshesh11 = data_row12.Item("taa106")
                kar11 = data_row12.Item("taa107")
                marof11 = data_row12.Item("taa108")
                amr11 = data_row12.Item("taa109")
                mostami11 = data_row12.Item("taa110")
                gom11 = data_row12.Item("taa111")
                namo11 = data_row12.Item("taa112")
                baye911 = data_row12.Item("taa113")
                hokm11 = data_row12.Item("taa114")
                ebteda11 = data_row12.Item("taa115")
                mr23 = data_row12.Item("taa116")

                ' Same parse, round and re-parse as mysum1, so the same culture and countn rules
                ' apply, and bad Label11 or Label12 text cancels the page whatever the flag.
                mysum2 = Val(CDbl(Label11.Text)) + Val(CDbl(Label12.Text))
                mysum2 = CDbl(mysum2.ToString(countn))


                Dim mra11 As New Font(gom11, namo11, FontStyle.Bold, GraphicsUnit.Point)
                Dim hay11 As StringFormat = New StringFormat()
                If mr23 = 1 Then
                    hay11.Alignment = StringAlignment.Far
                ElseIf mr23 = 2 Then
                    hay11.Alignment = StringAlignment.Center
                ElseIf mr23 = 3 Then
                    hay11.Alignment = StringAlignment.Near
                End If

                If pooshesh11 = 1 Then
                    gg13a1.DrawString(mysum2, mra11, Brushes.Black, New System.Drawing.RectangleF(mostami11, amr11, kar11, marof11), hay11)
                End If

                juno11 = juno11 + 5
                Dim p111, p112, P113, p114, P115, p116, p117, p118, p119, p120, p121 As String
                Dim p122, p123 As String

                ' Twelfth group prints Label78's text: flag taa117, rectangle taa121 (x), taa120
                ' (y), taa118 (width), taa119 (height), font taa122 and taa123, alignment taa127.
                p111 = data_row12.Item("taa117")
                p112 = data_row12.Item("taa118")
                P113 = data_row12.Item("taa119")
                p114 = data_row12.Item("taa120")
                P115 = data_row12.Item("taa121")
                p116 = data_row12.Item("taa122")
                p117 = data_row12.Item("taa123")
                p118 = data_row12.Item("taa124")
                p119 = data_row12.Item("taa125")
                p120 = data_row12.Item("taa126")
                p121 = data_row12.Item("taa127")

                Dim hj31 As New Font(p116, p117, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang211 As StringFormat = New StringFormat()
                If p121 = 1 Then
                    zang211.Alignment = StringAlignment.Far
                ElseIf p121 = 2 Then
                    zang211.Alignment = StringAlignment.Center
                ElseIf p121 = 3 Then
                    zang211.Alignment = StringAlignment.Near
                End If

                If p111 = 1 Then
                    gg13a1.DrawString(Label78.Text, hj31, Brushes.Black, New System.Drawing.RectangleF(P115, p114, p112, P113), zang211)
                End If

                juno11 = juno11 + 5
                Dim p211, p212, p213, p3214, p215, p3216, p3217, p3218, p3219, p3220, p3221 As String
                Dim p222, p22w31 As String

                ' Groups thirteen to fifteen print text stored in the layout row rather than taken
                ' from the form. Here taa129 is the text, with flag taa128, rectangle taa133 (x),
                ' taa132 (y), taa130 (width), taa131 (height), font taa134 and taa135, alignment
                ' taa139. Column roles sit at different offsets from group to group, so each
                ' group's columns have to be checked on their own when editing the table.
                p211 = data_row12.Item("taa128")
                p212 = data_row12.Item("taa129")
                p213 = data_row12.Item("taa130")
                p3214 = data_row12.Item("taa131")
                p215 = data_row12.Item("taa132")
                p3216 = data_row12.Item("taa133")
                p3217 = data_row12.Item("taa134")
                p3218 = data_row12.Item("taa135")
                p3219 = data_row12.Item("taa136")
                p3220 = data_row12.Item("taa137")
                p3221 = data_row12.Item("taa138")
                p222 = data_row12.Item("taa139")

                Dim hj3q1 As New Font(p3217, p3218, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang2221 As StringFormat = New StringFormat()
                If p222 = 1 Then
                    zang2221.Alignment = StringAlignment.Far
                ElseIf p222 = 2 Then
                    zang2221.Alignment = StringAlignment.Center
                ElseIf p222 = 3 Then
                    zang2221.Alignment = StringAlignment.Near
                End If

                If p211 = 1 Then
                    gg13a1.DrawString(p212, hj3q1, Brushes.Black, New System.Drawing.RectangleF(p3216, p215, p213, p3214), zang2221)
                End If

                juno11 = juno11 + 5
                Dim p2w11, p2211, pw2213, p2214, pw2215, p22163, p22w317, p223218, p2w23219, p2w33220, p2w33221 As String
                Dim r222, rf22w31 As String

                ' Fourteenth group, stored text taa141: flag taa140, rectangle taa145 (x), taa144
                ' (y), taa142 (width), taa143 (height), font taa146 and taa147, alignment taa151.
                p2w11 = data_row12.Item("taa140")
                p2211 = data_row12.Item("taa141")
                pw2213 = data_row12.Item("taa142")
                p2214 = data_row12.Item("taa143")
                pw2215 = data_row12.Item("taa144")
                p22163 = data_row12.Item("taa145")
                p22w317 = data_row12.Item("taa146")
                p223218 = data_row12.Item("taa147")
                p2w23219 = data_row12.Item("taa148")
                p2w33220 = data_row12.Item("taa149")
                p2w33221 = data_row12.Item("taa150")
                r222 = data_row12.Item("taa151")

                Dim hj22q1 As New Font(p22w317, p223218, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang2223321 As StringFormat = New StringFormat()
                If r222 = 1 Then
                    zang2223321.Alignment = StringAlignment.Far
                ElseIf r222 = 2 Then
                    zang2223321.Alignment = StringAlignment.Center
                ElseIf r222 = 3 Then
                    zang2223321.Alignment = StringAlignment.Near
                End If

                If p2w11 = 1 Then
                    gg13a1.DrawString(p2211, hj22q1, Brushes.Black, New System.Drawing.RectangleF(p22163, pw2215, pw2213, p2214), zang2223321)
                End If

                juno11 = juno11 + 5
                Dim p2222q11, p22w23w11, p222116w167, p2w416e33, p22w1113, p222165, pw2w217 As String
                Dim p45w223218, p22w2w23219, p622w3w1w2w33220, p111w33221, p13333q21 As String

                ' Fifteenth group, stored text taa153: flag taa152, rectangle taa157 (x), taa156
                ' (y), taa154 (width), taa155 (height), font taa158 and taa159, alignment taa163.
                ' The next group resumes at taa176, because taa164 to taa175 hold the marker and
                ' the seventh group.
                p2222q11 = data_row12.Item("taa152")
                p22w23w11 = data_row12.Item("taa153")
                p222116w167 = data_row12.Item("taa154")
                p2w416e33 = data_row12.Item("taa155")
                p22w1113 = data_row12.Item("taa156")
                p222165 = data_row12.Item("taa157")
                pw2w217 = data_row12.Item("taa158")
                p45w223218 = data_row12.Item("taa159")
                p22w2w23219 = data_row12.Item("taa160")
                p622w3w1w2w33220 = data_row12.Item("taa161")
                p111w33221 = data_row12.Item("taa162")
                p13333q21 = data_row12.Item("taa163")

                Dim hj22q11gh1 As New Font(pw2w217, p45w223218, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang2223r321 As StringFormat = New StringFormat()
                If p13333q21 = 1 Then
                    zang2223r321.Alignment = StringAlignment.Far
                ElseIf p13333q21 = 2 Then
                    zang2223r321.Alignment = StringAlignment.Center
                ElseIf p13333q21 = 3 Then
                    zang2223r321.Alignment = StringAlignment.Near
                End If

                If p2222q11 = 1 Then
                    gg13a1.DrawString(p22w23w11, hj22q11gh1, Brushes.Black, New System.Drawing.RectangleF(p222165, p22w1113, p222116w167, p2w416e33), zang2223r321)
                End If

                juno11 = juno11 + 5
                Dim p2222q11p, p22w23w11p, p222116w167p, p2w416e33p, p22w1113p, p222165p, pw2w217p As String
                Dim p45w223218p, p22w2w23219p, p622w3w1w2w33220p, p111w33221p As String

                ' Sixteenth group prints the trimmed TextBox7 text. Here x comes after y and the
                ' font columns follow x: flag taa176, width taa177, height taa178, y taa179, x
                ' taa180, font taa181 and taa182, alignment taa186.
                p2222q11p = data_row12.Item("taa176")
                p22w23w11p = data_row12.Item("taa177")
                p222116w167p = data_row12.Item("taa178")
                p2w416e33p = data_row12.Item("taa179")
                p22w1113p = data_row12.Item("taa180")
                p222165p = data_row12.Item("taa181")
                pw2w217p = data_row12.Item("taa182")
                p45w223218p = data_row12.Item("taa183")
                p22w2w23219p = data_row12.Item("taa184")
                p622w3w1w2w33220p = data_row12.Item("taa185")
                p111w33221p = data_row12.Item("taa186")

                Dim hj22q11gh11p As New Font(p222165p, pw2w217p, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang2223r321p As StringFormat = New StringFormat()
                If p111w33221p = 1 Then
                    zang2223r321p.Alignment = StringAlignment.Far
                ElseIf p111w33221p = 2 Then
                    zang2223r321p.Alignment = StringAlignment.Center
                ElseIf p111w33221p = 3 Then
                    zang2223r321p.Alignment = StringAlignment.Near
                End If

                If p2222q11p = 1 Then
                    gg13a1.DrawString(TextBox7.Text.Trim, hj22q11gh11p, Brushes.Black, New System.Drawing.RectangleF(p22w1113p, p2w416e33p, p22w23w11p, p222116w167p), zang2223r321p)
                End If

                juno11 = juno11 + 5
                Dim p2222q11k, p22w23w11k, p222116w167k, p2w416e33k, p22w1113k, p222165k, pw2w217k As String
                Dim p45w223218k, p22w2w23219k, p622w3w1w2w33220k, p111w33221k As String

                ' Seventeenth group prints myde1, the DateTimePicker3 date, in the same column
                ' order as the taa176 run: flag taa187, width taa188, height taa189, y taa190, x
                ' taa191, font taa192 and taa193, alignment taa197.
                p2222q11k = data_row12.Item("taa187")
                p22w23w11k = data_row12.Item("taa188")
                p222116w167k = data_row12.Item("taa189")
                p2w416e33k = data_row12.Item("taa190")
                p22w1113k = data_row12.Item("taa191")
                p222165k = data_row12.Item("taa192")
                pw2w217k = data_row12.Item("taa193")
                p45w223218k = data_row12.Item("taa194")
                p22w2w23219k = data_row12.Item("taa195")
                p622w3w1w2w33220k = data_row12.Item("taa196")
                p111w33221k = data_row12.Item("taa197")

                Dim hj22q11gh11pk As New Font(p222165k, pw2w217k, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang2223r321pk As StringFormat = New StringFormat()
                If p111w33221k = 1 Then
                    zang2223r321pk.Alignment = StringAlignment.Far
                ElseIf p111w33221k = 2 Then
                    zang2223r321pk.Alignment = StringAlignment.Center
                ElseIf p111w33221k = 3 Then
                    zang2223r321pk.Alignment = StringAlignment.Near
                End If

                If p2222q11k = 1 Then
                    gg13a1.DrawString(myde1, hj22q11gh11pk, Brushes.Black, New System.Drawing.RectangleF(p22w1113k, p2w416e33k, p22w23w11k, p222116w167k), zang2223r321pk)
                End If

                juno11 = juno11 + 5
                Dim p2222q11lm, p22w23w11lm, p222116w167lm, p2w416e33lm, p22w1113lm, p222165lm, pw2w217lm As String
                Dim p45w223218lm, p22w2w23219lm, p622w3w1w2w33220lm, p111w33221lm As String

                ' Eighteenth group prints the trimmed ComboBox4 text, again in that order: flag
                ' taa198, width taa199, height taa200, y taa201, x taa202, font taa203 and taa204,
                ' alignment taa208.
                p2222q11lm = data_row12.Item("taa198")
                p22w23w11lm = data_row12.Item("taa199")
                p222116w167lm = data_row12.Item("taa200")
                p2w416e33lm = data_row12.Item("taa201")
                p22w1113lm = data_row12.Item("taa202")
                p222165lm = data_row12.Item("taa203")
                pw2w217lm = data_row12.Item("taa204")
                p45w223218lm = data_row12.Item("taa205")
                p22w2w23219lm = data_row12.Item("taa206")
                p622w3w1w2w33220lm = data_row12.Item("taa207")
                p111w33221lm = data_row12.Item("taa208")

                Dim hj22q11gh11pklm As New Font(p222165lm, pw2w217lm, FontStyle.Bold, GraphicsUnit.Point)
                Dim zang2223r321pklm As StringFormat = New StringFormat()
                If p111w33221lm = 1 Then
                    zang2223r321pklm.Alignment = StringAlignment.Far
                ElseIf p111w33221lm = 2 Then
                    zang2223r321pklm.Alignment = StringAlignment.Center
                ElseIf p111w33221lm = 3 Then
                    zang2223r321pklm.Alignment = StringAlignment.Near
                End If

                If p2222q11lm = 1 Then
                    gg13a1.DrawString(ComboBox4.Text.Trim, hj22q11gh11pklm, Brushes.Black, New System.Drawing.RectangleF(p22w1113lm, p2w416e33lm, p22w23w11lm, p222116w167lm), zang2223r321pklm)
                End If

                ' Each of the eighteen Font objects and eighteen StringFormat objects built above
                ' is released here, after all drawing is done, because both wrap GDI+ handles that
                ' otherwise stay allocated until the objects are finalized.
                fama11.Dispose() : pas11.Dispose() : asf11.Dispose() : sidna9.Dispose() : mojodi11.Dispose() : zamin912.Dispose()
                horofFont11.Dispose() : tagh122.Dispose() : ozir11.Dispose() : mohr23.Dispose() : mra11.Dispose() : hj31.Dispose()
                hj3q1.Dispose() : hj22q1.Dispose() : hj22q11gh1.Dispose() : hj22q11gh11p.Dispose() : hj22q11gh11pk.Dispose() : hj22q11gh11pklm.Dispose()
                bp11.Dispose() : ur11.Dispose() : ui11.Dispose() : ui9.Dispose() : vorod11.Dispose() : yadab911.Dispose()
                horofFormat11.Dispose() : ui122.Dispose() : khatir11.Dispose() : zang23.Dispose() : hay11.Dispose() : zang211.Dispose()
                zang2221.Dispose() : zang2223321.Dispose() : zang2223r321.Dispose() : zang2223r321p.Dispose() : zang2223r321pk.Dispose() : zang2223r321pklm.Dispose()


            End If

        Catch ex As Exception
            ' Any failure stops drawing at that field and cancels the print job, so the partial
            ' page is not printed, and the message reports only the exception text.
            e.Cancel = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2715")

        End Try

    End Sub


End Class
