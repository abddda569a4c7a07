' Builds a sales summary for a chosen period when ToolStripButton1 is clicked. It first loads up
' to twelve card slots (card, accc, amount) from drarador021. It then reads the matching bill2
' invoices into DataGridView2, splitting each price into cash, card and deferred columns and
' adding card parts to the slot amounts. The grid columns are totalled into labels. Finally
' DataGridView1 gets a cash row, one row per filled card slot and a deferred row. The order
' matters: the slots must be loaded before the invoice loop, and the labels must be set before the
' summary rows that read Label12 and Label17.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class Form240
    Inherits System.Windows.Forms.Form


#Region "StartProcess"

    ''' <summary>
    ''' Runs the whole report in one pass. Every early exit and every error still reaches the
    ''' Finally block, because the validation exit and all database work sit inside the Try.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' The wait cursor is set before any work. The Finally block restores it on every path,
            ' including the time-check exit below.
            Cursor = Cursors.WaitCursor
            ' The slot fields outlive a single click, so each run clears them first. Without this,
            ' a card removed from drarador021 would keep its name from the previous run and still
            ' get a summary row.
            card1 = ""
            accc1 = ""
            card2 = ""
            accc2 = ""
            card3 = ""
            accc3 = ""
            card4 = ""
            accc4 = ""
            card5 = ""
            accc5 = ""
            card6 = ""
            accc6 = ""
            card7 = ""
            accc7 = ""
            card8 = ""
            accc8 = ""
            card9 = ""
            accc9 = ""
            card10 = ""
            accc10 = ""
            card11 = ""
            accc11 = ""
            card12 = ""
            accc12 = ""
            ' Amounts are zeroed here as well as in the load loop. Slots with no drarador021 row
            ' are never reached by that loop, so they also start at zero.
            amount1 = 0
            amount2 = 0
            amount3 = 0
            amount4 = 0
            amount5 = 0
            amount6 = 0
            amount7 = 0
            amount8 = 0
            amount9 = 0
            amount10 = 0
            amount11 = 0
            amount12 = 0
            ' The dates are formatted as yyyy/MM/dd, so string equality at the time check means
            ' the same calendar day. The times use zero-padded 24-hour HH:mm, so plain string
            ' comparison orders them correctly: "09:30" < "10:00" and "23:15" > "08:00". These
            ' same strings are embedded in the bill2 queries.
            Dim adf As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim adu As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim adf1 As String = Format(DateTimePicker3.Value, "HH:mm")
            Dim adu1 As String = Format(DateTimePicker4.Value, "HH:mm")
            ' Times only matter when CheckBox8 is ticked. Within one day, an end time earlier than
            ' the start time stops the run with an information box whose text is right-aligned (64
            ' + 524288). Across different days, any pair of times is accepted.
            If CheckBox8.Checked = True Then
                If adf = adu Then
                    If adu1 < adf1 Then
                        MsgBox("الرجاء التحقق من الوقت , وقت البداية اعلى من وقت النهاية", 64 + 524288, "تنبيه")
                        Exit Sub
                    End If
                End If
            End If
            ' The taa09 ordering fixes which row fills which slot, and that order is kept in
            ' DataGridView1. Only the first twelve rows are used; rows past index 11 match no
            ' branch and are ignored. An empty table gives kk1 = -1, so the loop is skipped and
            ' the summary shows only the cash and deferred rows.
            strSQL1 = "select * from drarador021 order by taa09"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' Each row's taa03 becomes the slot's card name and its taa06 becomes the slot's accc
            ' value. Row i1 fills slot i1 + 1.
            For i1 As Integer = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i1)
                If i1 = 0 Then
                    card1 = data_row1.Item("taa03")
                    accc1 = data_row1.Item("taa06")
                    amount1 = 0
                ElseIf i1 = 1 Then
                    card2 = data_row1.Item("taa03")
                    accc2 = data_row1.Item("taa06")
                    amount2 = 0
                ElseIf i1 = 2 Then
                    card3 = data_row1.Item("taa03")
                    accc3 = data_row1.Item("taa06")
                    amount3 = 0
                ElseIf i1 = 3 Then
                    card4 = data_row1.Item("taa03")
                    accc4 = data_row1.Item("taa06")
                    amount4 = 0
                ElseIf i1 = 4 Then
                    card5 = data_row1.Item("taa03")
                    accc5 = data_row1.Item("taa06")
                    amount5 = 0
                ElseIf i1 = 5 Then
                    card6 = data_row1.Item("taa03")
                    accc6 = data_row1.Item("taa06")
                    amount6 = 0
                ElseIf i1 = 6 Then
                    card7 = data_row1.Item("taa03")
                    accc7 = data_row1.Item("taa06")
                    amount7 = 0
                ElseIf i1 = 7 Then
                    card8 = data_row1.Item("taa03")
                    accc8 = data_row1.Item("taa06")
                    amount8 = 0
                ElseIf i1 = 8 Then
                    card9 = data_row1.Item("taa03")
                    accc9 = data_row1.Item("taa06")
                    amount9 = 0
                ElseIf i1 = 9 Then
                    card10 = data_row1.Item("taa03")
                    accc10 = data_row1.Item("taa06")
                    amount10 = 0
                ElseIf i1 = 10 Then
                    card11 = data_row1.Item("taa03")
                    accc11 = data_row1.Item("taa06")
                    amount11 = 0
                ElseIf i1 = 11 Then
                    card12 = data_row1.Item("taa03")
                    accc12 = data_row1.Item("taa06")
                    amount12 = 0
                End If
            Next
            ' Both grids are emptied before refilling. DataGridView2 is filled by index from row
            ' 0, and DataGridView1's card rows depend on row index equalling the loop counter.
            DataGridView2.Rows.Clear()
            DataGridView1.Rows.Clear()
            ' Twelve query shapes cover every combination of three choices. The choices are: time
            ' window on or off, ComboBox2 ("عرض الكل" means no bill118 filter) and ComboBox3 ("عرض
            ' الكل" means no bill40 filter). Every shape keeps bill84 = "تطبيقات" and bill45 = '1'
            ' and orders by bnumber.
            If CheckBox8.Checked = True Then
                If ComboBox2.Text = "عرض الكل" Then
                    If ComboBox3.Text = "عرض الكل" Then
                        ' On a single day the window is one bdate, with bill4 between the two
                        ' times inclusive.
                        If adf = adu Then
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        Else
                            ' AND binds tighter than OR, so this WHERE is three alternatives.
                            ' Example from day D1 at 08:00 to day D3 at 14:00: D1 rows with bill4
                            ' >= '08:00', every row with bdate strictly between D1 and D3, and D3
                            ' rows with bill4 <= '14:00'. Each alternative repeats bill84 and
                            ' bill45, because a condition written only once would apply to one
                            ' alternative alone.
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill45 ='1' or  bill84='" & "تطبيقات" & "' and bdate >'" & adf & "' and bdate <'" & adu & "' and bill45 ='1' or bill84='" & "تطبيقات" & "' and bdate ='" & adu & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        End If
                    Else
                        If adf = adu Then
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        Else
                            ' Same three-part window as the unfiltered case. @bill40 is repeated
                            ' inside each alternative so the ComboBox3 filter covers all three
                            ' parts.
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill45 ='1' or  bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bdate >'" & adf & "' and bdate <'" & adu & "' and bill45 ='1' or bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bdate ='" & adu & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        End If
                    End If
                Else
                    If ComboBox3.Text = "عرض الكل" Then
                        If adf = adu Then
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill118 = @bill118 and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        Else
                            ' Same three-part window, with @bill118 repeated in each alternative
                            ' so the ComboBox2 filter covers all three parts.
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill118 = @bill118 and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill45 ='1' or  bill84='" & "تطبيقات" & "' and bill118 = @bill118 and bdate >'" & adf & "' and bdate <'" & adu & "' and bill45 ='1' or bill84='" & "تطبيقات" & "' and bill118 = @bill118 and bdate ='" & adu & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        End If
                    Else
                        If adf = adu Then
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bill118 = @bill118 and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        Else
                            ' Three-part window with both the bill40 and bill118 filters repeated
                            ' in each alternative.
                            strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bill118 = @bill118 and bdate ='" & adf & "' and bill4 >='" & adf1 & "' and bill45 ='1' or  bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bill118 = @bill118 and bdate >'" & adf & "' and bdate <'" & adu & "' and bill45 ='1' or bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bill118 = @bill118 and bdate ='" & adu & "' and bill4 <='" & adu1 & "' and bill45 ='1' order by bnumber"
                        End If
                    End If
                End If
            Else
                ' Without the time window, bdate is an inclusive day range and bill4 is ignored.
                If ComboBox2.Text = "عرض الكل" Then
                    If ComboBox3.Text = "عرض الكل" Then
                        strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bdate >='" & adf & "' and bdate <='" & adu & "' and bill45 ='1' order by bnumber"
                    Else
                        strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bdate >='" & adf & "' and bdate <='" & adu & "' and bill45 ='1' order by bnumber"
                    End If
                Else
                    If ComboBox3.Text = "عرض الكل" Then
                        strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill118 = @bill118 and bdate >='" & adf & "' and bdate <='" & adu & "' and bill45 ='1' order by bnumber"
                    Else
                        strSQL2 = "select * from bill2 where bill84='" & "تطبيقات" & "' and bill40 =@bill40 and bill118 = @bill118 and bdate >='" & adf & "' and bdate <='" & adu & "' and bill45 ='1' order by bnumber"
                    End If
                End If
            End If

            ' Both parameters are added whatever shape was chosen. Queries that do not mention
            ' @bill40 or @bill118 simply never refer to them. The combo texts are passed as
            ' values, not concatenated.
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@bill40", ComboBox3.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@bill118", ComboBox2.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' When nothing matches, no rows are added. The totals and labels then become zero and
            ' every card slot amount stays zero.
            If kk2 >= 0 Then
                ' All result rows are added at once. Each grid row p1 is then written from the
                ' result row with the same index.
                DataGridView2.Rows.Add(kk2 + 1)

                For p1 As Integer = 0 To kk2
                    With DataGridView2
                        .Rows(p1).Cells(0).Value = data_set2.Tables(0).Rows(p1).Item("bdate")
                        .Rows(p1).Cells(1).Value = data_set2.Tables(0).Rows(p1).Item("bill118")
                        .Rows(p1).Cells(2).Value = data_set2.Tables(0).Rows(p1).Item("bill4")
                        ' bill31 values "1" and "2" are labelled "نقطة بيع" in dark red, and an
                        ' empty bill31 is labelled "مبيعات" in black. Any other value leaves cell
                        ' 3 blank and the row's fore colour unchanged.
                        If data_set2.Tables(0).Rows(p1).Item("bill31") = "1" Or data_set2.Tables(0).Rows(p1).Item("bill31") = "2" Then
                            .Rows(p1).Cells(3).Value = "نقطة بيع"
                            Me.DataGridView2.Rows(p1).DefaultCellStyle.ForeColor = Color.DarkRed
                        ElseIf data_set2.Tables(0).Rows(p1).Item("bill31") = "" Then
                            .Rows(p1).Cells(3).Value = "مبيعات"
                            Me.DataGridView2.Rows(p1).DefaultCellStyle.ForeColor = Color.Black
                        End If
                        ' The invoice number goes through Val, so the cell holds a number rather
                        ' than the text from the table.
                        .Rows(p1).Cells(4).Value = Val(data_set2.Tables(0).Rows(p1).Item("bnumber"))
                        .Rows(p1).Cells(5).Value = data_set2.Tables(0).Rows(p1).Item("acount")
                        .Rows(p1).Cells(6).Value = data_set2.Tables(0).Rows(p1).Item("declaration")
                        .Rows(p1).Cells(7).Value = data_set2.Tables(0).Rows(p1).Item("bill1")
                        .Rows(p1).Cells(8).Value = data_set2.Tables(0).Rows(p1).Item("ppu5")
                        .Rows(p1).Cells(9).Value = CDbl(data_set2.Tables(0).Rows(p1).Item("bill123"))
                        .Rows(p1).Cells(10).Value = data_set2.Tables(0).Rows(p1).Item("amo5")
                        .Rows(p1).Cells(11).Value = CDbl(data_set2.Tables(0).Rows(p1).Item("price"))
                        ' The price is split by payway into cell 12 for cash, cell 13 for card, or
                        ' cell 14 for "آجل". A payway outside these three leaves all three cells
                        ' empty, so the row adds nothing to those column totals.
                        If data_set2.Tables(0).Rows(p1).Item("payway") = "نقدي" Then
                            .Rows(p1).Cells(12).Value = CDbl(data_set2.Tables(0).Rows(p1).Item("price"))
                        ElseIf data_set2.Tables(0).Rows(p1).Item("payway") = "بطاقة" Then
                            ' Card rows first get the sum of the three card-part amounts. When
                            ' bill78 is zero, that sum is replaced by the full price. Otherwise
                            ' bill78 goes to the cash cell and the card sum stays. Example: price
                            ' 100, bill69 60, bill70 0, bill74 0, bill78 40 gives cash 40 and card
                            ' 60. The same invoice with bill78 = 0 gives card 100.
                            .Rows(p1).Cells(13).Value = Val(data_set2.Tables(0).Rows(p1).Item("bill69")) + Val(data_set2.Tables(0).Rows(p1).Item("bill70")) + Val(data_set2.Tables(0).Rows(p1).Item("bill74"))
                            If Val(data_set2.Tables(0).Rows(p1).Item("bill78")) = 0 Then
                                .Rows(p1).Cells(13).Value = CDbl(data_set2.Tables(0).Rows(p1).Item("price"))
                            Else
                                .Rows(p1).Cells(12).Value = Val(data_set2.Tables(0).Rows(p1).Item("bill78"))
                            End If
                        ElseIf data_set2.Tables(0).Rows(p1).Item("payway") = "آجل" Then
                            .Rows(p1).Cells(14).Value = CDbl(data_set2.Tables(0).Rows(p1).Item("price"))
                        End If


                        ' The raw payway text is kept alongside the split columns.
                        .Rows(p1).Cells(15).Value = data_set2.Tables(0).Rows(p1).Item("payway")


                        If data_set2.Tables(0).Rows(p1).Item("payway") = "بطاقة" Then
                            ' An invoice carries up to three card parts, each a card name with an
                            ' amount: bill19 with bill69, bill71 with bill70, and bill75 with
                            ' bill74. A part is credited to the first configured card whose name
                            ' matches. A name repeated in drarador021 is therefore only ever totalled
                            ' under its earlier slot. The empty-name test stops blank parts from
                            ' matching unused slots, whose names are empty after the reset. Parts
                            ' with zero or negative amounts are skipped, and parts naming no
                            ' configured card count towards no account.
                            If data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card1 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount1 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card2 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount2 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card3 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount3 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card4 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount4 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card5 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount5 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card6 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount6 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card7 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount7 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card8 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount8 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card9 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount9 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card10 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount10 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card11 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount11 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill19") <> "" And data_set2.Tables(0).Rows(p1).Item("bill19") = card12 And data_set2.Tables(0).Rows(p1).Item("bill69") > 0 Then
                                amount12 += data_set2.Tables(0).Rows(p1).Item("bill69")
                            End If


                            ' Each card part is matched on its own. Two parts naming the same card
                            ' both add to that slot: bill19 and bill71 both equal to card2, with
                            ' 30 and 20, raise amount2 by 50.
                            If data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card1 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount1 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card2 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount2 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card3 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount3 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card4 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount4 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card5 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount5 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card6 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount6 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card7 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount7 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card8 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount8 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card9 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount9 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card10 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount10 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card11 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount11 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill71") <> "" And data_set2.Tables(0).Rows(p1).Item("bill71") = card12 And data_set2.Tables(0).Rows(p1).Item("bill70") > 0 Then
                                amount12 += data_set2.Tables(0).Rows(p1).Item("bill70")
                            End If

                            ' The third part follows the same first-match rule as the other two.
                            If data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card1 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount1 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card2 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount2 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card3 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount3 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card4 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount4 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card5 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount5 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card6 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount6 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card7 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount7 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card8 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount8 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card9 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount9 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card10 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount10 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card11 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount11 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            ElseIf data_set2.Tables(0).Rows(p1).Item("bill75") <> "" And data_set2.Tables(0).Rows(p1).Item("bill75") = card12 And data_set2.Tables(0).Rows(p1).Item("bill74") > 0 Then
                                amount12 += data_set2.Tables(0).Rows(p1).Item("bill74")
                            End If
                        End If

                        ' The remaining columns copy bill2 fields unchanged. Cell 22 repeats
                        ' bill31, which cell 3 already shows in label form.
                        .Rows(p1).Cells(16).Value = data_set2.Tables(0).Rows(p1).Item("bname")
                        .Rows(p1).Cells(17).Value = data_set2.Tables(0).Rows(p1).Item("agent")
                        .Rows(p1).Cells(18).Value = data_set2.Tables(0).Rows(p1).Item("opp_aco")
                        .Rows(p1).Cells(19).Value = data_set2.Tables(0).Rows(p1).Item("bill7")
                        .Rows(p1).Cells(20).Value = data_set2.Tables(0).Rows(p1).Item("bill40")
                        .Rows(p1).Cells(21).Value = data_set2.Tables(0).Rows(p1).Item("place")
                        .Rows(p1).Cells(22).Value = data_set2.Tables(0).Rows(p1).Item("bill31")

                    End With
                    ' Sppr is given the current index and the last index, and the progress bar
                    ' then takes ppr, so the call must come first. DoEvents lets the form repaint
                    ' and show the bar while the loop runs.
                    Module13.Sppr(p1, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next
            End If
            ' Totals are read back from the grid by column name, not from the query. They
            ' therefore reflect the split values just written. Val turns empty cells into 0.
            Dim net, tax, Total, net1, tax1, Total1, tax11 As Decimal
            Dim recd1 As Decimal = 0
            For j As Integer = 0 To DataGridView2.Rows.Count - 1
                recd1 += DataGridView2.Rows(j).Cells("Column6").Value
                net += Val(DataGridView2.Rows(j).Cells("Column15").Value)
                tax += Val(DataGridView2.Rows(j).Cells("Column16").Value)
                Total += Val(DataGridView2.Rows(j).Cells("Column17").Value)
                net1 += Val(DataGridView2.Rows(j).Cells("Column18").Value)
                tax1 += Val(DataGridView2.Rows(j).Cells("Column23").Value)
                Total1 += Val(DataGridView2.Rows(j).Cells("Column19").Value)
                tax11 += Val(DataGridView2.Rows(j).Cells("Column26").Value)
            Next
            ' Each total is formatted with countn and then converted back to a number. The label
            ' therefore shows the rounded value without padding; for instance, with a two-decimal
            ' format, 12.5 shows as 12.5, not 12.50.
            Label22.Text = CDbl(Format(net1, countn))
            Label24.Text = CDbl(Format(tax1, countn))
            Label26.Text = CDbl(Format(Total1, countn))
            Label6.Text = CDbl(Format(recd1, countn))
            Label12.Text = CDbl(Format(net, countn))
            Label14.Text = CDbl(Format(tax, countn))
            Label17.Text = CDbl(Format(Total, countn))
            Label9.Text = CDbl(Format(tax11, countn))
            ' Sorting happens after the totals, which do not depend on order. The colouring and
            ' numbering calls come after the sort, so they see rows in their sorted order.
            DataGridView2.Sort(Column8, System.ComponentModel.ListSortDirection.Ascending)
            coloring_rows_DataGridView(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)
            ' The card rows are filled by index. Row i2 exists only because each earlier pass
            ' added exactly one row. The first row is cash and is taken from Label12, so the
            ' labels above must be set before this loop. Empty card names are skipped, which
            ' relies on slots being filled in order from card1. The credit row goes after the
            ' last row added.
            For i2 As Integer = 0 To 13
                If i2 = 0 Then
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(i2).Cells("Column20").Value = "نقدي"
                    DataGridView1.Rows(i2).Cells("Column21").Value = ""
                    ' The cash row shows the Label12 text, which is the Column15 total, as text.
                    ' Card rows get their slot amounts as numbers instead.
                    DataGridView1.Rows(i2).Cells("Column22").Value = Label12.Text
                ElseIf i2 = 1 Then
                    If card1 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card1
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc1
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount1
                    End If
                ElseIf i2 = 2 Then
                    If card2 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card2
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc2
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount2
                    End If
                ElseIf i2 = 3 Then
                    If card3 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card3
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc3
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount3
                    End If
                ElseIf i2 = 4 Then
                    If card4 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card4
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc4
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount4
                    End If
                ElseIf i2 = 5 Then
                    If card5 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card5
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc5
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount5
                    End If
                ElseIf i2 = 6 Then
                    If card6 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card6
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc6
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount6
                    End If
                ElseIf i2 = 7 Then
                    If card7 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card7
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc7
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount7
                    End If
                ElseIf i2 = 8 Then
                    If card8 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card8
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc8
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount8
                    End If
                ElseIf i2 = 9 Then
                    If card9 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card9
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc9
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount9
                    End If
                ElseIf i2 = 10 Then
                    If card10 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card10
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc10
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount10
                    End If
                ElseIf i2 = 11 Then
                    If card11 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card11
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc11
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount11
                    End If
                ElseIf i2 = 12 Then
                    If card12 = "" Then
                        Continue For
                    Else
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i2).Cells("Column20").Value = card12
                        DataGridView1.Rows(i2).Cells("Column21").Value = accc12
                        DataGridView1.Rows(i2).Cells("Column22").Value = amount12
                    End If
                ElseIf i2 = 13 Then
                    ' Rows.Add returns the new row's index. This row is addressed by that index
                    ' rather than by i2, so it stays correct however many card slots were skipped.
                    Dim r13 As Integer = DataGridView1.Rows.Add()
                    DataGridView1.Rows(r13).Cells("Column20").Value = "آجل"
                    DataGridView1.Rows(r13).Cells("Column21").Value = ""
                    DataGridView1.Rows(r13).Cells("Column22").Value = Label17.Text
                End If
            Next
            ' The query text is cleared once the report is built.
            strSQL2 = ""
            coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' Any failure, such as a connection error or a value that cannot be converted, is
            ' shown to the user. Grids may be left partly filled. Exit Sub here still runs
            ' Finally.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5194")
            Exit Sub
        Finally
            ' The progress bar goes back to zero on every exit, so the next run starts from an
            ' empty bar.
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub

#End Region

End Class
