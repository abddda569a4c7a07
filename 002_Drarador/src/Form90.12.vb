' Prints an installment receipt whose look comes from a layout row in the drarador014 table.
' Label37, ToolStripMenuItem3 and its drop-down each decide which layout to use by setting the
' form field temp1, then call PrintDocument1.Print. Print raises PrintPage, which reads temp1,
' loads one layout row and draws up to fifteen fields from form controls, labels, the first row of
' DataGrid1 or captions stored in the row. temp1 must therefore be set before Print is called. The
' menu handlers at the end hold no logic of their own and only call the label click handlers.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print layout chosen in ToolStripMenuItem3, or "d" for the default one.
    ''' </summary>
    Dim temp1 As String

    ''' <summary>
    ''' Prints the receipt with the default layout (temp1 "d" picks the row whose taa164 is 1), as
    ''' the receipt voucher Form8 does.
    ''' </summary>
    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label37.Click
        ' PrintPage tests for this exact value when the page is drawn, so it has to be set before
        ' the call below; any other value is treated as a layout name.
        temp1 = "d"
        ' Calling the menu handler directly reuses its single Print call, so both paths print the
        ' same way and differ only in temp1.
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Prints with whatever temp1 holds from the last Label37 click or drop-down choice. Before
    ''' either has run, temp1 is Nothing, so PrintPage takes the name branch and, because Nothing
    ''' &amp; "" yields an empty string, looks for a row whose taa04 is empty.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Print raises PrintPage, and PrintPage leaves HasMorePages at its default of False, so
        ' each call prints one page.
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' The layouts Form90_Load lists under ToolStripMenuItem3 print with the one chosen.
    ''' </summary>
    Private Sub ToolStripMenuItem3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripMenuItem3.DropDownItemClicked
        ' The clicked item's caption is the layout name that PrintPage later matches against
        ' taa04.
        temp1 = e.ClickedItem.Text.ToString
        ' The click arguments are passed on as they are; the target handler accepts them because
        ' ToolStripItemClickedEventArgs derives from EventArgs.
        ToolStripMenuItem3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Draws the receipt from the voucher layout ("سند", drarador014) as Form8's PrintPage does:
    ''' each field is a run of taa columns (flag, stored text if any, width, height, y, x, font,
    ''' size, alignment), in millimetres. The installment receipt has no cheque, so the three
    ''' cheque fields of Form8 (number, due date, bank; taa176 to taa208) are not drawn.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Any exception in the lookup or the drawing jumps to the Catch and ends drawing there.
        ' This includes a database null cast to String and label text that CDbl cannot convert.
        ' Fields drawn before the failure stay on the page.
        Try
            Dim mtam13a As String
            Dim Nam_tbl13a As Integer
            ' This value is bound to @taa02 below, so only layouts stored under this voucher type
            ' are considered.
            mtam13a = "سند"

            Dim gg13a1 As Graphics = e.Graphics
            ' With millimetre page units, every coordinate and size read from the layout for a
            ' RectangleF is in millimetres. Each Font is built with GraphicsUnit.Point, so font
            ' sizes stay in points.
            gg13a1.PageUnit = GraphicsUnit.Millimeter

            Dim myds1 As String
            Dim mysum1, mysum2 As Decimal


            ' The date picker's value becomes a year/month/day string; the slash in the pattern is
            ' the culture's date separator, so the printed separator follows the current culture.
            myds1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim m11 As Integer
            ' m11 is concatenated into the default query, which gives the condition taa164 = '1'.
            m11 = 1

            ' With "d", the row marked in taa164 is used; otherwise the row whose taa04 equals
            ' temp1 is used. Both queries also require taa02 to be the voucher type and taa05 to
            ' equal snnb3.
            If temp1 = "d" Then
                strSQL12 = "select * from drarador014 where taa164 = '" & m11 & "' and taa02= @taa02 and taa05= @taa05"
            Else
                strSQL12 = "select * from drarador014 where taa04 = @taa04 and taa02= @taa02 and taa05= @taa05"
            End If

            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            ' @taa04 is added in both branches; the default query's text simply never refers to
            ' it. Appending "" turns Nothing into an empty string, so the parameter always carries
            ' a value.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa04", temp1 & "")
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", mtam13a)
            ' The same empty-string guard applies to snnb3, so a missing value matches only rows
            ' with an empty taa05.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa05", snnb3 & "")
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)

            ' kk12 is the index of the last returned row, or -1 when nothing matched.
            kk12 = data_set12.Tables(0).Rows.Count - 1

            ' When no layout matches, nothing is drawn and a blank page is printed without any
            ' message.
            If kk12 >= 0 Then

                ' If several rows match, the last one returned is used. The query has no ORDER BY,
                ' so which row that is depends on the server.
                data_row12 = data_set12.Tables(0).Rows(kk12)

                Dim gun11 As String
                Dim dir11, he11, ue11, te11, xs11, ys11, po11, gp11, fonts11, ff11, al11 As String

                ' Column roles for this field follow from how they are used below: taa06 flag,
                ' taa07 caption, taa08 width, taa09 height, taa10 y, taa11 x, taa12 font family,
                ' taa13 font size, taa17 alignment. Every field reads its columns into String
                ' variables, so a database null in any of them throws on the cast.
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


                ' taa12 supplies the font family name and taa13 the size in points, converted from
                ' text. All fields are drawn in bold.
                Dim fama11 As New Font(ys11, fonts11, FontStyle.Bold, GraphicsUnit.Point)
                Dim bp11 As StringFormat = New StringFormat()
                ' Alignment codes are 1 Far, 2 Center and 3 Near; any other code leaves the
                ' StringFormat at its default, Near. The string is compared as a number, so "1"
                ' and "1.0" both select Far.
                If al11 = 1 Then
                    bp11.Alignment = StringAlignment.Far
                ElseIf al11 = 2 Then
                    bp11.Alignment = StringAlignment.Center
                ElseIf al11 = 3 Then
                    bp11.Alignment = StringAlignment.Near
                End If

                ' Only a flag of 1 draws the field. RectangleF takes x, y, width and height, so
                ' for example taa11 20, taa10 15, taa08 80 and taa09 10 give an 80 by 10 mm box
                ' whose top-left corner is 20 mm right and 15 mm down from the graphics origin.
                If gun11 = 1 Then
                    ' The caption stored in the layout is drawn as it is, so this field prints
                    ' fixed text rather than form data.
                    gg13a1.DrawString(dir11, fama11, Brushes.Black, New System.Drawing.RectangleF(xs11, te11, he11, ue11), bp11)
                End If


                Dim juno11 As Integer
                juno11 = 470
                Dim value11 As String
                Dim sy11, asi11, itm11, itn11, puo11, lop11, ffg11 As String
                Dim rt11, rty11, yui11, asd11, fgh11, gui11, fonts211, hyu11, ty211, ure11 As String

                ' This field has no caption column: taa18 flag, taa19 width, taa20 height, taa21
                ' y, taa22 x, taa23 font, taa24 size, taa28 alignment.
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
                    ' Val reads the leading number of the trimmed text and stops at the first
                    ' character it cannot parse. "1250abc" prints 1250, "1,250" prints 1 because
                    ' the comma stops the parse, and an empty box prints 0.
                    gg13a1.DrawString(Val(TextBox1.Text.Trim), pas11, Brushes.Black, New System.Drawing.RectangleF(itn11, itm11, sy11, asi11), ur11)
                End If

                juno11 = juno11 + 5
                Dim val21 As String
                Dim ghi11, jki112, jkl11, zxc11, txc11, cix11, bci11, tu11, qw11 As String
                Dim fon11, gon11, fon211, xoc11, tyu11, uyt11, yit11, tex11, yit12 As String

                ' Columns for the TextBox3 field: taa29 flag, taa30 width, taa31 height, taa32 y,
                ' taa33 x, taa34 font, taa35 size, taa39 alignment.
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
                    ' The trimmed text of TextBox3 is printed as typed, with no numeric
                    ' conversion.
                    gg13a1.DrawString(TextBox3.Text.Trim, asf11, Brushes.Black, New System.Drawing.RectangleF(zxc11, jkl11, ghi11, jki112), ui11)
                End If

                juno11 = juno11 + 7
                Dim value9 As String
                Dim teb9, gun9, toy9, sam9, itm9, rye9, seb9, ich9, ger9 As String
                Dim teghy9, mey9, mier9, kiar9, sareh9 As String

                ' Columns for the TextBox2 field: taa40 flag, taa41 width, taa42 height, taa43 y,
                ' taa44 x, taa45 font, taa46 size, taa50 alignment.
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

                ' Columns for the date field: taa51 flag, taa52 width, taa53 height, taa54 y,
                ' taa55 x, taa56 font, taa57 size, taa61 alignment.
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
                    ' The date string built at the start of the method is printed here.
                    gg13a1.DrawString(myds1, mojodi11, Brushes.Black, New System.Drawing.RectangleF(gha11, koz11, soozan11, valo11), vorod11)
                End If

                juno11 = juno11 + 7
                Dim khor11, pio11, ghat11, mend11, oyer911, d11, az11, tup911, knon911, mash911, amar11l As String
                Dim vaz11, mamF11, jozf11, d1ocs1lh, mashk11 As String

                ' Columns for the first grid field: taa62 flag, taa63 width, taa64 height, taa65
                ' y, taa66 x, taa67 font, taa68 size, taa72 alignment.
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
                    ' DataGrid1.Item takes the row index first, so this reads row 0, column 0. The
                    ' later grid fields read columns 1 and 3 of the same row, so only the grid's
                    ' first row reaches the receipt.
                    gg13a1.DrawString(DataGrid1.Item(0, 0), zamin912, Brushes.Black, New System.Drawing.RectangleF(oyer911, mend11, pio11, ghat11), yadab911)
                End If

                Dim horof11, horofw11, horofh11, horofy11, horofx11, horoff11, horofs11, horof172, horof173, horof174, horofal11 As String
                Dim harfjam11 As String

                ' This field's columns come after the cheque range: taa165 flag, taa166 width,
                ' taa167 height, taa168 y, taa169 x, taa170 font, taa171 size, taa175 alignment.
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

                ' Get_String_A is given the same cell printed by the previous field. bas42 is then
                ' appended after a single space, and the result is drawn as one string.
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

                ' Columns for the field from grid column 1: taa73 flag, taa74 width, taa75 height,
                ' taa76 y, taa77 x, taa78 font, taa79 size, taa83 alignment.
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
                    ' Row 0, column 1 of the grid.
                    gg13a1.DrawString(DataGrid1.Item(0, 1), tagh122, Brushes.Black, New System.Drawing.RectangleF(gha122, khor122, soozan122, valo122), ui122)
                End If

                juno11 = juno11 + 7
                Dim goti11, raja11, omri11, shnam911, ni11, nazdik11, ostad11, shogh11, tegh11, kol11 As String
                Dim shar11, sad11, amal911, govahi11 As String

                ' Columns for the field from grid column 3: taa84 flag, taa85 width, taa86 height,
                ' taa87 y, taa88 x, taa89 font, taa90 size, taa94 alignment.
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
                    ' Row 0, column 3 of the grid. Column 2 is not printed by any field.
                    gg13a1.DrawString(DataGrid1.Item(0, 3), ozir11, Brushes.Black, New System.Drawing.RectangleF(ni11, shnam911, raja11, omri11), khatir11)
                End If


                Dim harfha11 As String

                Dim jonob11, sha11, shomal11, yek11, dow11, seh11, chah11, pan11 As String
                Dim shesh11, haft11 As String

                juno11 = juno11 + 8
                ' Columns for the first sum field: taa95 flag, taa96 width, taa97 height, taa98 y,
                ' taa99 x, taa100 font, taa101 size, taa105 alignment.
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

                ' CDbl throws on empty or non-numeric label text, and Val then gives the same
                ' number back. For example, "1500" and "250" give 1750.
                mysum1 = Val(CDbl(Label17.Text)) + Val(CDbl(Label18.Text))
                ' The sum is formatted with countn and parsed back, so only the precision shown by
                ' that format is kept. The result is then stored back into the Decimal.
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
                    ' The Decimal is turned into text with the default conversion, not with
                    ' countn, so no digit grouping is added when it is drawn.
                    gg13a1.DrawString(mysum1, mohr23, Brushes.Black, New System.Drawing.RectangleF(yek11, shomal11, jonob11, sha11), zang23)
                End If

                juno11 = juno11 + 5
                Dim pooshesh11, kar11, marof11, amr11, mostami11, gom11, namo11, baye911, hokm11, ebteda11 As String
                Dim mr23, var911, hazine11, excel11, hazfe11 As String

                ' Columns for the second sum field: taa106 flag, taa107 width, taa108 height,
                ' taa109 y, taa110 x, taa111 font, taa112 size, taa116 alignment.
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

                ' The second sum is built from Label11 and Label12 in the same way as the first:
                ' converted, added and rounded through countn.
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

                ' Columns for the Label78 field: taa117 flag, taa118 width, taa119 height, taa120
                ' y, taa121 x, taa122 font, taa123 size, taa127 alignment.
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
                    ' Label78's current text is printed unchanged.
                    gg13a1.DrawString(Label78.Text, hj31, Brushes.Black, New System.Drawing.RectangleF(P115, p114, p112, P113), zang211)
                End If

                juno11 = juno11 + 5
                Dim p211, p212, p213, p3214, p215, p3216, p3217, p3218, p3219, p3220, p3221 As String
                Dim p222, p22w31 As String

                ' This field carries its own caption: taa128 flag, taa129 caption, taa130 width,
                ' taa131 height, taa132 y, taa133 x, taa134 font, taa135 size, taa139 alignment.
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
                    ' The drawn text is the caption read from taa129, so what it says is edited in
                    ' the layout rather than on the form.
                    gg13a1.DrawString(p212, hj3q1, Brushes.Black, New System.Drawing.RectangleF(p3216, p215, p213, p3214), zang2221)
                End If

                juno11 = juno11 + 5
                Dim p2w11, p2211, pw2213, p2214, pw2215, p22163, p22w317, p223218, p2w23219, p2w33220, p2w33221 As String
                Dim r222, rf22w31 As String

                ' Another caption field: taa140 flag, taa141 caption, taa142 width, taa143 height,
                ' taa144 y, taa145 x, taa146 font, taa147 size, taa151 alignment.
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
                    ' The caption from taa141 is drawn as stored.
                    gg13a1.DrawString(p2211, hj22q1, Brushes.Black, New System.Drawing.RectangleF(p22163, pw2215, pw2213, p2214), zang2223321)
                End If

                juno11 = juno11 + 5
                Dim p2222q11, p22w23w11, p222116w167, p2w416e33, p22w1113, p222165, pw2w217 As String
                Dim p45w223218, p22w2w23219, p622w3w1w2w33220, p111w33221, p13333q21 As String

                ' The last caption field ends just before taa164, the default marker used by the
                ' query: taa152 flag, taa153 caption, taa154 width, taa155 height, taa156 y,
                ' taa157 x, taa158 font, taa159 size, taa163 alignment.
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
                    ' The caption from taa153 is drawn as stored.
                    gg13a1.DrawString(p22w23w11, hj22q11gh1, Brushes.Black, New System.Drawing.RectangleF(p222165, p22w1113, p222116w167, p2w416e33), zang2223r321)
                End If

            End If

        Catch ex As Exception
            ' The message only tells the user something went wrong; the page is still sent with
            ' whatever was drawn before the exception.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2715")

        End Try

    End Sub

    ''' <summary>
    ''' Each menu item only forwards to the matching label's click handler, as in Form8.
    ''' </summary>
    Private Sub ToolStripMenuItem01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem01.Click
        ' The menu item, not the label, is passed on as sender, so the label handler sees the menu
        ' item as its sender.
        Label21_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem03.Click
        ' ToolStripMenuItem03 goes to Label24 and ToolStripMenuItem02 to Label25, so the item
        ' numbers do not follow the order of the labels.
        Label24_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem02.Click
        Label25_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem04.Click
        Label26_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The main menu's items likewise act as the labels they are enabled and disabled with: save
    ''' (Label21), delete (Label24), save edits (Label25), cancel to a new voucher (Label26) and the
    ''' new account of the lookup panel (Label41).
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' As with the tool strip items, the menu item is handed on as sender and the label handler
        ' does all the work.
        Label21_Click(sender, e)
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Label24_Click(sender, e)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Label25_Click(sender, e)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Label26_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Label41 is reached only through this menu item among the handlers shown here.
        Label41_Click(sender, e)
    End Sub

End Class
