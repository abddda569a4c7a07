' Turns one scanned or typed item code into a line of the sales grid DataGridView1. The code is
' looked up in treetable1 under any of the item's three codes, then through the libraa14 alias
' table, and last, for 13-character codes, as a barcode that carries a quantity or a price after a
' 7-character item code. When exactly one item matches, the routine either raises the quantity of
' a row that already holds that code or fills a new row with units, cost, sale price, VAT rate,
' discount and totals. It relies on many shared fields set elsewhere (the bas settings, close_lan,
' cr11, d_price, cost, Pvat, the data_row and data_set holders). Every accepted scan ends with
' TextBox1 cleared for the next code and tut called; the row colouring and numbering run when the
' routine reaches its end.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports System.Drawing.Imaging
Imports AxSHDocVw
Imports System.Management
Imports DevComponents.DotNetBar

Partial Public Class Form67
    Inherits Form

    ''' <summary>
    ''' Handles one code, t1. An item is added only when the lookup ends with exactly one treetable1
    ''' row in data_set3. An unknown code plays Buzz.wav, shows a message in the language set by
    ''' close_lan, and clears TextBox1. Because the routine reads and writes shared form fields, it
    ''' expects the settings and the grid state to be set before it is called.
    ''' </summary>
    Public Sub Add_new_item(ByVal t1 As String)
        ' Any exception in a query or a grid write jumps to the single message box at the bottom.
        ' Cells already written before the failure keep their values.
        Try
            Dim t1Temp, t2Temp As String
            ' Holds the number cut out of a 13-character barcode. It is used as the quantity when
            ' bas574 is 1 and as the sale price when bas574 is 2.
            Dim price_item As Decimal
            ' 0 for an ordinary code, 1 once a 13-character code has been split according to
            ' bas574. Later steps read it to choose the quantity and the price source.
            Dim flag_use_price As Integer = 0
            t1Temp = t1
            ' An empty code returns before any query and leaves the grid and TextBox1 as they are.
            If t1Temp = "" Then Exit Sub

            ' First lookup: the code may be the item's main number (mnumber) or its second or
            ' third unit code (trem10, trem11). The column that matched decides the unit after
            ' aq111. The scanned text is passed as a parameter, not pasted into the SQL.
            strSQL3 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code order by mfraction asc"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", t1Temp)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the index of the last row returned. So -1 means no match, 0 means exactly one
            ' match, and only the 0 case reaches the grid further down.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                ' Second lookup: libraa14 maps a code held in taa03 to an item number in taa02.
                strSQL45 = "select * from libraa14 where taa03 = @code"
                data_adapter45 = New SqlDataAdapter(strSQL45, CSUD)
                data_adapter45.SelectCommand.Parameters.AddWithValue("@code", t1Temp)
                data_set45 = New DataSet
                data_adapter45.Fill(data_set45)
                kk45 = data_set45.Tables(0).Rows.Count - 1
                If kk45 >= 0 Then
                    ' When several alias rows match, the last one is used. Its taa02 is then
                    ' looked up as mnumber, accepted only for mchek 1, 4, 5 or 6. Because AND
                    ' binds tighter than OR in SQL, each OR term pairs one mchek value with the
                    ' same mnumber test.
                    data_row45 = data_set45.Tables(0).Rows(kk45)
                    '------
                    strSQL3 = "select * from treetable1 where mchek = '1' and mnumber = @taa02 or mchek = 4 and mnumber = @taa02 or mchek = 5 and mnumber = @taa02 or mchek = 6 and mnumber = @taa02"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", data_row45("taa02").ToString)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' The jump happens only when the alias points at an existing item. Otherwise
                    ' t1Temp still holds the scanned code and the flow goes on to the barcode
                    ' checks.
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' t1Temp is replaced by the resolved mnumber. This makes the match test
                        ' after aq111 take the mnumber branch, so the row gets the first unit.
                        t1Temp = data_row3("mnumber")
                        ' Skips the barcode handling. data_set3 and kk3 now describe the result of
                        ' the alias query.
                        GoTo aq111
                    End If
                End If
                '----
                If t1Temp.Length = 13 Then
                    ' bas574 = 1 layout: characters 1-7 are the item code, 8-9 the whole part and
                    ' 10-12 the fraction of a quantity; the 13th character is not read. Example:
                    ' "1234567" & "02" & "350" & "8" gives item 1234567 and price_item 2.35, which
                    ' later becomes the row quantity.
                    If Val(bas574) = "1" Then
                        Dim t1TempV = t1Temp.Substring(0, 7)
                        Dim t2TempV = t1Temp.Substring(7, 2)
                        t2Temp = t1Temp.Substring(9, 3)
                        ' Val drops the leading zeros of the whole part. The joined text, such as
                        ' "2.350", is converted to Decimal when it is assigned to price_item.
                        price_item = Val(t2TempV) & "." & t2Temp
                        t1Temp = t1TempV
                        flag_use_price = 1
                        ' Second try, with only the 7-character item code, against the same three
                        ' code columns.
                        strSQL3 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code order by mfraction asc"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@code", t1Temp)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' No item under the 7-character code either, so the scan is rejected.
                        If kk3 < 0 Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            ' close_lan 1 and 3 show the Arabic text and close_lan 2 the English
                            ' one. Each of them clears TextBox1 and leaves the routine.
                            If close_lan = "1" Or close_lan = "3" Then
                                MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                TextBox1.Text = ""
                                Exit Sub
                            ElseIf close_lan = "2" Then
                                MsgBox("This item is not added Please add the item or check the code?", vbInformation + MsgBoxStyle.MsgBoxRight, "Warning")
                                TextBox1.Text = ""

                                Exit Sub
                            End If
                        End If
                    ElseIf Val(bas574) = "2" Then
                        ' bas574 = 2 layout: characters 1-7 are the item code, 8-10 the whole part
                        ' and 11-12 the fraction of a price. Example: "1234567" & "012" & "75" &
                        ' "x" gives price_item 12.75, which later replaces the price from
                        ' Get_price_un.
                        Dim t1TempV = t1Temp.Substring(0, 7)
                        Dim t2TempV = t1Temp.Substring(7, 3)
                        t2Temp = t1Temp.Substring(10, 2)
                        ' The three-digit whole part passes through Val, so "012" becomes 12
                        ' before the fraction is joined to it.
                        price_item = Val(t2TempV) & "." & t2Temp
                        t1Temp = t1TempV
                        flag_use_price = 1
                        'قاعة 7 ارقام + 3 ك. +2 سعر 
                        strSQL3 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code order by mfraction asc"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@code", t1Temp)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 < 0 Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            If close_lan = "1" Or close_lan = "3" Then
                                MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                TextBox1.Text = ""
                                Exit Sub
                            ElseIf close_lan = "2" Then
                                MsgBox("This item is not added Please add the item or check the code?", vbInformation + MsgBoxStyle.MsgBoxRight, "Warning")
                                TextBox1.Text = ""
                                Exit Sub
                            End If
                        End If
                    Else
                        ' Any other bas574 value means embedded barcodes are off, so an unknown
                        ' 13-character code is rejected like any other code.
                        My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            TextBox1.Text = ""
                            Exit Sub
                        ElseIf close_lan = "2" Then
                            MsgBox("This item is not added Please add the item or check the code?", vbInformation + MsgBoxStyle.MsgBoxRight, "Warning")
                            TextBox1.Text = ""
                            Exit Sub
                        End If
                    End If
                Else
                    ' Codes that are not 13 characters long and matched neither treetable1 nor
                    ' libraa14 end here.
                    My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", vbInformation + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox1.Text = ""
                        Exit Sub
                    ElseIf close_lan = "2" Then
                        MsgBox("This item is not added Please add the item or check the code?", vbInformation + MsgBoxStyle.MsgBoxRight, "Warning")
                        TextBox1.Text = ""
                        Exit Sub
                    End If
                End If
            End If
' The alias jump and the normal flow both arrive here. data_set3 and kk3 describe the matching
' treetable1 rows, and t1Temp holds the code that was searched for.
aq111:
456:
            ' Only a single match is processed. When several rows come back, no row is written and
            ' the routine goes straight to clearing TextBox1.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The column equal to the searched code picks the unit: mnumber gives unite1 with
                ' trem25, trem10 gives unite2 with trem28, and trem11 gives unite3 with trem29.
                ' m_cr keeps that code itself, so Column1 stores the unit code that was scanned.
                If t1Temp = data_row3("mnumber") Then
                    m_cr = data_row3("mnumber")
                    m_caa = data_row3("mname")
                    m_cae = data_row3("trem1")
                    m_cuna = data_row3("unite1")
                    m_cune = data_row3("trem25")
                ElseIf t1Temp = data_row3("trem10") Then
                    m_cr = data_row3("trem10")
                    m_caa = data_row3("mname")
                    m_cae = data_row3("trem1")
                    m_cuna = data_row3("unite2")
                    m_cune = data_row3("trem28")
                ElseIf t1Temp = data_row3("trem11") Then
                    m_cr = data_row3("trem11")
                    m_caa = data_row3("mname")
                    m_cae = data_row3("trem1")
                    m_cuna = data_row3("unite3")
                    m_cune = data_row3("trem29")
                End If
                '---------------------------
                Lap_datagridveiw1()
                ' Row 0 branch: no earlier row can hold the same code, so no duplicate check is
                ' made.
                If cr11 < 0 Then
                    DataGridView1.Rows(0).Cells("Column1").Value = m_cr 'رقم المادة
                    DataGridView1.Rows(0).Cells("Column2").Value = m_caa 'اسم المادة الايسر
                    DataGridView1.Rows(0).Cells("Column15").Value = m_cae 'اسم المادة الايمن
                    DataGridView1.Rows(0).Cells("Column13").Value = "" 'المستودع
                    DataGridView1.Rows(0).Cells("Column21").Value = "" 'الرقم التسلسلي
                    ' The quantity is 1, except for a bas574 = 1 barcode, whose embedded number
                    ' price_item becomes the quantity.
                    If flag_use_price = 0 Then
                        DataGridView1.Rows(0).Cells("Column3").Value = 1 'الكمية
                    ElseIf flag_use_price = 1 Then
                        If Val(bas574) = "0" Then
                            DataGridView1.Rows(0).Cells("Column3").Value = 1 'الكمية
                        ElseIf Val(bas574) = "1" Then
                            DataGridView1.Rows(0).Cells("Column3").Value = price_item 'الكمية
                        ElseIf Val(bas574) = "2" Then
                            DataGridView1.Rows(0).Cells("Column3").Value = 1 'الكمية
                        End If
                    End If
                    ' Column4 lists the unit names and Column19 the paired trem25/trem28/trem29
                    ' values. Both are combo cells filled from a second read of treetable1.
                    Dim c_com As DataGridViewComboBoxCell
                    Dim p_com As DataGridViewComboBoxCell
                    c_com = DataGridView1.Rows(0).Cells("Column4")
                    p_com = DataGridView1.Rows(0).Cells("Column19")
                    ' Reads the item again by any of its three codes, this time restricted to
                    ' mchek 1, 4 or 5. data_row1 from this read also supplies mchek for Column14
                    ' further down.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @m_cr or mchek = 4 and mnumber = @m_cr or mchek = 5 and mnumber = @m_cr or mchek = 1 and trem10 = @m_cr or mchek = 4 and trem10 = @m_cr or mchek = 5 and trem10 = @m_cr or mchek = 1 and trem11 = @m_cr or mchek = 4 and trem11 = @m_cr or mchek = 5 and trem11 = @m_cr"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@m_cr", m_cr)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    c_com.Items.Clear()
                    p_com.Items.Clear()
                    ' The lists are filled only when exactly one row comes back. The second and
                    ' third units, and their paired values, are added only when they are not
                    ' empty.
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        c_com.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then c_com.Items.Add(data_row1("unite2"))
                        If data_row1("unite3") <> "" Then c_com.Items.Add(data_row1("unite3"))

                        p_com.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then p_com.Items.Add(data_row1("trem28"))
                        If data_row1("trem29") <> "" Then p_com.Items.Add(data_row1("trem29"))
                        c_com.Dispose()
                        p_com.Dispose()
                        ' The selected entries are the unit and paired value chosen from the
                        ' matched code above.
                        c_com.Value = m_cuna
                        p_com.Value = m_cune
                    End If
                    '-------
                    If flag_use_price = 0 Then
                        Get_price_un(DataGridView1.Rows(0).Cells("Column2").Value, "", bas160, DataGridView1.Rows(0).Cells("Column4").Value, DataGridView1.Rows(0).Cells("Column1").Value)
                    ElseIf flag_use_price = 1 Then
                        If Val(bas574) = "1" Then
                            Get_price_un(DataGridView1.Rows(0).Cells("Column2").Value, "", bas160, DataGridView1.Rows(0).Cells("Column4").Value, DataGridView1.Rows(0).Cells("Column1").Value)
                        ElseIf Val(bas574) = "2" Then
                            d_price = CDbl(price_item)
                        End If
                    Else
                        Get_price_un(DataGridView1.Rows(0).Cells("Column2").Value, "", bas160, DataGridView1.Rows(0).Cells("Column4").Value, DataGridView1.Rows(0).Cells("Column1").Value)
                    End If
                    ' Column26 is the unit cost, Column27 the cost times the quantity, and
                    ' Column25 the sale price before any tax handling.
                    DataGridView1.Rows(0).Cells("Column26").Value = cost 'سعر الشراء
                    DataGridView1.Rows(0).Cells("Column27").Value = DataGridView1.Rows(0).Cells("Column26").Value * DataGridView1.Rows(0).Cells("Column3").Value 'اجمالي سعر الشراء
                    DataGridView1.Rows(0).Cells("Column25").Value = d_price 'سعر البيع
                    'VAT
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        Pvat = Val(data_row3("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        Pvat = Val(data_row3("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        Pvat = Val(data_row3("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                        Pvat = Val(data_row3("trem70"))
                    End If
                    ' Column23 stores trem62 as held for the item, apart from the period rate Pvat
                    ' written to Column16.
                    DataGridView1.Rows(0).Cells("Column23").Value = Val(data_row3("trem62")) 'vat
                    ' Tax-exclusive pricing applies when bas191 is "2" or bas653 is empty or "0".
                    ' Here d_price is the net unit price, and the discount is taken straight from
                    ' it.
                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then
                        DataGridView1.Rows(0).Cells("Column7").Value = d_price 'سعر المفرد شامل التخفيض
                        DataGridView1.Rows(0).Cells("Column16").Value = Pvat 'vat
                        ' bas161 chooses how the item's discount is read. 1 treats it as a
                        ' percentage (price 20 with discount 10 gives 2), 0 as a fixed amount, and
                        ' 2 leaves Column8 untouched. A discount already present in Column8 is
                        ' kept.
                        If bas161 = 1 Then
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then DataGridView1.Rows(0).Cells("Column8").Value = d_price * data_row3("discount") / 100
                        ElseIf bas161 = 2 Then
                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                        End If
                        ' Column9 is the net price after discount and Column10 the line total.
                        ' With price 20, discount 2 and quantity 3, these are 18 and 54.
                        DataGridView1.Rows(0).Cells("Column9").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) - Val(DataGridView1.Rows(0).Cells("Column8").Value) 'سعر المفرد بعد التخفيض
                        DataGridView1.Rows(0).Cells("Column10").Value = Val(DataGridView1.Rows(0).Cells("Column9").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value) 'سعر اجمالي البيع
                    ElseIf bas191 = "1" Then 'vatبيع شامل
                        ' Tax-inclusive pricing (bas191 = "1"): d_price already contains VAT, so
                        ' the net figures are worked back out from it. With no item discount, the
                        ' inclusive price goes to Column20 and, multiplied by the quantity, to
                        ' Column22.
                        If data_row3("discount") = "0" Then
                            DataGridView1.Rows(0).Cells("Column22").Value = d_price * Val(DataGridView1.Rows(0).Cells("Column3").Value) ' اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(0).Cells("Column20").Value = d_price 'سعر الوحدة شامل التخفيض
                            Dim P_Sa As Decimal
                            ' ret_per in mode 1 turns the VAT rate into a divisor. Dividing the
                            ' inclusive price by it gives the net unit price, which is then
                            ' rounded with the format held in countn.
                            P_Sa = ret_per(Pvat, 1)
                            'لاستخراج التخفيض وسعر البيع بعد التخفية
                            Dim d_price_vat0 As Decimal
                            d_price_vat0 = d_price / P_Sa
                            d_price_vat0 = CDbl(d_price_vat0.ToString(countn))
                            DataGridView1.Rows(0).Cells("Column9").Value = d_price_vat0 'سعر الاجمالي بعد التخفيض بدون ضرايب
                            DataGridView1.Rows(0).Cells("Column16").Value = Pvat
                            ' Column18 is the tax part of one unit: the inclusive price minus the
                            ' net price.
                            DataGridView1.Rows(0).Cells("Column18").Value = d_price - DataGridView1.Rows(0).Cells("Column9").Value
                            DataGridView1.Rows(0).Cells("Column10").Value = DataGridView1.Rows(0).Cells("Column9").Value * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                            ' Column7, the price before discount, is rebuilt from the net price.
                            ' For bas161 = 1 the discount on this path is "0", so Column7 equals
                            ' Column9. For bas161 = 0, Column7 is the net price plus the fixed
                            ' discount.
                            If bas161 = 1 Then
                                If data_row3("discount") = "0" Then
                                    DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value
                                Else
                                    Dim per_dis As Decimal
                                    Dim d_price_D0 As Decimal
                                    per_dis = ret_per(data_row3("discount"), 2)
                                    d_price_D0 = DataGridView1.Rows(0).Cells("Column9").Value / per_dis
                                    ' Formatting with N2 and reading the text back rounds the
                                    ' value to two decimals.
                                    d_price_D0 = CDbl(d_price_D0.ToString("N2"))
                                    DataGridView1.Rows(0).Cells("Column7").Value = d_price_D0
                                End If
                            ElseIf bas161 = 2 Then
                            ElseIf bas161 = 0 Then
                                If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                                DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value + DataGridView1.Rows(0).Cells("Column8").Value
                            End If
                            ' Column8 is recomputed as Column7 minus Column9, so on this path it
                            ' always agrees with the two prices just written.
                            DataGridView1.Rows(0).Cells("Column8").Value = CDbl(DataGridView1.Rows(0).Cells("Column7").Value - DataGridView1.Rows(0).Cells("Column9").Value)
                        Else
                            'حساب التخفيض
                            Dim per_dis As Decimal

                            ' With an item discount, ret_per in mode 2 gives the factor that turns
                            ' the inclusive price into the discounted inclusive price d_po. d_po
                            ' then drives the inclusive unit price Column20 and the totals
                            ' Column22 and Column10.
                            per_dis = ret_per(data_row3("discount"), 2)
                            Dim d_po As Decimal
                            d_po = d_price * per_dis
                            d_po = CDbl(d_po)
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(0).Cells("Column20").Value = d_po
                            DataGridView1.Rows(0).Cells("Column22").Value = Val(DataGridView1.Rows(0).Cells("Column20").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(0).Cells("Column12").Value = d_price * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                            '------------
                            DataGridView1.Rows(0).Cells("Column10").Value = Val(DataGridView1.Rows(0).Cells("Column20").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                            'لاستخراج التخفيض وسعر البيع بعد التخفية
                            Dim P_Sa As Decimal
                            ' The discounted inclusive price is divided by the VAT divisor to get
                            ' the net price after discount, rounded to two decimals.
                            P_Sa = ret_per(Pvat, 1)
                            Dim d_price_vat0 As Decimal
                            d_price_vat0 = d_po / P_Sa
                            d_price_vat0 = CDbl(d_price_vat0.ToString("N2")) 'سعر الاجمالي بعد التخفيض بدون ضرايب

                            DataGridView1.Rows(0).Cells("Column9").Value = d_price_vat0 'سعر الاجمالي بعد التخفيض بدون ضرايب

                            DataGridView1.Rows(0).Cells("Column16").Value = Pvat
                            ' Column18 is the tax in one discounted unit. Dividing the net price
                            ' back by per_dis gives the net price before discount, which goes to
                            ' Column7, and Column8 is the gap between the two.
                            DataGridView1.Rows(0).Cells("Column18").Value = d_po - Val(DataGridView1.Rows(0).Cells("Column9").Value)
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(0).Cells("Column7").Value = Val(DataGridView1.Rows(0).Cells("Column9").Value) / per_dis
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(0).Cells("Column8").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) - Val(DataGridView1.Rows(0).Cells("Column9").Value)
                        End If
                    End If

                    ' Column12 is the pre-discount net total, Column7 times the quantity. It
                    ' replaces any value written to Column12 in the inclusive branch.
                    DataGridView1.Rows(0).Cells("Column12").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value) 'سعر الاجمالي لحقل البيع بدون الضرايب
                    DataGridView1.Rows(0).Cells("Column17").Value = "" 'تكلفة بدون ضرايب
                    ' mchek is taken from data_row1, the second read. Column14 comes from
                    ' chk_tajmeee for mchek 4, is set to 100000 for mchek 5, and otherwise comes
                    ' from chekkk with the searched code and the item name.
                    If data_row1("mchek") = "4" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = chk_tajmeee(data_row1("mnumber"))
                    ElseIf data_row1("mchek") = "5" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(0).Cells("Column14").Value = chekkk(2, t1Temp, data_row3("mname"))
                    End If

                    ' Label23 shows the item name in the display language: Column2 for close_lan 1
                    ' and 3, and Column15 (trem1) for 2.
                    If close_lan = "1" Then
                        Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Label23.Text = DataGridView1.Rows(0).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    End If
                    ' Label24 shows the tax-inclusive unit price when bas653 is "1", and the net
                    ' price after discount otherwise.
                    If bas653 = "1" Then
                        Label24.Text = DataGridView1.Rows(0).Cells("Column20").Value '    Vat
                    Else
                        Label24.Text = DataGridView1.Rows(0).Cells("Column9").Value
                    End If
                    ' The quantity cell becomes the current cell of the new row.
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column3")
                    ' In this branch, Column24 takes trem40 from the first read, data_row3.
                    DataGridView1.Rows(0).Cells("Column24").Value = data_row3("trem40")
                    ' Column27 is computed again through Val, from the quantity now in the row.
                    DataGridView1.Rows(0).Cells("Column27").Value = Val(DataGridView1.Rows(0).Cells("Column26").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value) 'اجمالي سعر التكلفة
                    DataGridView1.Rows(0).Selected = True
                Else
                    '------------
                    Dim qa14 As String
                    ' From here the grid already holds rows. A plain code first looks for an
                    ' existing row with the same code before a new row is made.
                    Dim qa4 As String
                    If flag_use_price = 0 Then
                        ' Rows 0 to cr11 are checked in order. The first row whose Column1 equals
                        ' m_cr gets its quantity raised instead of a new row being added. Barcodes
                        ' with an embedded value (flag_use_price = 1) skip this loop, so each such
                        ' scan gets its own row.
                        For i = 0 To cr11
                            ' A row whose code cannot be read ends the whole routine. The Finally
                            ' part still runs on every pass, so the row visited last is left
                            ' current and selected.
                            Try
                                qa4 = DataGridView1.Rows(i).Cells("Column1").Value
                            Catch ex As Exception
                                Exit Sub
                            Finally
                                DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells("Column3")
                                DataGridView1.Rows(i).Selected = True
                            End Try
                            If m_cr = qa4 Then
                                ' A quantity of 2 becomes 3. tut runs and TextBox1 is cleared here
                                ' because the Exit Sub skips the common ending, including the row
                                ' colouring and numbering.
                                DataGridView1.Rows(i).Cells("Column3").Value = DataGridView1.Rows(i).Cells("Column3").Value + 1
                                tut()
                                TextBox1.Text = ""
                                TextBox1.Select()
                                TextBox1.Focus()
                                Exit Sub
                            End If
                        Next
                    ElseIf flag_use_price = 1 Then
                    End If
                    '-----------
                    DataGridView1.Rows(cr11 + 1).Cells("Column1").Value = m_cr 'رقم المادة
                    ' The new item goes at cr11 + 1, right after the last row checked. Its cells
                    ' follow the same layout as row 0 above.
                    DataGridView1.Rows(cr11 + 1).Cells("Column2").Value = m_caa 'اسم المادة الايسر
                    DataGridView1.Rows(cr11 + 1).Cells("Column15").Value = m_cae 'اسم المادة الايمن
                    DataGridView1.Rows(cr11 + 1).Cells("Column13").Value = "" 'المستودع
                    DataGridView1.Rows(cr11 + 1).Cells("Column21").Value = "" 'الرقم التسلسلي
                    If flag_use_price = 0 Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1 'الكمية
                    ElseIf flag_use_price = 1 Then
                        If Val(bas574) = "0" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1 'الكمية
                        ElseIf Val(bas574) = "1" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = price_item 'الكمية
                        ElseIf Val(bas574) = "2" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1 'الكمية
                        End If
                    End If
                    '-------
                    Dim c_com As DataGridViewComboBoxCell
                    Dim p_com As DataGridViewComboBoxCell

                    c_com = DataGridView1.Rows(cr11 + 1).Cells("Column4")
                    p_com = DataGridView1.Rows(cr11 + 1).Cells("Column19")
                    ' The same second read as for row 0, giving data_row1 for the unit lists,
                    ' mchek and trem40.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @m_cr or mchek = 4 and mnumber = @m_cr or mchek = 5 and mnumber = @m_cr or mchek = 1 and trem10 = @m_cr or mchek = 4 and trem10 = @m_cr or mchek = 5 and trem10 = @m_cr or mchek = 1 and trem11 = @m_cr or mchek = 4 and trem11 = @m_cr or mchek = 5 and trem11 = @m_cr"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@m_cr", m_cr)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    Try
                        ' qa14 is the unit already in the new row's Column4, or m_cuna when that
                        ' cell is empty, which is normally the unit chosen from the matched code.
                        ' If reading the cell fails, qa14 is "".
                        qa14 = DataGridView1.Rows(cr11 + 1).Cells("Column4").Value
                        If qa14 = "" Then qa14 = m_cuna
                    Catch ex As Exception
                        qa14 = ""
                    End Try
                    c_com.Items.Clear()
                    p_com.Items.Clear()
                    ' The lists are filled only when this read returns exactly one row, and empty
                    ' second or third entries are left out.
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)

                        c_com.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then c_com.Items.Add(data_row1("unite2"))
                        If data_row1("unite3") <> "" Then c_com.Items.Add(data_row1("unite3"))

                        p_com.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then p_com.Items.Add(data_row1("trem28"))
                        If data_row1("trem29") <> "" Then p_com.Items.Add(data_row1("trem29"))

                        c_com.Dispose()
                        p_com.Dispose()
                        ' qa14 is compared with the unit names and their paired values. VB's And
                        ' binds tighter than Or, so each side of an Or needs both a match and a
                        ' non-empty column. A second or third unit is chosen only when its code
                        ' (trem10 or trem11) is set; otherwise the first unit is used. Example:
                        ' scanning the trem10 code gives m_cuna = unite2, so unite2 and trem28 are
                        ' selected.
                        If qa14 = data_row1("unite1") Or qa14 = data_row1("trem25") Then
                            c_com.Value = data_row1("unite1")
                            p_com.Value = data_row1("trem25")
                        ElseIf qa14 = data_row1("unite2") And data_row1("unite2") <> "" Or qa14 = data_row1("trem28") And data_row1("trem28") <> "" Then
                            If data_row1("trem10") <> "" Then
                                c_com.Value = data_row1("unite2")
                                p_com.Value = data_row1("trem28")
                            Else
                                c_com.Value = data_row1("unite1")
                                p_com.Value = data_row1("trem25")
                            End If
                        ElseIf qa14 = data_row1("unite3") And data_row1("unite3") <> "" Or qa14 = data_row1("trem29") And data_row1("trem29") <> "" Then
                            If data_row1("trem11") <> "" Then
                                c_com.Value = data_row1("unite3")
                                p_com.Value = data_row1("trem29")
                            Else
                                c_com.Value = data_row1("unite1")
                                p_com.Value = data_row1("trem25")
                            End If
                        Else
                            c_com.Value = data_row1("unite1")
                            p_com.Value = data_row1("trem25")
                        End If
                    End If
                    '-------
                    If flag_use_price = 0 Then
                        ' The price source follows the same rule as for row 0. A bas574 = 2
                        ' barcode sets d_price from price_item directly.
                        Get_price_un(DataGridView1.Rows(cr11 + 1).Cells("Column2").Value, "", bas160, DataGridView1.Rows(cr11 + 1).Cells("Column4").Value, DataGridView1.Rows(cr11 + 1).Cells("Column1").Value)

                    ElseIf flag_use_price = 1 Then
                        If Val(bas574) = "1" Then
                            Get_price_un(DataGridView1.Rows(cr11 + 1).Cells("Column2").Value, "", bas160, DataGridView1.Rows(cr11 + 1).Cells("Column4").Value, DataGridView1.Rows(cr11 + 1).Cells("Column1").Value)
                        ElseIf Val(bas574) = "2" Then
                            d_price = price_item
                        End If

                    Else
                        Get_price_un(DataGridView1.Rows(cr11 + 1).Cells("Column2").Value, "", bas160, DataGridView1.Rows(cr11 + 1).Cells("Column4").Value, DataGridView1.Rows(cr11 + 1).Cells("Column1").Value)
                    End If
                    ' Cost and sale price are stored before the tax branches, which go on reading
                    ' d_price.
                    DataGridView1.Rows(cr11 + 1).Cells("Column26").Value = cost 'سعر الشراء
                    DataGridView1.Rows(cr11 + 1).Cells("Column25").Value = d_price 'سعر البيع
                    DataGridView1.Rows(cr11 + 1).Cells("Column23").Value = Val(data_row3("trem62")) 'vat
                    'VAT
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' The rate is picked by invoice date, as for row 0. The inclusive branches
                    ' below pick it again from the same date and columns, so Pvat does not change.
                    If datese_vat <= bas719 Then
                        Pvat = Val(data_row3("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        Pvat = Val(data_row3("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        Pvat = Val(data_row3("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        Pvat = Val(data_row3("trem70"))
                    End If
                    ' Tax-exclusive path for the new row, with the same discount rules and
                    ' formulas as for row 0.
                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = d_price 'سعر المفرد شامل التخفيض
                        DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat 'vat
                        If bas161 = 1 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = d_price * data_row3("discount") / 100
                        ElseIf bas161 = 2 Then
                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                        End If
                        DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - Val(DataGridView1.Rows(cr11 + 1).Cells("Column8").Value) 'سعر المفرد بعد التخفيض
                        DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value) 'سعر اجمالي البيع
                        DataGridView1.Rows(cr11 + 1).Cells("Column17").Value = "" 'تكلفة بدون ضرايب
                    ElseIf bas191 = "1" Then 'vat بيع شامل
                        ' Inclusive path with no item discount: the net price is worked back from
                        ' d_price with the VAT divisor, and Column18 takes the difference.
                        If data_row3("discount") = "0" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = d_price * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value) ' اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = d_price 'سعر الوحدة شامل التخفيض

                            'vat
                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                            If datese_vat <= bas719 Then
                                Pvat = Val(data_row3("trem61"))
                            ElseIf datese_vat <= bas722 Then
                                Pvat = Val(data_row3("trem68"))
                            ElseIf datese_vat <= bas725 Then
                                Pvat = Val(data_row3("trem69"))
                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                                Pvat = Val(data_row3("trem70"))
                            End If
                            Dim P_Sa As Decimal
                            ' Divisor from the period rate, as in the row 0 calculation.
                            P_Sa = ret_per(Pvat, 1)
                            'لاستخراج التخفيض وسعر البيع بعد التخفية
                            Dim d_price_vat0 As Decimal
                            d_price_vat0 = d_price / P_Sa
                            d_price_vat0 = CDbl(d_price_vat0.ToString(countn))
                            DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = d_price_vat0 'سعر الاجمالي بعد التخفيض بدون ضرايب
                            DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat
                            DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = d_price - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                            DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                            If bas161 = 1 Then
                                If data_row3("discount") = "0" Then
                                    DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                                Else
                                    Dim per_dis As Decimal
                                    Dim d_price_D0 As Decimal
                                    per_dis = ret_per(data_row3("discount"), 2)
                                    ' The net price divided by the discount factor gives the
                                    ' pre-discount price, rounded to two decimals.
                                    d_price_D0 = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value / per_dis
                                    d_price_D0 = CDbl(d_price_D0.ToString("N2"))

                                    DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = d_price_D0
                                End If
                            ElseIf bas161 = 2 Then
                            ElseIf bas161 = 0 Then
                                If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                                DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value + DataGridView1.Rows(cr11 + 1).Cells("Column8").Value
                            End If
                            ' Column8 is brought into line with Column7 and Column9.
                            DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = CDbl(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)
                        Else
                            'حساب التخفيض
                            Dim per_dis As Decimal

                            ' Inclusive path with an item discount: d_po is the discounted
                            ' inclusive price that feeds Column20, Column22 and Column10.
                            per_dis = ret_per(data_row3("discount"), 2)
                            Dim d_po As Decimal
                            d_po = d_price * per_dis
                            d_po = CDbl(d_po)
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = d_po
                            DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column20").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(cr11 + 1).Cells("Column12").Value = d_price * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                            '------------
                            DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column20").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                            'vat
                            datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                            If datese_vat <= bas719 Then
                                Pvat = Val(data_row3("trem61"))
                            ElseIf datese_vat <= bas722 Then
                                Pvat = Val(data_row3("trem68"))
                            ElseIf datese_vat <= bas725 Then
                                Pvat = Val(data_row3("trem69"))

                            ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                                Pvat = Val(data_row3("trem70"))
                            End If
                            'وvattلاستخراج    التخفيض وسعر البيع بعد التخفيض
                            Dim P_Sa As Decimal
                            P_Sa = ret_per(Pvat, 1)
                            Dim d_price_vat0 As Decimal
                            ' The net price after discount comes from d_po and the VAT divisor,
                            ' rounded to two decimals.
                            d_price_vat0 = d_po / P_Sa
                            d_price_vat0 = CDbl(d_price_vat0.ToString("N2")) 'سعر الاجمالي بعد التخفيض بدون ضرايب

                            DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = d_price_vat0 'سعر الاجمالي بعد التخفيض بدون ضرايب

                            DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat
                            ' Tax per unit, then the pre-discount net price and the discount
                            ' amount, all derived from the rounded net price.
                            DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = d_po - Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) / per_dis
                            'اجمالي سعر المفرد شامل التخفيض
                            DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)
                        End If
                    End If
                    DataGridView1.Rows(cr11 + 1).Cells("Column17").Value = "" 'تكلفة بدون ضرايب
                    ' Column14 follows the same mchek rule as for row 0.
                    If data_row1("mchek") = "4" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = chk_tajmeee(data_row1("mnumber"))
                    ElseIf data_row1("mchek") = "5" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = chekkk(2, t1Temp, data_row3("mname"))
                    End If
                    ' Unlike row 0, Column24 here takes trem40 from data_row1, the second read.
                    DataGridView1.Rows(cr11 + 1).Cells("Column24").Value = data_row1("trem40")
                    ' Same language choice for Label23 as for row 0.
                    If close_lan = "1" Then
                        Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value
                    End If
                    ' Same choice of displayed price for Label24 as for row 0.
                    If bas653 = "1" Then
                        Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column20").Value '    Vat
                    Else
                        Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                    End If
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column3")
                    ' Column27 is recomputed from the final cost and quantity of the new row.
                    DataGridView1.Rows(cr11 + 1).Cells("Column27").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column26").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value) 'اجمالي سعر التكلفة
                    DataGridView1.Rows(cr11 + 1).Selected = True
                End If

            End If
            ' Common ending, reached after a row is written and also when several items matched.
            ' TextBox1 is cleared and focused for the next code, tut runs, and then the grid is
            ' recoloured and renumbered.
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
            tut()
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' Any error stops the routine and shows its message. TextBox1 keeps the code on this
            ' path.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4584")

        End Try
    End Sub
End Class
