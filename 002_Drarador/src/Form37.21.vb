' Prints one bill as a receipt on a PrintDocument page. It reads the bill's item rows from the
' bill2 table and draws each part with GDI+ calls in millimetre units. The PrintPage handler first
' runs qr02 or qr01 according to bas764, then queries the rows, then lays the receipt out from top
' to bottom: header text lines, an order type icon, customer and bill details, an item table with
' configurable columns, a totals block chosen by flags, paid and remaining rows, a QR image and
' footer lines. Layout settings come from the shared bas variables and close_lan. data_set21,
' data_row21, kk21 and strSQL21 are not declared here, and the handler overwrites them each time
' it runs. The column flags and widths that build the item table also size every totals row, so
' the two must be changed together.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms.ReportParameter
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Management
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Imaging
Imports QRCoder
Partial Public Class Form37
    Inherits Form
    ' طباعه الاصناف ادخال
    Public Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Draws one receipt for the bill chosen by bill_num1, the branch in ToolStripComboBox1 and
        ' user_name. Layout runs from top to bottom, with yi holding the next free y in
        ' millimetres. Each block moves yi down by its own height, so adding or removing a block
        ' only touches its own advance. HasMorePages is never set, so everything goes on one page,
        ' and anything below the page bottom is not printed.
        Dim str_format As New StringFormat
        ' str_format centres text. Every totals row uses it for its value cell, while the label
        ' cell beside it uses str_formatt, which aligns Near.
        str_format.Alignment = StringAlignment.Center
        Dim gf As Graphics = e.Graphics
        ' All positions and sizes below are in millimetres. Font sizes stay in points because each
        ' Font is created with GraphicsUnit.Point. gf and e.Graphics are the same object.
        gf.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        'qrrrrrrrrrrr
        If bas764 = "0" Then
            ' qr02 runs when bas764 is "0" and qr01 runs for any other value, in both cases before
            ' the bill rows are read. The QR block near the end is skipped only when bas764 is 2.
            ' With that value qr01 still runs here, but nothing from PictureBox1 is drawn.
            qr02()
        Else
            qr01()
        End If
        Dim xi As Integer
        Dim yi, xc, yc As Integer
        Dim height_h As Integer
        Dim str_other_info As String
        Dim substr_c As Integer
        Dim footer_name_y As Integer
        Dim xt, hh, xx As Integer
        ' d will hold the total width in mm of the header columns that are shown. Every totals row
        ' after the table splits this same width into a value cell and a label cell.
        Dim d As Integer
        ' gr is the height in mm that the current item row needs beyond height_h. It starts at 0,
        ' because VB initialises local Integers to 0, so the first row has no extra height until
        ' its name is measured.
        Dim gr As Integer
        ' voi1 holds the estimated number of lines the item name wraps onto. It is Decimal so that
        ' Math.Ceiling can round a fractional line count up.
        Dim voi1 As Decimal

        ' xi is the top margin in mm where the receipt starts. yc is the left edge of the item
        ' table and of the totals rows.
        xi = 1
        yc = 0
        ' height_h is the height in mm of every table row: header, items and totals.
        height_h = bas217

        ' Reads only rows with bill31 = 2 for this bill number, branch and user. Each returned row
        ' is one item line, and the item count printed later is the number of rows.
        strSQL21 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and bname = @bname and bill31 = 2"
        ' CSUD is handed straight to the adapter. Fill opens a closed connection by itself and
        ' closes it again afterwards, so no explicit Open or Close is needed around the query.
        data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
        ' If() turns a Nothing bill number or user name into an empty string. SqlClient does not
        ' send a parameter whose value is Nothing, and the query would then fail on the missing
        ' parameter.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bnumber", If(bill_num1, ""))
        ' The branch filter is the combo box's displayed text, so it has to equal the bill40 value
        ' stored with the bill for any row to come back.
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
        data_adapter21.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
        ' A new DataSet is built each time the page is rendered, so rendering again reads the rows
        ' again instead of reusing ones from an earlier pass.
        data_set21 = New DataSet
        data_adapter21.Fill(data_set21)
        ' kk21 is the index of the last row, or -1 when nothing matched. In that case the If below
        ' draws nothing and the page comes out blank.
        kk21 = data_set21.Tables(0).Rows.Count - 1

        Dim qrgh_ca As String
        If kk21 >= 0 Then
            For g As Integer = 0 To kk21
                ' Each pass restarts the layout at the top margin xi.
                yi = xi
                ' Draws the logo at 35 x 25 mm from x = 15, then moves down 26 mm, leaving 1 mm
                ' before the next line.
                If logooo = 1 Then
                    ' DrawImage stretches the PictureBox8 image to fill the fixed box, so the
                    ' logo's own aspect ratio is not kept, and a logo of a different shape will
                    ' look distorted.
                    gf.DrawImage(PictureBox8.Image, 15, yi, 35, 25)
                    yi = yi + 26
                End If

                ' Each header line from bas218 to bas221 is skipped when empty and then takes no
                ' height. This first one has its own font settings: face bas226, size bas227
                ' points, bold when bas228 is "1". It uses a 10 mm box and an 11 mm advance. The
                ' next three share bas229, bas230 and bas231 and use 7 mm boxes.
                If (bas218 <> "") Then
                    ' Both a bold and a regular font are built, and the flag only chooses which
                    ' one draws. The 70 mm box starts at x = 2.5, so the centred text sits on x =
                    ' 37.5 mm.
                    Dim font_cname As New Font(bas226, bas227, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cname_o As New Font(bas226, bas227, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cname As New StringFormat
                    str_format_cname.Alignment = StringAlignment.Center
                    If (bas228 = "1") Then
                        gf.DrawString(bas218, font_cname, Brushes.Black, New RectangleF(2.5, yi, 70, 10), str_format_cname)
                    Else
                        gf.DrawString(bas218, font_cname_o, Brushes.Black, New RectangleF(2.5, yi, 70, 10), str_format_cname)
                    End If
                    yi = yi + 11
                End If


                If (bas219 <> "") Then
                    ' Follows the same pattern as the first header line, but uses the shared
                    ' bas229 face and bas230 size. Lines two to four therefore always look alike,
                    ' while the first line can differ.
                    Dim font_cname As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cname_o As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cname As New StringFormat
                    str_format_cname.Alignment = StringAlignment.Center
                    If (bas231 = "1") Then
                        ' DrawString wraps text inside the layout rectangle and clips anything
                        ' that does not fit its 7 mm height. bas230 has to stay small enough for
                        ' the text to fit on one line.
                        gf.DrawString(bas219, font_cname, Brushes.Black, New RectangleF(2.5, yi, 70, 7), str_format_cname)
                    Else
                        gf.DrawString(bas219, font_cname_o, Brushes.Black, New RectangleF(2.5, yi, 70, 7), str_format_cname)
                    End If
                    yi = yi + 7
                End If
                '***********************************************

                If (bas220 <> "") Then
                    Dim font_cname As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cname_o As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cname As New StringFormat
                    str_format_cname.Alignment = StringAlignment.Center
                    If (bas231 = "1") Then
                        gf.DrawString(bas220, font_cname, Brushes.Black, New RectangleF(2.5, yi, 70, 7), str_format_cname)
                    Else
                        gf.DrawString(bas220, font_cname_o, Brushes.Black, New RectangleF(2.5, yi, 70, 7), str_format_cname)
                    End If
                    yi = yi + 7


                End If
                If (bas221 <> "") Then
                    Dim font_cname As New Font(bas229, bas230, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cname_o As New Font(bas229, bas230, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cname As New StringFormat
                    str_format_cname.Alignment = StringAlignment.Center
                    If (bas231 = "1") Then
                        gf.DrawString(bas221, font_cname, Brushes.Black, New RectangleF(2.5, yi, 70, 7), str_format_cname)
                    Else
                        gf.DrawString(bas221, font_cname_o, Brushes.Black, New RectangleF(2.5, yi, 70, 7), str_format_cname)
                    End If
                    ' The last header line advances 10 mm instead of 7, leaving a 3 mm gap before
                    ' the order type block.
                    yi = yi + 10
                End If
                ' The order type, customer and bill fields below are read from the last returned
                ' row.
                data_row21 = data_set21.Tables(0).Rows(kk21)

                ' The order type icon is drawn only when bas583 is empty or "1". bill84 and bill95
                ' are matched in both their Arabic and English forms. A dine-in order whose bill95
                ' is not the families value uses the PictureBox3 icon. An order type that matches
                ' none of the four still moves yi down 17 mm, leaving an empty gap.
                If (bas583 = "" Or bas583 = "1") Then
                    If (data_row21("bill84") = "توصيل" Or data_row21("bill84") = "Delivery") Then
                        ' All four icons are drawn into the same 21 by 17 mm box at x = 25.
                        ' Replacing an icon image changes only the picture and never the layout
                        ' below it.
                        gf.DrawImage(PictureBox5.Image, 25, yi, 21, 17)
                    ElseIf (data_row21("bill84") = "سفري" Or data_row21("bill84") = "Take away") Then
                        gf.DrawImage(PictureBox6.Image, 25, yi, 21, 17)
                    ElseIf (data_row21("bill84") = "هاتف" Or data_row21("bill84") = "Phone") Then
                        gf.DrawImage(PictureBox7.Image, 25, yi, 21, 17)
                    ElseIf (data_row21("bill84") = "محلي" Or data_row21("bill84") = "Dine in") Then
                        If (data_row21("bill95") = "العوائل" Or data_row21("bill95") = "Families") Then
                            gf.DrawImage(PictureBox4.Image, 25, yi, 21, 17)
                        ElseIf (data_row21("bill95") = "الافراد" Or data_row21("bill95") = "Single") Then
                            gf.DrawImage(PictureBox3.Image, 25, yi, 21, 17)
                        Else
                            gf.DrawImage(PictureBox3.Image, 25, yi, 21, 17)
                        End If
                    End If
                    ' The 17 mm advance equals the icon height with no gap added, so the next line
                    ' starts right under the icon.
                    yi = yi + 17
                End If

                ' Customer phone, name and address are printed only for delivery and phone orders.
                If data_row21("bill84") = "توصيل" Or data_row21("bill84") = "هاتف" Or data_row21("bill84") = "Delivery" Or data_row21("bill84") = "Phone" Then

                    ' Each detail line below pairs a value on the left with its Arabic label to
                    ' its right. The phone line is the first such pair, and the same pattern
                    ' repeats for the customer name, the address and every bill detail.
                    str_other_info = data_row21("bill58")
                    If str_other_info <> "" Then
                        ' Val reads the leading number, stopping at the first character that is
                        ' not a digit, and drops leading zeros. One 0 is then put back in front.
                        ' Example: "0123" and "123" both print as "0123", and "123-45" prints as
                        ' "0123". An empty bill58 stays empty.
                        str_other_info = "0" & Val(str_other_info)
                    End If
                    Dim font_name_mm As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim str_format_mm As New StringFormat
                    str_format_mm.Alignment = StringAlignment.Center
                    ' The phone value is centred within the leftmost 27 mm. Its label is
                    ' right-aligned in the 20 to 35 mm box, so it ends at x = 35.
                    gf.DrawString(str_other_info, font_name_mm, Brushes.Black, New RectangleF(0, yi, 27, 8), str_format_mm)

                    str_other_info = ":الجوال"
                    Dim font_name_m As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim str_format_m As New StringFormat
                    str_format_m.Alignment = StringAlignment.Far
                    gf.DrawString(str_other_info, font_name_m, Brushes.Black, New RectangleF(20, yi, 15, 8), str_format_m)
                    '********************************************************************************************
                    str_other_info = data_row21("bill59")
                    Dim font_name_fc As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim str_format_fc As New StringFormat
                    str_format_fc.Alignment = StringAlignment.Far
                    ' bill59 is right-aligned in the 30 to 60 mm box, so a short customer name
                    ' ends near its label, which is right-aligned in the 55 to 70 mm box.
                    gf.DrawString(str_other_info, font_name_fc, Brushes.Black, New RectangleF(30, yi, 30, 8), str_format_fc)

                    str_other_info = ":العميل"
                    Dim font_name_fin As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim str_format_fin As New StringFormat
                    str_format_fin.Alignment = StringAlignment.Far
                    gf.DrawString(str_other_info, font_name_fin, Brushes.Black, New RectangleF(55, yi, 15, 8), str_format_fin)

                    '*****************************************************************************************************************
                    yi = yi + 6
                    ' yi has moved down only 6 mm, though the phone and name boxes above are 8 mm
                    ' tall. Only text taller than 6 mm in those boxes can reach down into the
                    ' address line.
                    str_other_info = data_row21("bill92")
                    Dim kj As Integer
                    ' An address longer than 70 characters gets an 18 mm box instead of 12, so a
                    ' longer wrap fits. yi moves down by the same amount.
                    If str_other_info.Length > 70 Then
                        kj = 18
                    Else
                        kj = 12
                    End If
                    Dim font_name_iv As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim str_format_iv As New StringFormat
                    str_format_iv.Alignment = StringAlignment.Far
                    ' The address is right-aligned in a 56 mm wide box starting at x = 2 and wraps
                    ' inside it. Any wrapped text taller than kj mm is clipped.
                    gf.DrawString(str_other_info, font_name_iv, Brushes.Black, New RectangleF(2, yi, 56, kj), str_format_iv)

                    str_other_info = ":العنوان"
                    Dim font_name_ins As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Dim str_format_ins As New StringFormat
                    str_format_ins.Alignment = StringAlignment.Center
                    ' The label box is given the same height kj as the address box, so the label
                    ' is centred across the full wrapped address.
                    gf.DrawString(str_other_info, font_name_ins, Brushes.Black, New RectangleF(57, yi, 15, kj), str_format_ins)
                    yi = yi + kj
                End If

                ' bill40 comes from the row, and the query already required it to equal
                ' ToolStripComboBox1.Text. The branch printed is therefore the one the user
                ' picked, as it is stored in the table.
                str_other_info = data_row21("bill40")
                Dim font_name As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim str_format_ina As New StringFormat
                str_format_ina.Alignment = StringAlignment.Far
                ' This detail line is 10-point bold and 6 mm tall. The branch name is
                ' right-aligned in 0 to 24 mm, and its label is right-aligned in 20 to 38 mm.
                gf.DrawString(str_other_info, font_name, Brushes.Black, New RectangleF(0, yi, 24, 6), str_format_ina)

                str_other_info = ":اسم الفرع"
                Dim font_name1 As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim str_format_in1 As New StringFormat
                str_format_in1.Alignment = StringAlignment.Far
                gf.DrawString(str_other_info, font_name1, Brushes.Black, New RectangleF(20, yi, 18, 6), str_format_in1)
                '*****************************************************************************************************************************************
                str_other_info = Val(data_row21("bnumber"))
                Dim font_name_f As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim str_format_inf As New StringFormat
                str_format_inf.Alignment = StringAlignment.Far
                ' The bill number is right-aligned in 38 to 57 mm, and its label in 54 to 72 mm,
                ' on the same 6 mm line as the branch.
                gf.DrawString(str_other_info, font_name_f, Brushes.Black, New RectangleF(38, yi, 19, 6), str_format_inf)

                str_other_info = ":رقم الفاتورة"
                Dim font_name_p As New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Dim str_format_inp As New StringFormat
                str_format_inp.Alignment = StringAlignment.Far
                gf.DrawString(str_other_info, font_name_p, Brushes.Black, New RectangleF(54, yi, 18, 6), str_format_inp)
                yi = yi + 6
                '****************************************************************************************
                str_other_info = data_row21("bill4")
                Dim font_name_ff As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_format_ff As New StringFormat
                str_format_ff.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_name_ff, Brushes.Black, New RectangleF(0.5, yi, 12, 6), str_format_ff)

                str_other_info = data_row21("bdate")
                Dim font_namer As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formatr As New StringFormat
                str_formatr.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_namer, Brushes.Black, New RectangleF(12.5, yi, 23, 6), str_formatr)

                str_other_info = "التاريخ"
                Dim font_namea As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formata As New StringFormat
                str_formata.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_namea, Brushes.Black, New RectangleF(33.5, yi, 11, 6), str_formata)

                '*****
                str_other_info = kk21 + 1
                Dim font_names As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formats As New StringFormat
                str_formats.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_names, Brushes.Black, New RectangleF(45, yi, 10, 6), str_formats)

                str_other_info = "عدد المواد"
                Dim font_nameh As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formath As New StringFormat
                str_formath.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_nameh, Brushes.Black, New RectangleF(54, yi, 15, 6), str_formath)
                yi = yi + 6
                '*****
                str_other_info = data_row21("bname")
                Dim font_namem As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formatm As New StringFormat
                str_formatm.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_names, Brushes.Black, New RectangleF(5, yi, 30, 6), str_formatm)

                str_other_info = "البائع"
                Dim font_nameb As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formatb As New StringFormat
                str_formatb.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_nameb, Brushes.Black, New RectangleF(35, yi, 10, 6), str_formatb)
                '*****
                str_other_info = data_row21("payway")
                Dim font_namemp As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formatmp As New StringFormat
                str_formatmp.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_namemp, Brushes.Black, New RectangleF(50, yi, 10, 6), str_formatmp)

                str_other_info = "الدفع"
                Dim font_namep As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim str_formatp As New StringFormat
                str_formatp.Alignment = StringAlignment.Center
                gf.DrawString(str_other_info, font_namep, Brushes.Black, New RectangleF(60, yi, 10, 6), str_formatp)
                ' After this advance yi marks the top of the item table header.
                yi = yi + 6
                '**********************************************************************************************

                Dim font_headerb As New Font(bas232, bas233, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)
                Dim font_headeru As New Font(bas232, bas233, FontStyle.Regular, GraphicsUnit.Point)
                Dim font_header As New Font(bas232, bas233, FontStyle.Bold, GraphicsUnit.Point)
                Dim str_formath1 As New StringFormat
                str_formath1.Alignment = StringAlignment.Center
                ' One table row per returned row. data_row21 is reassigned here, and on leaving
                ' the loop it holds the last row.
                For m As Integer = 0 To kk21
                    data_row21 = data_set21.Tables(0).Rows(m)
                    '*******************************************************
                    If (m = 0) Then
                        yi = yi
                        ' xc goes back to yc at the start of every row, so each row's cells begin
                        ' at the left edge of the table.
                        xc = yc
                    Else
                        xc = yc
                        ' Each row starts below the previous one plus gr, the extra height that
                        ' row's wrapped item name needed. gr is then cleared so it can be worked
                        ' out again for this row. The first row skips this step because the header
                        ' is drawn at the current yi and then moves yi down one row.
                        yi = yi + height_h + gr
                        gr = 0
                    End If

                    ' The header row is drawn once, above the first item. Columns are placed left
                    ' to right from yc in a fixed order, each only when its flag is "1" and each
                    ' as wide as its own width value. The flag and width pairs are bas203/bas216,
                    ' bas202/bas215, bas201/bas214, bas200/bas213, bas199/bas212, bas198/bas211,
                    ' bas197/bas210, bas196/bas209, bas194/bas207, bas193/bas206 and
                    ' bas192/bas205.
                    If (m = 0) Then
                        If (bas203 = "1") Then
                            ' Titles are Arabic for close_lan 1 and 3 and English for 2. For any
                            ' other value none of these branches assigns, and the cell shows
                            ' whatever str_other_info last held.
                            If close_lan = "1" Then
                                str_other_info = "صلاحية"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍValidity"
                            ElseIf close_lan = "3" Then
                                str_other_info = "صلاحية"
                            End If
                            ' xt is an Integer, so a width setting is rounded on assignment.
                            ' Example: a bas216 of "12.5" becomes 12, because CInt rounds halves
                            ' to the even number.
                            xt = bas216
                            ' With bas204 = "1", every cell gets a border of pen width bas239 and
                            ' a bold title. Otherwise there is no border, and the title is bold
                            ' and underlined instead. Text sits 1 mm below the cell top so it
                            ' clears the border line.
                            If bas204 = "1" Then
                                ' Each border gets a new Pen whose width bas239 is read in the
                                ' page unit. Example: bas239 = 0.2 gives a 0.2 mm line on the
                                ' paper.
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            ' xc moves right by the width just drawn, so the next shown column
                            ' starts where this one ends. A hidden column adds nothing, and the
                            ' columns to its right close up.
                            xc = xc + xt
                        End If
                        If (bas202 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "اجمالي"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍTotal"
                            ElseIf close_lan = "3" Then
                                str_other_info = "اجمالي"
                            End If
                            xt = bas215
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        If (bas201 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "افرادي"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍPrice"
                            ElseIf close_lan = "3" Then
                                str_other_info = "افرادي"
                            End If
                            xt = bas214
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If

                        If (bas200 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "خصم"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍDiscount"
                            ElseIf close_lan = "3" Then
                                str_other_info = "خصم"
                            End If
                            xt = bas213
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        If (bas199 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "سعر"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍPrice"
                            ElseIf close_lan = "3" Then
                                str_other_info = "سعر"
                            End If
                            xt = bas212
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        If (bas198 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "وحدة"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍUnit"
                            ElseIf close_lan = "3" Then
                                str_other_info = "وحدة"
                            End If
                            xt = bas211
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        If (bas197 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "كمية"
                            ElseIf close_lan = "2" Then
                                str_other_info = "ٍQuantity"
                            ElseIf close_lan = "3" Then
                                str_other_info = "كمية"
                            End If
                            xt = bas210
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        If (bas196 = "1") Then

                            ' This column's title comes straight from bas182 and does not change
                            ' with close_lan. The next column takes its title from bas180 in the
                            ' same way.
                            str_other_info = bas182
                            xt = bas209
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If

                        If (bas194 = "1") Then
                            str_other_info = bas180
                            xt = bas207
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If

                        If (bas193 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "اسم المادة"
                            ElseIf close_lan = "2" Then
                                str_other_info = "Item Name"
                            ElseIf close_lan = "3" Then
                                str_other_info = "اسم المادة"
                            End If
                            xt = bas206
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        If (bas192 = "1") Then
                            If close_lan = "1" Then
                                str_other_info = "الرمز"
                            ElseIf close_lan = "2" Then
                                str_other_info = "Code"
                            ElseIf close_lan = "3" Then
                                str_other_info = "الرمز"
                            End If
                            xt = bas205
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            Else
                                gf.DrawString(str_other_info, font_headerb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formath1)
                            End If
                            xc = xc + xt
                        End If
                        ' The header takes exactly one row. The first item row then draws at this
                        ' new yi, because the loop's own advance runs only for m greater than 0.
                        yi = yi + height_h
                        '*******************************************************
                        d = xc - yc
                        ' xc is reset so that the first body row starts at the left edge, just as
                        ' the header did.
                        xc = yc
                    End If
                    '*******************************************************
                    substr_c = CStr(If(close_lan = "2", data_row21("bill12"), data_row21("ppu1"))).ToString.Length * 1.8
                    ' A name only counts as wrapping once the estimate reaches the column width
                    ' bas206 plus 4 mm. voi1 is then the number of lines, and gr is the height
                    ' added beyond one row. Example: estimate 54, bas206 = 25, height_h = 6. Since
                    ' 54 >= 29, voi1 = Ceiling(2.16) = 3 and gr = 6 * 3 - 6 = 12, so the row is 18
                    ' mm tall.
                    If substr_c >= bas206 + 4 Then
                        ' Dividing the estimate by the column width gives the line count, and
                        ' Ceiling counts a partly filled line as a full one. Example: 54 / 25 =
                        ' 2.16 becomes 3.
                        voi1 = Math.Ceiling(substr_c / bas206)
                        voi1 = Math.Ceiling(voi1)
                        If voi1 > 1 Then
                            ' gr adds whole row heights, so a wrapped name makes its row an exact
                            ' multiple of height_h. Example: 3 lines with height_h = 6 give gr =
                            ' 12.
                            gr = height_h * voi1 - height_h
                        Else
                            gr = 0
                        End If
                    Else
                        ' A name estimated below the column width plus 4 mm stays one line, even
                        ' when it is a little wider than the column. Example: an estimate of 28
                        ' with bas206 = 25 keeps a 6 mm row, and the name wraps inside the fixed
                        ' height.
                        voi1 = 1
                        gr = 0
                    End If
                    ' Body cells use the same flags, widths and left-to-right order as the header,
                    ' so each value lands under its own title. Change both halves together or the
                    ' columns drift apart. Every cell in the row is height_h + gr tall, so the
                    ' borders line up with the wrapped name cell.
                    If (bas203 = "1") Then
                        ' v_end fills the column titled Validity, the first one from the left when
                        ' it is shown.
                        str_other_info = data_row21("v_end")
                        xt = bas216
                        If bas204 = "1" Then
                            ' Every cell in the row uses height_h + gr, so the borders of short
                            ' cells line up with the bottom of the wrapped name cell.
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        ' Body text is bold when bas234 is "1" and regular otherwise.
                        If (bas234 = "1") Then
                            ' font_header draws the body text in bold. The other branch uses
                            ' font_headeru, the regular weight, so bas234 changes only the weight,
                            ' never the face or size.
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If
                    If (bas202 = "1") Then
                        ' With bas191 = "1", the total and price columns come from bill99 and
                        ' bill98; otherwise they come from msum and ppu. The same flag picks the
                        ' totals layout after the table.
                        If bas191 = "1" Then
                            ' bill99 fills the Total column in the layout chosen by bas191 = "1",
                            ' and msum fills it otherwise. The totals block below switches layout
                            ' on the same flag.
                            str_other_info = data_row21("bill99")
                        Else
                            str_other_info = data_row21("msum")
                        End If
                        xt = bas215
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas201 = "1") Then
                        ' sum3 fills the column shown by bas201, whose English title is Price.
                        str_other_info = data_row21("sum3")
                        xt = bas214
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas200 = "1") Then
                        ' The row's discount value fills the Discount column as stored, with no
                        ' rounding or formatting.
                        str_other_info = data_row21("discount")
                        xt = bas213
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas199 = "1") Then
                        If (bas191 = "1") Then
                            ' bill98 fills the bas199 price column when bas191 is "1", and ppu
                            ' fills it otherwise, matching the source switch used for the Total
                            ' column.
                            str_other_info = data_row21("bill98")
                        Else
                            str_other_info = data_row21("ppu")
                        End If
                        xt = bas212
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    ' Unit and item name follow close_lan: unite and ppu1 for 1 and 3, bill27 and
                    ' bill12 for 2.
                    If (bas198 = "1") Then
                        If close_lan = "1" Then
                            ' unite fills the unit column for close_lan 1 and 3, and bill27 fills
                            ' it for 2, matching the header language.
                            str_other_info = data_row21("unite")
                        ElseIf close_lan = "2" Then
                            str_other_info = data_row21("bill27")
                        ElseIf close_lan = "3" Then
                            str_other_info = data_row21("unite")
                        End If
                        xt = bas211
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas197 = "1") Then
                        ' amo fills the Quantity column as stored.
                        str_other_info = data_row21("amo")
                        xt = bas210
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas196 = "1") Then
                        ' bill2 fills the column whose title is the bas182 setting.
                        str_other_info = data_row21("bill2")
                        xt = bas209
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas194 = "1") Then
                        ' sum2 fills the column whose title is the bas180 setting.
                        str_other_info = data_row21("sum2")
                        xt = bas207
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If

                    If (bas193 = "1") Then
                        If close_lan = "1" Then
                            ' The name column is the only one whose text length drives gr. The
                            ' estimate above reads the same field that is drawn here for close_lan
                            ' 1, 2 and 3.
                            str_other_info = data_row21("ppu1")
                        ElseIf close_lan = "2" Then
                            str_other_info = data_row21("bill12")
                        ElseIf close_lan = "3" Then
                            str_other_info = data_row21("ppu1")
                        End If
                        xt = bas206
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        xc = xc + xt
                    End If
                    If (bas192 = "1") Then
                        ' amo1 fills the Code column, the rightmost one when it is shown.
                        str_other_info = data_row21("amo1")
                        xt = bas205
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h + gr))
                        End If
                        If (bas234 = "1") Then
                            gf.DrawString(str_other_info, font_header, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        Else
                            gf.DrawString(str_other_info, font_headeru, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h + gr), str_formath1)
                        End If
                        ' Header and body use the same flags, so each row ends with xc at yc + d,
                        ' the same right edge as the header.
                        xc = xc + xt
                    End If
                Next
                ' Moves past the last item row, including its wrap height gr. After the loop
                ' data_row21 is the last returned row, and every totals row below reads from it.
                yi = yi + height_h + gr
                xc = yc
                '**************************************************************************************************
                '*******************************************************
                Dim font_totalb As New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                Dim font_total As New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                Dim str_formatt As New StringFormat
                ' Near alignment places each label at the start of its cell, while its value in
                ' the cell to the left stays centred.
                str_formatt.Alignment = StringAlignment.Near
                '*******************************************************************
                If (bas191 = "1") Then
                    ' bas618 = 1 adds the before-tax row and the bill112 tax row, and works out
                    ' the after-tax total with bas619.
                    If (bas618 = 1) Then
                        ' Rounds bill104 with the countn pattern, then converts it back to a
                        ' number, so trailing zeros vanish. With countn "0.00", 12.5 prints as
                        ' 12.5, not 12.50.
                        str_other_info = CDbl(Format(Val(data_row21("bill104")), countn))
                        ' Every totals row is two cells. The value sits on the left, as wide as
                        ' bas215 and bas212 together whether or not those columns are shown. The
                        ' label sits on the right and fills the rest of d. Example: d = 70, bas215
                        ' = 15 and bas212 = 12 give a 27 mm value cell and a 43 mm label cell.
                        xt = Val(bas215) + Val(bas212)

                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        ' The before-tax value uses the bold font_total and is centred in the cell
                        ' that spans the Total and Price widths.
                        gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "المجموع قبل الضريبة"
                        ' The label cell takes the rest of the header width, so the row ends at
                        ' the table's right edge. Example: d = 62 and xt = 27 give a 35 mm label.
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        ' Every totals row ends by sending xc back to yc and moving yi down one
                        ' height_h, so all totals rows are one fixed height whatever their text.
                        yi = yi + height_h
                        '*******************************************************
                        str_other_info = CDbl(Format(Val(data_row21("bill112")), countn))
                        xt = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "ضريبة التبغ"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        '*******************************************************
                        str_other_info = Val(CDbl(data_row21("amo5")))
                        xt = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        If (close_lan = "1") Or (close_lan = "3") Then
                            ' The VAT rate in the label depends on DateTimePicker1's date, not on
                            ' the bdate column printed above. Up to bas719 it is bas654, up to
                            ' bas722 it is bas720, and up to bas725 it is bas723. Any later date
                            ' gets bas726, since the last condition holds for every value. The
                            ' cutoffs are tested in that order, so each must be later than the one
                            ' before. The yyyy/MM/dd form is year-first and zero-padded. If the
                            ' cutoffs are held as text in the same form, comparing them follows
                            ' calendar order.
                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                            If datese_vat <= bas719 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas654
                            ElseIf datese_vat <= bas722 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas720
                            ElseIf datese_vat <= bas725 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas723
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas726
                            End If
                        ElseIf (close_lan = "2") Then
                            str_other_info = "VAT"
                        End If

                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        '*******************************************************
                        str_other_info = CDbl(Format(CDec(data_row21("bill105") + (data_row21("bill105") * bas619) / 100).ToString(countn), ""))
                        xt = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "المجموع بعد الضريبة"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        '*******************************************
                    Else
                        '*******************************************************
                        str_other_info = CDbl(Format(Val(data_row21("bill105")), countn))
                        xt = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "المجمــــوع"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        '********************************************************

                        '*******************************************************
                        str_other_info = Val(CDbl(data_row21("amo5")))
                        ' The amo5 VAT row follows the total here too, with its label taken from
                        ' DateTimePicker1's date.
                        xt = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        If (close_lan = "1") Or (close_lan = "3") Then
                            ' Same date-based VAT label as in the bas618 = 1 layout.
                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                            If datese_vat <= bas719 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas654
                            ElseIf datese_vat <= bas722 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas720
                            ElseIf datese_vat <= bas725 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas723
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                str_other_info = "%ضريبة القيمة المضافة " & bas726
                            End If
                        ElseIf (close_lan = "2") Then
                            str_other_info = "VAT"
                        End If
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                    End If
                    '*********
                    If data_row21("fdiscount") > 0 Then
                        ' fdiscount is printed as stored, without countn rounding.
                        str_other_info = data_row21("fdiscount")
                        xt = Val(bas215) + Val(bas212)

                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "خصم مقطوع"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        '********************************************************
                        str_other_info = Val(data_row21("price"))
                        xt = Val(bas215) + Val(bas212)

                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "المجمــــوع"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                    End If
                    '******
                Else
                    ' A nonzero ppu5 is printed as the lump discount. It comes after the bill1 -
                    ' bill3 total and, when bas653 is "1", after the VAT row. Val turns text that
                    ' is not a number into 0 in the subtraction.
                    If data_row21("ppu5") <> 0 Then
                        ' Example: bill1 = 120 and bill3 = 20 print a total of 100.
                        str_other_info = Val(data_row21("bill1")) - Val(data_row21("bill3"))
                        xt = Val(bas215) + Val(bas212)
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "المجمــــوع"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        ' The VAT row appears between the total and the lump discount only when
                        ' bas653 is "1".
                        If (bas653 = "1") Then

                            str_other_info = Val(data_row21("amo5"))
                            xt = Val(bas215) + Val(bas212)
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                            End If
                            gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                            xc = xc + xt

                            If (close_lan = "1") Or (close_lan = "3") Then
                                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                If datese_vat <= bas719 Then
                                    str_other_info = "%ضريبة القيمة المضافة " & bas654
                                ElseIf datese_vat <= bas722 Then
                                    str_other_info = "%ضريبة القيمة المضافة " & bas720
                                ElseIf datese_vat <= bas725 Then
                                    str_other_info = "%ضريبة القيمة المضافة " & bas723
                                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                    str_other_info = "%ضريبة القيمة المضافة " & bas726
                                End If
                            ElseIf (close_lan = "2") Then
                                str_other_info = "VAT"
                            End If
                            xt = d - xt
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                            End If
                            gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                            xc = yc
                            yi = yi + height_h
                        End If

                        ' In this layout the lump discount comes after the total and the VAT row.
                        ' In the bas191 = "1" layout, the discount comes after the VAT row too,
                        ' but price follows right after the discount.
                        str_other_info = data_row21("ppu5")
                        xt = Val(bas215) + Val(bas212)

                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                        xc = xc + xt

                        str_other_info = "خصم مقطوع"
                        xt = d - xt
                        If bas204 = "1" Then
                            gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                        End If
                        gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                        xc = yc
                        yi = yi + height_h
                        '********************************************************
                    Else
                        ' With no lump discount, the total, the optional bas618 tax row and the
                        ' VAT row all depend on bas653 being "1". Otherwise the balance row
                        ' follows the table directly.
                        If (bas653 = "1") Then
                            ' This is the same bill1 minus bill3 total as in the ppu5 branch,
                            ' printed only when bas653 allows the tax rows.
                            str_other_info = Val(data_row21("bill1")) - Val(data_row21("bill3"))
                            xt = Val(bas215) + Val(bas212)

                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                            End If
                            gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                            xc = xc + xt

                            str_other_info = "المجمــــوع"
                            xt = d - xt
                            If bas204 = "1" Then
                                gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                            End If
                            gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                            xc = yc
                            yi = yi + height_h
                            '********************************************************
                            If (bas653 = "1") Then

                                If (bas618 = 1) Then

                                    ' Here bill112 goes through Val alone, with no countn
                                    ' rounding, unlike the bas191 = "1" layout, so it prints as
                                    ' stored.
                                    str_other_info = Val(data_row21("bill112"))
                                    xt = Val(bas215) + Val(bas212)
                                    If bas204 = "1" Then
                                        gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                    End If
                                    gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                                    xc = xc + xt

                                    If (close_lan = "1") Or (close_lan = "3") Then
                                        ' Both language branches build the same label, from bas749
                                        ' and the rate bas619.
                                        str_other_info = "% " & bas749 & "  " & bas619
                                    ElseIf (close_lan = "2") Then
                                        str_other_info = "% " & bas749 & "  " & bas619
                                    End If
                                    xt = d - xt
                                    If bas204 = "1" Then
                                        gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                    End If
                                    gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                                    xc = yc
                                    yi = yi + height_h
                                End If

                                '*******************************************************
                                str_other_info = Val(data_row21("amo5"))
                                xt = Val(bas215) + Val(bas212)
                                If bas204 = "1" Then
                                    gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                End If
                                gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                                xc = xc + xt

                                If (close_lan = "1") Or (close_lan = "3") Then
                                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                    If datese_vat <= bas719 Then
                                        str_other_info = "%ضريبة القيمة المضافة " & bas654
                                    ElseIf datese_vat <= bas722 Then
                                        str_other_info = "%ضريبة القيمة المضافة " & bas720
                                    ElseIf datese_vat <= bas725 Then
                                        str_other_info = "%ضريبة القيمة المضافة " & bas723
                                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                                        str_other_info = "%ضريبة القيمة المضافة " & bas726
                                    End If
                                ElseIf (close_lan = "2") Then
                                    str_other_info = "VAT"
                                End If
                                xt = d - xt
                                If bas204 = "1" Then
                                    gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                                End If
                                gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                                xc = yc
                                yi = yi + height_h
                            End If
                        End If
                    End If
                    ' The balance row from price closes this layout in every case.
                    str_other_info = data_row21("price")
                    xt = Val(bas215) + Val(bas212)
                    If bas204 = "1" Then
                        gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                    End If
                    gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                    xc = xc + xt


                    str_other_info = "رصيد الفاتورة"
                    xt = d - xt
                    If bas204 = "1" Then
                        gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                    End If
                    gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                    xc = yc
                    yi = yi + height_h
                End If

                '*******************************************************
                str_other_info = data_row21("bill32")
                xt = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                End If
                gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                xc = xc + xt

                str_other_info = "المــدفــوع"
                xt = d - xt
                If bas204 = "1" Then
                    gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                End If
                gf.DrawString(str_other_info, font_totalb, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                xc = yc
                yi = yi + height_h
                '********************************************************
                str_other_info = data_row21("bill33")
                xt = Val(bas215) + Val(bas212)

                If bas204 = "1" Then
                    gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                End If
                ' The remaining amount uses the bold font_total, while the paid row above it uses
                ' the regular font_totalb.
                gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_format)
                xc = xc + xt

                str_other_info = "البــــاقـي"
                xt = d - xt
                If bas204 = "1" Then
                    gf.DrawRectangle(New Pen(Color.Black, bas239), New Rectangle(xc, yi, xt, height_h))
                End If
                gf.DrawString(str_other_info, font_total, Brushes.Black, New RectangleF(xc, yi + 1, xt, height_h), str_formatt)
                xc = yc
                yi = yi + height_h

                ' The QR image in PictureBox1 is drawn unless bas764 is 2. It is a square bas774
                ' mm wide, centred on x = 36 mm, the middle of the 0 to 72 mm layout. A bas774
                ' that Val reads as 0, such as an empty or non-numeric value, is replaced by 50
                ' and written back, so later prints also use 50.
                If bas764 <> 2 Then
                    Dim qr_size As Integer
                    ' Val reads only the leading number, so a bas774 of "45 mm" gives a 45 mm
                    ' image. Text that starts with a letter gives 0 and falls back to 50.
                    If Val(bas774) = 0 Then
                        bas774 = 50
                        qr_size = 50
                    Else : qr_size = Val(bas774)
                    End If
                    ' Example: qr_size 50 gives x = 36 - 25 = 11, so the image spans 11 to 61 mm.
                    ' For an odd size such as 45, the result 13.5 is rounded to the even 14 by the
                    ' Integer assignment.
                    Dim qr_size_hf As Integer = (36 - (qr_size / 2))
                    gf.DrawImage(PictureBox1.Image, qr_size_hf, yi + 1, qr_size, qr_size)
                    ' Moves past the image plus 1 mm, so the footer lines start below it.
                    yi = yi + qr_size + 1
                End If

                ' Footer lines bas222 to bas225 share face bas235 and size bas236, and are bold
                ' when bas237 is "1". Each takes 7 mm, and an empty line is skipped without taking
                ' space.
                If bas222 <> "" Then
                    ' Footer boxes span 0.5 to 70.5 mm, so centred footer text sits on x = 35.5
                    ' mm, 2 mm left of the header lines' centre.
                    Dim font_cnamed_b As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cnamed As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cnamed As New StringFormat
                    str_format_cnamed.Alignment = StringAlignment.Center
                    If bas237 = "1" Then
                        gf.DrawString(bas222, font_cnamed_b, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnamed)

                    Else
                        gf.DrawString(bas222, font_cnamed, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnamed)
                    End If
                    ' Each footer line moves yi down by its full 7 mm box height with no gap, so
                    ' the footer lines stack tightly.
                    yi = yi + 7
                End If
                '**************************************************

                If bas223 <> "" Then
                    Dim font_cnamea_b As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cnamea As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cnamea As New StringFormat
                    str_format_cnamea.Alignment = StringAlignment.Center
                    If bas237 = "1" Then

                        ' DrawString wraps a footer longer than 70 mm and clips anything beyond
                        ' the 7 mm height.
                        gf.DrawString(bas223, font_cnamea_b, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnamea)
                    Else
                        gf.DrawString(bas223, font_cnamea, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnamea)
                    End If

                    yi = yi + 7
                End If

                If bas224 <> "" Then
                    Dim font_cnameb_b As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cnameb As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cnameb As New StringFormat
                    str_format_cnameb.Alignment = StringAlignment.Center
                    If bas237 = "1" Then
                        gf.DrawString(bas224, font_cnameb_b, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnameb)
                    Else
                        gf.DrawString(bas224, font_cnameb, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnameb)
                    End If

                    yi = yi + 7
                End If
                If bas225 <> "" Then
                    Dim font_cnamec_b As New Font(bas235, bas236, FontStyle.Bold, GraphicsUnit.Point)
                    Dim font_cnamec As New Font(bas235, bas236, FontStyle.Regular, GraphicsUnit.Point)
                    Dim str_format_cnamec As New StringFormat
                    str_format_cnamec.Alignment = StringAlignment.Center
                    If bas237 = "1" Then
                        gf.DrawString(bas225, font_cnamec_b, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnamec)
                    Else
                        gf.DrawString(bas225, font_cnamec, Brushes.Black, New RectangleF(0.5, yi, 70, 7), str_format_cnamec)
                    End If

                    ' The last footer line closes the receipt. HasMorePages is left unset, so
                    ' printing ends after this page.
                    yi = yi + 7
                End If
            Next

        End If
    End Sub
End Class
