' Saves the sales invoice shown on the form. Each filled grid row becomes a bill2 line, an
' item-movement record and account entries. Every row record shares one history number (orderz,
' the highest history bar plus one) and the invoice number new_number. The first handled row also
' adds one history header. Rows whose item has mchek 4 add one movement record per component
' listed in drarador009. After the loop the bill2 lines get the invoice profit, and summary ledger
' and daily entries are written for discount, cost difference, VAT and the payment method. Any
' exception stops the save and shows a message.
Imports System.Data.SqlClient

Imports Microsoft.VisualBasic.Compatibility

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Convert
Imports System.Math


Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: the history number, then the invoice number, then the per-row
    ''' inserts, then the profit update, then the summary entries. Everything after the loop depends
    ''' on prof1 and total_cost from the loop. Most inputs are form controls and shared fields
    ''' (new_number, datese, KIND_*, bas*, card and bank settings), so these must be set before the
    ''' call. The Try around the whole body means a failure partway leaves the rows already
    ''' inserted; nothing in this method removes them.
    ''' </summary>
    Sub Saave()
        Try
            Dim daty As DataSet
            Dim strXX As String
            Dim st_kind_m, st_nm, st_details, st_date As String
            Dim cr, i, st_boyan As Integer
            Dim mchek As Integer
            Dim t_mmed As Decimal
            Dim dissc As Decimal
            Dim qm As Decimal
            Dim pther As String
            Dim q001, q002 As Decimal
            Dim t_name As String
            Dim t_kind As String
            Dim to4, qm4, qmb, qmf, total_f As Decimal
            Dim tp1, tp2 As String
            Dim totf, total_cost As Decimal
            Dim tp As Decimal
            Dim mmed, t_pther, sub1, sub2, qm001, qm002, qmp, t_msub1, t_msub2, all, allf As Decimal
            Dim unite1, unite2, unite3, t_unite1, t_unite2, t_unite3 As String
            Dim col1_text, col2_text As String


            daty = New DataSet


            ' total_cost grows only for mchek 5 rows. Later it is compared with tax_mo to size the
            ' balancing daily entry. It must start at zero for each save.
            total_cost = 0

            ' drawer runs before any read or write, and only when SwitchButton1 is off.
            If SwitchButton1.Value = False Then
                drawer()
            End If
            ' The next history number is the highest bar plus one. With no history rows orderz
            ' starts at 1. Every record written below carries this orderz, which ties them
            ' together.
            strXX = "select top 1 * from history order by bar DESC"
            Dim CD As New System.Data.SqlClient.SqlDataAdapter(strXX, CSUD)
            daty = New DataSet
            CD.Fill(daty)

            ' Because of "top 1", cr is either 0 (one row) or -1 (empty table), so the Else branch
            ' covers only the empty table.
            cr = daty.Tables(0).Rows.Count - 1
            If cr >= 0 Then
                orderz = daty.Tables(0).Rows(cr).Item("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            ' These header values are captured now and used only by the single Insert_record69
            ' history row written for the first handled grid row.
            st_kind_m = KIND_A
            namze = KIND_E
            kind_m = KIND_R
            st_boyan = new_number
            st_nm = ToolStripLabel3.Text.Trim
            st_details = datese
            st_date = new_date
            dis = 0

            ' An empty Label17 counts as zero discount. A non-numeric value makes CDec throw, and
            ' the outer Catch then aborts the whole save before any row is written.
            If Label17.Text = "" Then
                desc = 0

            Else
                desc = CDec(Label17.Text)

            End If

            '****************************************
            '   الحفظ بفاتورة واحدة
            '***************************************
            Get_number("bill2")
            ' Pads order67 to at least three digits: "7" becomes "007", "42" becomes "042", and
            ' "123" stays as it is. Val of a non-numeric string is 0, so such text also gets two
            ' leading zeros.
            If Val(order67) <= 9 Then
                order67 = "00" & order67
            ElseIf Val(order67) <= 99 Then
                order67 = "0" & order67
            End If

            ' TextBox4 shows the invoice number that every insert below uses through new_number or
            ' Modify_num(new_number).
            TextBox4.Text = new_number

            ' prof1 collects the profit of every handled row. It is written into each bill2 line
            ' and used again for the percentages after the loop.
            Dim prof1 As Decimal = 0

            ' cr11 is the last grid row index, so the loop is inclusive. raes is 1 only for index
            ' 0 and is passed into Insert_record170, which marks the first grid row's bill2 line.
            For i = 0 To cr11
                If i = 0 Then
                    raes = 1
                Else
                    raes = 0
                End If

                Try
                    ' A row is skipped (pio = 1) when Column2 is empty or when reading the cells
                    ' throws. A Nothing value in Column2 makes ToString throw, so blank rows are
                    ' caught here as well.
                    col1_text = DataGridView1.Rows(i).Cells("Column1").Value
                    col2_text = DataGridView1.Rows(i).Cells("Column2").Value.ToString

                    If col2_text = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try
                ' Skipped rows jump straight to the Up_date_mat call. They bypass every insert,
                ' and also the history header if the skipped row is index 0.
                If pio = 1 Then GoTo 55
                '**************************************
                '   عملية الحفظ
                '**************************************
                query3 = "select * from treetable1 where mnumber = @mnumber or  trem10 = @mnumber or trem11 = @mnumber"
                ' The item is found by its code in mnumber, trem10 or trem11, so any of the three
                ' codes in Column1 matches the same item.
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", If(col1_text, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' The item fields load only when exactly one item matches. With no match or
                ' several matches, mchek, pther, sub1, sub2, the units and tp1/tp2 keep the values
                ' from the previous grid row, because they are declared outside the loop.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    mchek = data_row3.Item("mchek")
                    pther = data_row3.Item("mcom")
                    sub1 = data_row3.Item("sub1")
                    sub2 = data_row3.Item("sub2")
                    unite1 = data_row3.Item("unite1")
                    unite2 = data_row3.Item("unite2")
                    unite3 = data_row3.Item("unite3")
                    tp1 = data_row3.Item("trem9")
                    tp2 = data_row3.Item("trem9")
                End If

                ' name2 and mmed are read once per row. mmed is the per-base-unit figure that the
                ' unit branches below scale up.
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                mmed = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)

                ' The row's unit in Column4 picks the factor: 1 for unite1, sub1 for unite2, sub2
                ' for unite3. Example with unite2, sub1 = 12, quantity 2, Column7 = 60, Column9 =
                ' 54 and mmed = 4: qm = 24, q002 = 5, qmf = 48, prof = (54 − 48) × 2 = 12, q001 =
                ' 6, per1 = 600 / 60 = 10. A unit matching none of the three leaves these values
                ' from the previous row.
                If DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then
                    qm = Val(DataGridView1.Rows(i).Cells("Column3").Value) * 1
                    q002 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    qmb = DataGridView1.Rows(i).Cells("Column9").Value
                    qmf = mmed * 1
                    gold_mmed1 = gold_mmed1 + qmf
                    prof = (qmb - qmf) * DataGridView1.Rows(i).Cells("Column3").Value
                    prof1 = prof1 + prof
                    q001 = qmb - qmf
                    ' per1 is 100 when mmed is zero and 0 when price and cost are equal. Otherwise
                    ' it is the margin as a percent of Column7, and it falls back to 0 when
                    ' Column7 is zero, which avoids a division by zero.
                    If mmed = 0 Then
                        per1 = 100
                    ElseIf q001 = 0 Then
                        per1 = 0
                    ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) <> 0 Then
                        per1 = (q001 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                    Else
                        per1 = 0
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then
                    ' Same calculation as the first unit, with sub1 as the factor. Quantity is
                    ' multiplied by it and the Column7 price is divided by it.
                    qm = Val(DataGridView1.Rows(i).Cells("Column3").Value) * sub1
                    q002 = DataGridView1.Rows(i).Cells("Column7").Value / sub1
                    qmb = DataGridView1.Rows(i).Cells("Column9").Value
                    qmf = mmed * sub1
                    gold_mmed1 = gold_mmed1 + qmf
                    prof = (qmb - qmf) * DataGridView1.Rows(i).Cells("Column3").Value
                    prof1 = prof1 + prof
                    q001 = qmb - qmf
                    If mmed = 0 Then
                        per1 = 100
                    ElseIf q001 = 0 Then
                        per1 = 0
                    ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) <> 0 Then
                        per1 = (q001 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                    Else
                        per1 = 0
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then
                    ' Same calculation again with sub2 as the factor. A zero sub2 would make the
                    ' division throw, which ends the whole save through the outer Catch.
                    qm = Val(DataGridView1.Rows(i).Cells("Column3").Value) * sub2
                    q002 = DataGridView1.Rows(i).Cells("Column7").Value / sub2
                    qmb = DataGridView1.Rows(i).Cells("Column9").Value
                    qmf = mmed * sub2
                    gold_mmed1 = gold_mmed1 + qmf
                    prof = (qmb - qmf) * DataGridView1.Rows(i).Cells("Column3").Value
                    prof1 = prof1 + prof
                    q001 = qmb - qmf
                    If mmed = 0 Then
                        per1 = 100
                    ElseIf q001 = 0 Then
                        per1 = 0
                    ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) <> 0 Then
                        per1 = (q001 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                    Else
                        per1 = 0
                    End If
                End If

                ' Formatting with counts4 and parsing back rounds each value to the decimal places
                ' set by that format string. per1 is rounded to two places with N2.
                q002 = CDbl(q002.ToString(counts4))

                prof = CDbl(prof.ToString(counts4))
                prof1 = CDbl(prof1.ToString(counts4))
                per1 = CDbl(per1.ToString("N2"))

                ' to4 is total4 reduced by this row's base-unit quantity. Example: total4 = 100
                ' and qm = 24 give to4 = 76.
                to4 = total4 - qm
                to4 = CDbl(to4.ToString(counts4))

                ' dis is the row's total price reduction and dissc the reduction per unit. With
                ' Column7 = 60, Column9 = 54 and quantity 2, dissc = 6 and dis = 12.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                dis = CDbl(dis.ToString(counts4))

                dissc = DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value
                dissc = CDbl(dissc.ToString(counts4))

                ' Both values are reset for every row before they are passed to Insert_record170.
                defaa = 0
                defaa1 = 0

                ' Each mchek branch writes one bill2 line through Insert_record170 and one
                ' movement record through Insert_record. A row whose mchek is not 1, 4 or 5 gets
                ' neither, but still reaches the history and Up_date_mat steps.
                If mchek = 1 Then

                    '**************************************
                    '    الحفظ العادي طبيعي
                    '**************************************

                    Insert_record170("bill2", Modify_num(new_number), "", pther, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, "", DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, _
                                   DataGridView1.Rows(i).Cells("Column16").Value, Label42.Text, Label17.Text, 0, dis, dissc, mchek, tp1, qm, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, _
                                   KIND_BA, KIND_A, Label13.Text.Trim, mmed4, "", "", TextBox2.Text.Trim, Bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, prof1, q002, mmed, 0, ToolStripComboBox6.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, tt_time, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 1, TextBox5.Text.Trim, Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", CStr(Val(TextBox22.Text.Trim)), CStr(Val(TextBox25.Text.Trim)), ar_card2, en_card2, TextBox24.Text.Trim, CStr(Val(TextBox27.Text.Trim)), ar_card3, en_card3, TextBox26.Text.Trim, CStr(Val(TextBox29.Text.Trim)), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, "", "1", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, "", "", bas579, CStr(Val(TextBox10.Text.Trim)), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", DataGridView1.Rows(i).Cells("Column12").Value, tot_af_d, tot_af_Vat, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column25").Value, "", DataGridView1.Rows(i).Cells("Column26").Value, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column27").Value, Val(Label60.Text), "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, Label60.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")




                    ' This movement record carries the base-unit quantity qm, the converted price
                    ' q002, the cost mmed, per1 and the grid unit. It is keyed by name2 and the
                    ' item code in Column1.
                    Insert_record(name2, new_number, "", pther, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, dissc, 0, 0, qm, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, Bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, q002, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, orderz, ToolStripComboBox5.Text, "", order67, 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)


                ElseIf mchek = 4 Then

                    '**************************************
                    '    الحفظ بالبسط المقام
                    '**************************************

                    Insert_record170("bill2", Modify_num(new_number), "", pther, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, "", DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, _
                                    DataGridView1.Rows(i).Cells("Column16").Value, Label42.Text, Label17.Text, 0, dis, dissc, mchek, tp1, qm, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, KIND_BA, KIND_A, Label13.Text.Trim, mmed4, "", "", TextBox2.Text.Trim, Bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, prof1, q002, mmed, 0, ToolStripComboBox6.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, tt_time, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card2, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 1, TextBox5.Text.Trim, Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", CStr(Val(TextBox22.Text.Trim)), CStr(Val(TextBox25.Text.Trim)), ar_card2, en_card2, TextBox24.Text.Trim, CStr(Val(TextBox27.Text.Trim)), ar_card3, en_card3, TextBox26.Text.Trim, CStr(Val(TextBox29.Text.Trim)), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, "", "1", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, "", "", bas579, CStr(Val(TextBox10.Text.Trim)), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", DataGridView1.Rows(i).Cells("Column12").Value, tot_af_d, tot_af_Vat, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column25").Value, "", DataGridView1.Rows(i).Cells("Column26").Value, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column27").Value, Val(Label60.Text), "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, Label60.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                    ' The parent record is written as for mchek 1. The component loop below then
                    ' adds one more movement record per component.
                    Insert_record(name2, new_number, "", pther, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, dissc, 0, 0, qm, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, Bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, q002, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, orderz, ToolStripComboBox5.Text, "", order67, 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                    ' Components are found by the parent's item code in taa03. The code is
                    ' concatenated with "" so a Nothing cell becomes an empty parameter value.
                    query3 = "select * from drarador009 where taa03 = @taa03"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' Each drarador009 row whose taa03 equals the item code is a component of this
                    ' composite item. If there are none, only the parent rows are written. q001 is
                    ' overwritten here with taa08, so the parent-level q001 is no longer available
                    ' after the first component.
                    For j As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(j)
                        ' taa05 is the component name used for its treetable1 lookup, taa06 is the
                        ' amount per parent unit, taa07 is the unit, and taa08 replaces q001.
                        t_name = data_row3.Item("taa05")
                        t_mmed = data_row3.Item("taa06")
                        t_kind = data_row3.Item("taa07")
                        q001 = data_row3.Item("taa08")

                        ' The component's unit factors come from treetable1 by name. They load
                        ' only when exactly one item has that name; otherwise the previous
                        ' component's factors stay in use.
                        strSQL14 = "select * from treetable1 where mname = @mname"
                        data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                        data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", If(t_name, ""))
                        data_set14 = New DataSet
                        data_adapter14.Fill(data_set14)
                        kk14 = data_set14.Tables(0).Rows.Count - 1
                        If kk14 = 0 Then
                            data_row14 = data_set14.Tables(0).Rows(kk14)
                            t_msub1 = data_row14.Item("sub1")
                            t_msub2 = data_row14.Item("sub2")
                            t_unite1 = data_row14.Item("unite1")
                            t_unite2 = data_row14.Item("unite2")
                            t_unite3 = data_row14.Item("unite3")
                        End If


                        ' t_pther is the figure for the component code in taa04 and feeds qmp and
                        ' tp.
                        t_pther = get_mmed(data_row3.Item("taa04"), datese, 2)

                        ' qmf is the component line value: taa08 × taa06 × parent quantity,
                        ' rounded with countn. Example: 3 × 0.5 × 2 = 3.
                        qmf = q001 * t_mmed * DataGridView1.Rows(i).Cells("Column3").Value

                        qmf = CDbl(Format(qmf, countn))



                        ' qm4 is the component amount in its own unit: taa06 × parent quantity.
                        ' qm001 applies the component's unit factor. Example with t_unite2, sub1 =
                        ' 12, taa06 = 0.5 and quantity 2: qm4 = 1, qm001 = 12, qm002 = 24. An
                        ' unmatched unit keeps the previous values.
                        If t_kind = t_unite1 Then

                            qm4 = t_mmed * DataGridView1.Rows(i).Cells("Column3").Value
                            qm001 = (t_mmed * DataGridView1.Rows(i).Cells("Column3").Value * 1)
                            qm002 = DataGridView1.Rows(i).Cells("Column3").Value * qm001
                            qmp = t_pther * 1
                            total_f = qm * qm001
                            totf = DataGridView1.Rows(i).Cells("Column14").Value * qm001
                        ElseIf t_kind = t_unite2 Then
                            qm4 = t_mmed * DataGridView1.Rows(i).Cells("Column3").Value
                            qm001 = (t_mmed * DataGridView1.Rows(i).Cells("Column3").Value * t_msub1)
                            qm002 = DataGridView1.Rows(i).Cells("Column3").Value * qm001
                            qmp = t_pther * t_msub1
                            total_f = qm * qm001
                            totf = DataGridView1.Rows(i).Cells("Column14").Value * qm001
                        ElseIf t_kind = t_unite3 Then
                            qm4 = t_mmed * DataGridView1.Rows(i).Cells("Column3").Value
                            qm001 = (t_mmed * DataGridView1.Rows(i).Cells("Column3").Value * t_msub2)
                            qm002 = DataGridView1.Rows(i).Cells("Column3").Value * qm001
                            qmp = t_pther * t_msub2
                            total_f = qm * qm001
                            totf = DataGridView1.Rows(i).Cells("Column14").Value * qm001
                        End If

                        ' Get_t is called with mode 2 here, while the parent uses mode 1. The
                        ' result replaces t_name for the insert below.
                        t_name = Get_t(t_name, 2)
                        tp = t_pther * qm002


                        ' The component record puts taa08 in both price positions, uses qm4 as the
                        ' quantity and t_kind as the unit, and passes qmf as the line value. It
                        ' also keeps the parent's code, invoice number and orderz, so it joins the
                        ' same invoice.
                        Insert_record(t_name, new_number, "", pther, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, q001, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, dissc, 0, 0, qm4, 0, q001, _
                                      ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, Bas161, qmf, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, qm4, t_kind, ToolStripLabel3.Text, 1, per1, 0, q002, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, orderz, ToolStripComboBox5.Text, "", order67, 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)


                    Next

                ElseIf mchek = 5 Then
                    '**************************************
                    '    الحفظ العادي طبيعي
                    '**************************************

                    Insert_record170("bill2", Modify_num(new_number), "", pther, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, "", DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, _
                                   DataGridView1.Rows(i).Cells("Column16").Value, Label42.Text, Label17.Text, 0, dis, dissc, mchek, tp1, qm, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, _
                                   KIND_BA, KIND_A, Label13.Text.Trim, mmed4, "", "", TextBox2.Text.Trim, Bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, prof1, q002, mmed, 0, ToolStripComboBox6.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, tt_time, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 1, TextBox5.Text.Trim, Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", CStr(Val(TextBox22.Text.Trim)), CStr(Val(TextBox25.Text.Trim)), ar_card2, en_card2, TextBox24.Text.Trim, CStr(Val(TextBox27.Text.Trim)), ar_card3, en_card3, TextBox26.Text, CStr(Val(TextBox29.Text.Trim)), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, "", "1", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, "", "", bas579, CStr(Val(TextBox10.Text.Trim)), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", DataGridView1.Rows(i).Cells("Column12").Value, tot_af_d, tot_af_Vat, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column25").Value, "", DataGridView1.Rows(i).Cells("Column26").Value, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column27").Value, Val(Label60.Text), "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, Label60.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")




                    ' This differs from the mchek 1 call only in passing qm in two adjacent
                    ' positions instead of qm followed by 0. The bill2 call also uses en_card1.
                    Insert_record(name2, new_number, "", pther, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, dissc, 0, 0, qm, qm, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, to4, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, Bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, q002, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, orderz, ToolStripComboBox5.Text, "", order67, 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)
                End If
BB3:
                ' Only index 0 writes the history header, so one invoice gets a single history row
                ' under orderz.
                If i = 0 Then


                Insert_record69("history", orderz, st_kind_m, st_boyan, st_nm, st_details, st_date, namze, kind_m, "", "")

                End If

                ' all is the line amount in the bas42 currency, and allf is the foreign amount,
                ' which is 0 when the invoice currency is bas42. Example: quantity 2, price 60,
                ' rate 3.75 give all = 450 and allf = 120.
                If bas42 = ComboBox3.Text Then
                    all = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    allf = 0
                Else
                    all = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox3.Text.Trim
                    allf = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                End If

                ' Rows with mchek 1 or 4 credit the line amount to m_count1. Rows with mchek 5 use
                ' their own account from trem9 instead.
                If mchek = 1 Or mchek = 4 Then
                    Insert_record1(m_count1, "0", all, name25, pther, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, allf, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                ElseIf mchek = 5 Then
                    ' tp1, taken from trem9, is passed through Modify_table three times before it
                    ' is used as the account. tp2 holds the raw trem9 value and goes to the daily
                    ' entry.
                    tp1 = Modify_table(tp1)
                    tp1 = Modify_table(tp1)
                    tp1 = Modify_table(tp1)

                    Insert_record1(tp1, "0", all, name25, pther, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, allf, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                    Insert_record9("daily", "0", all, tp2, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                    ' Only mchek 5 amounts add to total_cost. The balancing daily entry after the
                    ' loop subtracts them from tax_mo.
                    total_cost = total_cost + all
                End If


55:             Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                ' Up_date_mat, under label 55, runs for every row, skipped or not. DoEvents then
                ' lets the form repaint between rows.
                System.Windows.Forms.Application.DoEvents()
            Next

            Dim a1 As Decimal
            Dim a2 As Decimal
            Dim tax_mo As Decimal

            Dim a3 As Decimal

            ' Reloads this invoice's bill2 lines by number, the ToolStripComboBox1 value, orderz
            ' and bill31 = '1', so the final profit lands on every line of this save.
            strSQL19 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and orderz = @orderz and bill31='1'"
            data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(new_number), ""))
            data_adapter19.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@orderz", CStr(orderz))
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For l As Integer = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(l)
                ' The invoice profit percentage is prof1 × 100 / Label13, rounded to two places,
                ' and 0 when Label13 is zero or negative. Example: prof1 = 120 and Label13 = 1000
                ' give 12.
                If CDbl(Label13.Text) > 0 Then
                    pre_invoce = (prof1 * 100) / CDbl(Label13.Text)
                    pre_invoce = CDbl(pre_invoce.ToString("N2"))
                Else
                    pre_invoce = 0
                End If
                ' Every matched line gets the same whole-invoice values, the total prof1 and its
                ' percentage, matched by serial.
                Update_record9("bill2", "gprof", prof1, "perprof", pre_invoce, "serial", data_row19.Item("serial"))


            Next

            '*******************************************************************************************************************************************
            '*******************************************************************************************************************************************
            '****************************************************   ايراد غير مباشر   **************************************************************
            '*******************************************************************************************************************************************
            '*******************************************************************************************************************************************
            a1 = CDbl(Label13.Text) * CDbl(TextBox3.Text.Trim)
            ' Label13, Label17, Label42 and Label3 are converted with the TextBox3 rate. Example:
            ' a Label13 of 1000 at a rate of 3.75 gives a1 = 3750. A non-numeric label makes CDbl
            ' throw after all row inserts are already done.
            a2 = CDbl(Label17.Text) * CDbl(TextBox3.Text.Trim)

            a3 = CDbl(Label42.Text) * CDbl(TextBox3.Text.Trim)

            tax_mo = CDbl(Label3.Text) * CDbl(TextBox3.Text.Trim)

            ' The discount entries are written only when Label17 is non-zero. They debit a2 to
            ' m_count2 and to bas183 in the daily table.
            If Val(Label17.Text) <> "0" Then
                Insert_record1(m_count2, a2, "0", "", If(name29 & " ", ""), datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", a2, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                Insert_record9("daily", a2, "0", bas183, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
            End If


            ' When total_cost differs from tax_mo, the remainder goes to bas163. Example: tax_mo =
            ' 1000 and total_cost = 300 credit 700. With no mchek 5 rows the whole tax_mo is
            ' credited. A negative total_cost writes nothing.
            If total_cost <> tax_mo Then
                If total_cost > 0 Then
                    Insert_record9("daily", "0", (tax_mo - total_cost), bas163, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
                ElseIf total_cost = 0 Then
                    Insert_record9("daily", "0", tax_mo, bas163, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
                End If


            End If

            ' The VAT entries are written only when bas653 is "1". They credit a3 to Acc_VAT and
            ' lod_acc_vat.
            If bas653 = "1" Then
                Insert_record1(Acc_VAT, "0", a3, "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                Insert_record9("daily", "0", a3, lod_acc_vat, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
            End If

            ' For i2 with depk 0, a1 is debited to box_N and to the account in ToolStripComboBox6.
            ' With depk 2 nothing is posted here. Any other KIND_R other than i18 also posts
            ' nothing.
            If KIND_R = "i2" And depk = 0 Then
                Insert_record1(box_N, a1, "0", "", "", datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                Insert_record9("daily", a1, "0", ToolStripComboBox6.Text, "", datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" Then

                ' For i18 the four payment fields are converted with the same rate. Each non-zero
                ' amount is posted to its own account below, since a non-zero Double counts as
                ' True in these If tests.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox3.Text.Trim)


                ' The first card amount is debited to bank1_acc and card_acc1. The description
                ' embeds the authorization text from TextBox9. decl is set from cus_card1 here,
                ' whereas the second and third cards use cus_card2.
                If tqm22 Then
                    cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                    decl = cus_card1
                    Insert_record1(bank1_acc, tqm22, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox22.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox22.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    ' The commission rate per_bank1 applies to the amount, capped at Top_acc1 when
                    ' that cap is positive. Example: a rate of 0.02 and a cap of 5000 give 100 on
                    ' 8000 and 40 on 2000. A rate of zero or less gives no commission.
                    If per_bank1 > 0 Then
                        If Top_acc1 > 0 Then
                            If tqm22 >= Top_acc1 Then
                                per_ss = (Top_acc1 * per_bank1)
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = (tqm22 * per_bank1)
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = (tqm22 * per_bank1)
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If

                    ' The commission is taken from the converted amount, so it is already in local
                    ' currency.


                    If per_ss > 0 Then

                        ' The commission writes two ledger lines (crediting bank1_acc and debiting
                        ' bank1_Commission) and two daily lines (debit per_acc1, credit card_acc1)
                        ' for the same per_ss. This keeps both tables balanced.
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", cus_card2, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    End If
                End If

                ' The second card repeats the first card's logic with TextBox24 and TextBox25,
                ' bank2_acc, card_acc2, per_bank2 and Top_acc2.
                If tqm25 Then
                    cus_card1 = " رقم التفويض(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                    decl = cus_card2
                    Insert_record1(bank2_acc, tqm25, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    ' The commission cap works as for the first card. Example: a rate of 0.01 and
                    ' a cap of 3000 give 30 on 4000.
                    If per_bank2 > 0 Then
                        If Top_acc2 > 0 Then
                            If tqm25 >= Top_acc2 Then
                                per_ss = (Top_acc2 * per_bank2)
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = (tqm25 * per_bank2)
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = (tqm25 * per_bank2)
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If

                    If per_ss > 0 Then

                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", cus_card2, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    End If
                End If

                ' The third card repeats the pattern with TextBox26 and TextBox27, bank3_acc,
                ' card_acc3, per_bank3 and Top_acc3.
                If tqm27 Then
                    cus_card1 = " رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                    decl = cus_card2
                    Insert_record1(bank3_acc, tqm27, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    ' The commission is capped at Top_acc3 when that cap is positive, and is zero
                    ' when per_bank3 is not positive.
                    If per_bank3 > 0 Then
                        If Top_acc3 > 0 Then
                            If tqm27 >= Top_acc3 Then
                                per_ss = (Top_acc3 * per_bank3)
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = (tqm27 * per_bank3)
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = (tqm27 * per_bank3)
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If

                    If per_ss > 0 Then

                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", cus_card2, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    End If
                End If

                ' The fourth amount is debited to box_N, and the daily line goes to the account
                ' named in ComboBox18. It carries no commission. decl here is whatever the last
                ' card block set, or its earlier value if no card block ran.
                If tqm29 Then
                    cus_card1 = ComboBox18.Text
                    Insert_record1(box_N, tqm29, "0", Label40.Text, cus_card1, datese, new_number, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, new_number, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                End If


            End If
            ' The net profit subtracts the invoice discount from prof1. per is its percentage of
            ' Label13 rounded to two places. Example: prof1 = 120, Label17 = 20 and Label13 = 1000
            ' give net1 = 100 and per = 10.
            net1 = prof1 - Label17.Text

            If CDbl(Label13.Text) = 0 Then
                per = 0
            Else
                per = (net1 * 100) / CDbl(Label13.Text.Trim)
            End If
            per = CDbl(per.ToString("N2"))

            ' bill_num1 keeps the formatted invoice number after the save.
            bill_num1 = Modify_num(new_number)

        Catch ex As Exception
            ' Any failure, such as a bad number in a label or text box or a database error, shows
            ' the exception text and ends the save at that point.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3067")
        End Try
    End Sub


End Class
