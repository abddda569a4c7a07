' Copies the items ticked in the picker grid DataGridView2 into the entry grid DataGridView1, one
' picker row at a time, looking each item number up in treetable1. An item whose mchek is "4" can
' be expanded into part rows read from drarador009. Each part is then looked up again by name and
' priced from the bundle's own figures. Any other item becomes one line priced through Get_price
' and run through the discount scheme chosen in ToolStripComboBox3. The handler shares form-level
' fields with the rest of the class: mow_data1_row and halh decide where the next line goes,
' dooo_103 and dg_doo are set around grid writes, and d_price, Pvat, vat_k, cost and d_price_A
' hold price and tax values. The steps run in a fixed order: commit the last checkbox edit, add
' blank rows, fill them, then either close the picker and focus the grid or leave the picker open
' with mow_data1_row moved on.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every ticked picker row into DataGridView1. The first ticked item fills the row at
    ''' mow_data1_row, and each later one moves mow_data1_row down by one row first. A bundle item
    ''' is written as its part rows.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            ' The wait cursor covers the whole batch because every ticked row runs one or more
            ' database queries on the UI thread before control returns.
            Cursor = Cursors.WaitCursor
            ' ad is a local set back to 0 on each click, so a batch with nothing ticked is caught
            ' by the check after the loop even if earlier clicks ticked rows.
            Dim ad As Integer = 0
            ' A checkbox edit still in progress is not in the cell value until the edit ends, so
            ' the last tick would be missed without this.
            DataGridView2.EndEdit()
            ' Called only after EndEdit, so anything it reads from DataGridView2 already includes
            ' the tick that was still being edited.
            Lap_datagridveiw2()
            ' halh is text but is compared with the number 0 further down. Through implicit
            ' conversion the text "0" equals 0 and "1" does not. Resetting it on each click makes
            ' the first ticked item of this batch land on the current mow_data1_row instead of the
            ' row below it.
            halh = "0"
            ' dooo_103 is 2 only while the rows are added and is back to 1 before any row is
            ' filled.
            dooo_103 = 2
            ' Adds dr12 + 1 rows, one for each picker row index from 0 to dr12, so every ticked
            ' item has a row ready. Rows.Add with a count rejects a count below one, so dr12 must
            ' be 0 or more.
            DataGridView1.Rows.Add(dr12 + 1)
            dooo_103 = 1
            ' Both helpers get the grid after the blank rows exist, so the new rows are among the
            ' rows they see, and before any of those rows is filled.
            Coloring_rows_DataGridView(Me.DataGridView1)
            AutoNumberDataGridRows(Me.DataGridView1)
            ' Lets the grid repaint the new rows before the lookup loop keeps the UI thread busy.
            Application.DoEvents()
            ' The text "0" is converted to the Integer 0 for the loop start. The loop reads
            ' DataGridView2 rows 0 through dr12, so dr12 must not exceed the last picker row
            ' index. For example, dr12 = 4 visits five rows, and a value past the last row makes
            ' Rows(row) throw into the Catch.
            For row As Integer = "0" To dr12
                ' ff43 holds the item number read from Column54 of the current picker row. It
                ' feeds both the treetable1 lookup and, for a bundle, the drarador009 lookup.
                Dim ff43 As String
                ' ad records that at least one row was ticked. The check after the loop reads it.
                If DataGridView2.Rows(row).Cells(0).Value = True Then
                    ' ad is set on the tick alone, before the item number is checked. A ticked row
                    ' with an empty item number or an unmatched lookup therefore still counts, and
                    ' the warning after the loop does not appear.
                    ad = 1
                    ' DirectCast needs these four cells to be combo-box cells. A column of another
                    ' type raises InvalidCastException at this point, before the item number is
                    ' even read.
                    Dim comboC2 As DataGridViewComboBoxCell, comboC3 As DataGridViewComboBoxCell, comboC4 As DataGridViewComboBoxCell, comboC5 As DataGridViewComboBoxCell
                    ' halh is "0" until the first ticked item is processed, so only that item
                    ' writes to mow_data1_row without advancing it.
                    If halh = 0 Then

                        ' These casts run before the empty check, so mow_data1_row must be a valid
                        ' row index of DataGridView1 even for a ticked row that is then skipped.
                        comboC2 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        comboC3 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        comboC4 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)
                        comboC5 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)
                        ' In VB string comparison Nothing equals "", so a cell that was never set
                        ' is skipped the same way as one holding empty text.
                        ff43 = DataGridView2.Rows(row).Cells("Column54").Value
                        ' A ticked row with no item number is skipped. halh stays "0" in that
                        ' case, so the next ticked item still fills the same grid row.
                        If ff43 = "" Then Continue For
                        ' The item number goes in as a parameter rather than being joined into the
                        ' SQL text, so quotes or other characters in it cannot change the query.
                        strsql11 = "select * from treetable1 where mnumber = @mnumber "
                        ' A new adapter and DataSet are built for each ticked row, so rows from
                        ' the previous lookup never mix into this one. Fill opens the connection
                        ' when it starts closed and closes it again afterwards.
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        ' AddWithValue takes its SQL type from the .NET type of ff43, a String, so
                        ' the item number is sent as Unicode text.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", ff43)
                        data_set11 = New DataSet
                        ' Fill creates Tables(0) even when no row matches, so the Rows.Count read
                        ' next also works with zero matches and gives kk11 = -1.
                        data_adapter11.Fill(data_set11)
                        ' kk11 is the row count minus one, so kk11 = 0 means exactly one item
                        ' matched. With no match or several matches, the grid row is left
                        ' unfilled.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 = 0 Then
                            ' With kk11 = 0 this is the only matching row, Rows(0).
                            data_row11 = data_set11.Tables(0).Rows(kk11)

                            ' An item with mchek "4" is expanded into its parts from drarador009 only
                            ' when bas760 is "1". Otherwise it is written as a single line.
                            If data_row11("mchek") = "4" And bas760 = "1" Then
                                ' drarador009 is read by the bundle's item number in taa03. The
                                ' query has no ORDER BY, so the order of the parts, and so their
                                ' order in the grid, is whatever order the server returns.
                                query3 = "select * from drarador009 where taa03 = @taa03"

                                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", ff43)
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                ' With no part rows kk3 is -1. The loop below then does not run,
                                ' no rows are added and mow_data1_row is left unchanged, so the
                                ' row reserved for the bundle stays blank and the bundle's own
                                ' line is not written either.
                                kk3 = data_set3.Tables(0).Rows.Count - 1
                                Dim ka As String, pp1 As String
                                ' a1 and a4 are Decimal, so taa06 and taa08 must hold numbers. A
                                ' null or non-numeric value cannot convert, and the exception ends
                                ' the batch through the Catch.
                                Dim a1 As Decimal
                                Dim a3 As String
                                Dim a4 As Decimal
                                ' Each drarador009 row gives one part: taa05 is the part name looked
                                ' up below, taa06 its quantity, taa07 its unit and taa08 its
                                ' price.
                                For pp As Integer = "0" To kk3
                                    ' For example, with mow_data1_row at 4 and three parts, kk3 is
                                    ' 2. The parts go to rows 4, 5 and 6, two rows are added, and
                                    ' mow_data1_row ends at 6, so the next ticked item is written
                                    ' on row 7.
                                    data_row3 = data_set3.Tables(0).Rows(pp)

                                    ka = data_row3("taa04")
                                    pp1 = data_row3("taa05")
                                    a1 = data_row3("taa06")
                                    a3 = data_row3("taa07")
                                    a4 = data_row3("taa08")
                                    ' The first part overwrites the row reserved for the bundle.
                                    ' Later parts follow it one row at a time.
                                    If pp = 0 Then
                                        ' With pp = 0 this is simply mow_data1_row, the row kept
                                        ' for the bundle.
                                        mow_data1_row1 = mow_data1_row + pp
                                        ' Adds kk3 rows, so kk3 + 1 parts have kk3 + 1 rows. For
                                        ' example, 3 parts give kk3 = 2 and two extra rows.
                                        ' Rows.Add rejects a count below one, so a one-part bundle
                                        ' adds none.
                                        If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                    Else
                                        ' Rows.Add appends rows at the end of the grid, not below
                                        ' the bundle row. The parts therefore use the existing
                                        ' rows directly below it, and the kk3 rows added at pp = 0
                                        ' keep the grid large enough for the items still to come.
                                        mow_data1_row1 = mow_data1_row1 + 1
                                    End If

                                    ' Parts are matched by name in mname, not by number. A name
                                    ' shared by two stock items gives kk14 = 1 and leaves the
                                    ' part's row empty, just as a name with no match does.
                                    strsql14 = "select * from treetable1 where mname = @mname"

                                    data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                                    data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", pp1)
                                    data_set14 = New DataSet
                                    data_adapter14.Fill(data_set14)
                                    kk14 = data_set14.Tables(0).Rows.Count - 1
                                    ' A part is written only when its name matches exactly one
                                    ' stock item. Otherwise its row is skipped, but the row index
                                    ' has already moved on.
                                    If kk14 = 0 Then
                                        ' data_row14 is this part's stock record. Names, units and
                                        ' tax fields are taken from it, while the price and
                                        ' quantity come from the drarador009 row.
                                        data_row14 = data_set14.Tables(0).Rows(kk14)
                                        unt_us = "1"
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)
                                        ' The quantity comes from taa06 and replaces whatever
                                        ' Column3 held. The single-item path instead keeps the
                                        ' row's quantity and only raises a value of 1 or less to
                                        ' 1.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = a1
                                        ' Zero or negative values in these cells are replaced with
                                        ' defaults. Positive values already in the row are kept.
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value = "1"
                                        End If
                                        ' Column14 is the one cell here whose default is 0 rather
                                        ' than 1. A negative value is also reset to 0.
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value = "0"
                                        End If
                                        ' The test is <= 1, so a value below one, such as 0.5, is
                                        ' also raised to 1.
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value) <= 1 Then

                                            ' Column5 is written again further down as trem27
                                            ' times the quantity, so this default holds only until
                                            ' then.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = "1"
                                        End If

                                        ' Parts always start with a zero in Column8. The customer
                                        ' and label discounts apply only to single-item lines.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0
                                        ' New combo references are needed because comboC2 and
                                        ' comboC3 point at the bundle's row, while each part after
                                        ' the first sits on a later row.
                                        Dim comboC21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row1).Cells("Column4"), DataGridViewComboBoxCell)
                                        Dim comboC31 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row1).Cells("Column19"), DataGridViewComboBoxCell)
                                        comboC21.Items.Clear()
                                        comboC21.Items.Add(data_row14("unite1"))
                                        comboC21.Items.Add(data_row14("unite2"))
                                        comboC21.Items.Add(data_row14("unite3"))
                                        ' The unit shown is taa07 from the bundle definition, not
                                        ' unite1. It has to equal one of the three unit names just
                                        ' added for the combo cell to display it.
                                        comboC21.Value = a3
                                        comboC31.Items.Clear()
                                        comboC31.Items.Add(data_row14("trem25"))
                                        comboC31.Items.Add(data_row14("trem28"))
                                        comboC31.Items.Add(data_row14("trem29"))
                                        ' The second list always starts on trem25, whatever the
                                        ' bundle defines.
                                        comboC31.Value = data_row14("trem25")
                                        ' d_price_i1 starts as the bundle's part price. It keeps
                                        ' this value only when the VAT branch below does not
                                        ' replace it.
                                        d_price_i1 = a4

                                        ' Val reads the leading number in trem35. Text that does
                                        ' not start with a number gives 0.
                                        cost = Val(data_row14("trem35"))
                                        ' The "/" in this format is the culture's date separator.
                                        ' bas719, bas722 and bas725 must use the same form,
                                        ' because these tests compare text, not dates.
                                        datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                        ' The first cutoff that the invoice date does not pass
                                        ' picks the rate. The cutoffs must rise from bas719 to
                                        ' bas725 for each period to be reachable.
                                        If datese_vat <= bas719 Then
                                            ' Pvat is later read with .Length and compared with
                                            ' "0", so it holds the rate as text. A rate of 15 is
                                            ' stored as "15" and a rate of 0 as "0", which is what
                                            ' those tests see.
                                            Pvat = Val(data_row14("trem61"))
                                        ElseIf datese_vat <= bas722 Then

                                            Pvat = Val(data_row14("trem68"))

                                        ElseIf datese_vat <= bas725 Then

                                            Pvat = Val(data_row14("trem69"))
                                        ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                                            ' Any date after bas725 reaches this branch, so trem70
                                            ' is the rate for the last period.
                                            Pvat = Val(data_row14("trem70"))
                                        End If

                                        ' vat_k comes from trem62 and is only copied into Column55
                                        ' of the part row.
                                        vat_k = (Val(data_row14("trem62")))
                                        ' The part's price is taa08 from the bundle definition.
                                        ' Get_price is not called for parts, so the stock item's
                                        ' own price has no effect here.
                                        d_price = a4
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                        ' When bas653 and bas191 are both "1", Column7 gets the
                                        ' price with VAT removed. Otherwise it gets the price as
                                        ' stored.
                                        If (bas653 = "1") Then

                                            If bas191 = "1" Then
                                                ' The divisor is built from the rate's text: "5"
                                                ' gives 1.05 and "15" gives 1.15. A rate of three or
                                                ' more characters, such as 2.5, gives 1 plus the
                                                ' rate divided by 100.
                                                If Pvat = "0" Then
                                                    ' A rate of zero divides by 1 and leaves the price
                                                    ' as it is.
                                                    v1per1 = 1
                                                ElseIf Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    ' For example, a rate of 12.5 has four characters
                                                    ' and gives 1 + 12.5 / 100 = 1.125, so a price of
                                                    ' 112.5 becomes 100.
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If
                                                ' Example: a price of 115 with Pvat 15 divides by
                                                ' 1.15 to give 100. The result is then rounded with
                                                ' the format in countn.
                                                d_price_i1 = d_price / v1per1
                                                ' countn is used as the format string, so it sets
                                                ' how many decimals are kept. CDbl turns the
                                                ' formatted text back into a number before it is
                                                ' stored.
                                                d_price_i1 = CDbl(Format(d_price_i1, "" & countn & ""))
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1
                                                ' Column44 takes the VAT-inclusive price only when
                                                ' it is empty or "0", so a value already in the row
                                                ' is not overwritten.
                                                If DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0" Then

                                                    ' Column44 keeps the price as stored, VAT included,
                                                    ' beside the net price in Column7.
                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                End If
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                        End If

                                        ' d_price_A is not set anywhere in the part path, so each
                                        ' part row gets whatever value the field already held when
                                        ' the part was reached.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                        ' For these two sale types, the VAT column is forced to 0
                                        ' whatever the item's rate is.
                                        If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                        End If
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k

                                        ' Column10 is the price times the quantity in Column3. For
                                        ' a part, that quantity is taa06.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                        ' Column11 and Column18 take the current text of ComboBox2
                                        ' and ComboBox13, so every row written in this batch gets
                                        ' the same two values from the form.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                        unit_2 = (Val(data_row14("trem27")))
                                        ' For example, trem27 = 12 and a quantity of 3 write 36. A
                                        ' trem27 of zero, or text that Val reads as 0, writes 0.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                        ' Column24 is the price per smaller unit. For example, a
                                        ' price of 24 with trem27 = 12 gives 2. A trem27 of zero
                                        ' leaves the full price, and a zero price writes "0".
                                        If d_price <> 0 Then
                                            ' A number used as a condition is true whenever it is
                                            ' non-zero, negative included, so a negative trem27
                                            ' still divides.
                                            If unit_2 Then
                                                pr_un1 = d_price / unit_2
                                            Else
                                                pr_un1 = d_price
                                            End If

                                            ' Rounded with the same countn format as the net
                                            ' price. With a format of "0.00", for example, 100 /
                                            ' 12 is stored as 8.33.
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, "" & countn & ""))
                                        Else

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                        End If
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")
                                    End If
                                Next
                                ' The next item goes after the last part row.
                                If kk3 >= 0 Then mow_data1_row = mow_data1_row1
                            Else
                                ' From here, a single-item line is written at mow_data1_row. This
                                ' path also covers an mchek "4" item when bas760 is not "1".
                                unt_us = "1"
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                ' This row is mow_data1_row itself, the same row comboC2 and
                                ' comboC3 were taken from before the lookup.
                                DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")

                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)
                                ' A quantity of 1 or less, including an empty cell, becomes 1.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                                End If

                                ' Val of an empty or unset cell gives 0, so these tests also fill
                                ' cells that were never written.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column61").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column61").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                                End If
                                ' As in the part path, Column5 is rewritten below from trem27 and
                                ' the quantity, so this default does not last.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                                End If

                                ' coos2, when non-zero, overrides everything else. Otherwise
                                ' Label82 is used if it is above 0 and at most 100, and failing
                                ' that the item's own discount field.
                                If coos2 = 0 Then
                                    ' For example, Label82 showing "5" puts 5 in Column8, while
                                    ' "150" or "0" falls through to the item's discount field. The
                                    ' label text is trimmed before Val reads it.
                                    If Val(Label82.Text.Trim()) > 0 And Val(Label82.Text.Trim()) <= 100 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim())
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                    End If
                                Else
                                    ' coos2 is written as it stands, without the 0 to 100 range
                                    ' test that Label82 gets.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                                End If
                                ' The unit list is rebuilt from the item's three unit fields, and
                                ' unite1 is selected.
                                comboC2.Items.Clear()
                                comboC2.Items.Add(data_row11("unite1"))
                                comboC2.Items.Add(data_row11("unite2"))
                                comboC2.Items.Add(data_row11("unite3"))
                                comboC2.Value = data_row11("unite1")
                                comboC3.Items.Clear()
                                comboC3.Items.Add(data_row11("trem25"))
                                comboC3.Items.Add(data_row11("trem28"))
                                comboC3.Items.Add(data_row11("trem29"))
                                comboC3.Value = data_row11("trem25")
                                ' Nothing in this branch assigns d_price, Pvat, vat_k, cost or
                                ' d_price_A. The lines below read them as they stand after this
                                ' call, so the call must come before them.
                                Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                If (bas653 = "1") Then

                                    If bas191 = "1" Then
                                        If Pvat = "0" Then
                                            v1per1 = 1
                                        ElseIf Pvat.Length = 1 Then
                                            v1per1 = "1.0" & Pvat
                                        ElseIf Pvat.Length = 2 Then
                                            v1per1 = "1." & Pvat
                                        Else
                                            v1per1 = 1 + Val(Pvat) / 100
                                        End If
                                        d_price_i1 = d_price / v1per1
                                        ' The same countn rounding as in the part path. For
                                        ' example, a gross price of 10 at a rate of 15 gives
                                        ' 8.6956..., kept with as many decimals as countn allows.
                                        d_price_i1 = CDbl(Format(d_price_i1, "" & countn & ""))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                        If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then

                                            DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                End If
                                ' Column9 is the sum of Column7 and Column8. It must be set before
                                ' the discount block, which reads it.
                                DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))
                                DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A
                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                                ' Column10 uses d_price, not Column7, so it stays gross of VAT
                                ' when Column7 is net. For example, with a rate of 15, d_price =
                                ' 115 and a quantity of 2 give 230 while Column7 shows 100.
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                unit_2 = (Val(data_row11("trem27")))
                                ' Column5 becomes trem27 times the quantity. With trem27 = 6 and a
                                ' quantity of 2 it is 12, replacing the default set above.
                                DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value

                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)
                                If d_price <> 0 Then
                                    If unit_2 Then
                                        pr_un1 = d_price / unit_2
                                    Else
                                        pr_un1 = d_price
                                    End If

                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, "" & countn & ""))
                                Else

                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                                End If
                                ' unt_us was set to "1" above, so with bas28 = 0 this writes "1".
                                ' The sub1 and sub2 branches are not reached from this method.
                                If bas28 = 0 Then

                                    ' unt_us is text compared with numbers, so "1" matches 1.
                                    If unt_us = 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                    ElseIf unt_us = 2 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub1")
                                    ElseIf unt_us = 3 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub2")
                                    End If
                                Else

                                    ' When bas28 is non-zero, the row takes the item's trem27
                                    ' instead of the fixed "1".
                                    DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                End If


                                ' These locals are declared inside the loop body without initial
                                ' values. VB keeps such a local's value from one pass to the next,
                                ' and a Decimal starts at 0.
                                Dim discount11 As Decimal, cost11 As Decimal, discount As Decimal

                                ' Multiplying by 1 gives cost as a Decimal. For a single item,
                                ' cost is whatever the field holds after Get_price.
                                cost11 = cost * 1
                                ' A discount scheme is applied only when ToolStripComboBox3 has
                                ' text.
                                If ToolStripComboBox3.Text.Trim() <> "" Then
                                    ' With per_kind1 0 or 1, the unit discount is a percentage.
                                    ' per_kind 1 or 3 takes it on Column9, and per_kind 2 or 0
                                    ' takes it on the margin, Column9 minus cost. For example,
                                    ' with Column9 = 200, cost = 150 and per_amou = 10, the
                                    ' discount is 20 on the total or 5 on the margin.
                                    If per_kind1 = 0 Or per_kind1 = 1 Then
                                        If per_kind = 1 Or per_kind = 3 Then
                                            Dim Total As Decimal = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))

                                            discount11 = (Total * per_amou) / 100
                                            ' ToString("N3") rounds to three decimals and adds
                                            ' group separators. CDbl reads the text back under the
                                            ' current culture, so 1234.5678 becomes 1234.568.
                                            discount11 = CDbl(discount11.ToString("N" & 3))
                                        ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                            discount11 = CDec(Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost11)
                                            discount11 = (discount11 * per_amou) / 100
                                            discount11 = CDbl(discount11.ToString("N" & 3))
                                        End If
                                    ElseIf per_kind1 = 2 Then

                                        ' per_kind1 2 uses the item's fixed amount in trem91 as
                                        ' the unit discount.
                                        discount11 = CDec(Val(data_row11("trem91")))

                                        discount11 = CDbl(discount11.ToString("N" & 3))
                                    ElseIf per_kind1 = 3 Then
                                        ' per_kind1 3 uses trem91 when it is non-zero and falls
                                        ' back to the percentage rules otherwise.
                                        If Val(data_row11("trem91")) = 0 Then
                                            If per_kind = 1 Or per_kind = 3 Then
                                                Dim Total As Decimal = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))

                                                discount11 = (Total * per_amou) / 100
                                                discount11 = CDbl(discount11.ToString("N" & 3))
                                                discount = discount11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                            ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                                discount11 = CDec(Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost11)
                                                discount11 = (discount11 * per_amou) / 100
                                                discount11 = CDbl(discount11.ToString("N" & 3))
                                            End If
                                        Else
                                            discount11 = CDec(Val(data_row11("trem91")))

                                            discount11 = CDbl(discount11.ToString("N" & 3))

                                        End If
                                    End If
                                    ' The line discount is the unit discount times the quantity in
                                    ' Column3. For example, 2.5 on 4 units gives 10.
                                    discount = discount11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    ' dg_doo is set to 2 ahead of every cell write in this block.
                                    ' A write added here should follow the same pattern.
                                    dg_doo = 2
                                    ' In the order written, Columns 62, 68, 69, 63, 64, 65, 66 and
                                    ' 67 receive per_kind, per_kind1, trem91, the unit discount,
                                    ' the line discount, per_amou, the unit cost and the line
                                    ' cost. The row thus keeps the scheme's inputs next to its
                                    ' results.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = discount11
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = discount
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost11
                                    dg_doo = 2
                                    ' Column66 holds the unit cost and Column67 holds the cost
                                    ' times the quantity in Column3.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                Else

                                    ' With no scheme chosen, discount11 is not recomputed in this
                                    ' branch. The same columns are still written.
                                    discount = discount11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = discount11
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = discount
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost11
                                    dg_doo = 2
                                    ' The cost columns are still filled when no scheme applies, so
                                    ' Column66 and Column67 hold cost figures on every single-item
                                    ' line.
                                    DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                End If

                            End If
                        End If
                        ' halh is set after the first non-empty item number, whether or not the
                        ' lookup matched, so every later item moves to a new row.
                        halh = "1"

                    Else

                        ' Advancing before the empty check means a ticked row with no item number
                        ' leaves this grid row blank.
                        mow_data1_row = mow_data1_row + 1
                        ' Each later ticked item first moves down one row. The rows added at the
                        ' start, plus the kk3 rows added for each bundle, must cover every such
                        ' step, because running past the last row makes these casts throw.
                        comboC2 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        comboC3 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        comboC4 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)
                        comboC5 = DirectCast(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)
                        ff43 = DataGridView2.Rows(row).Cells("Column54").Value
                        If ff43 = "" Then Continue For
                        strsql11 = "select * from treetable1 where mnumber = @mnumber "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", ff43)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' Same single-match rule as the first item. With no match or several
                        ' matches, the row just moved to is left blank, and the next item still
                        ' moves one row further.
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)

                            ' Bundle expansion as in the first-item path.
                            If data_row11("mchek") = "4" And bas760 = "1" Then
                                query3 = "select * from drarador009 where taa03 = @taa03"

                                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", ff43)
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                kk3 = data_set3.Tables(0).Rows.Count - 1
                                Dim ka As String, pp1 As String
                                Dim a1 As Decimal
                                Dim a3 As String
                                Dim a4 As Decimal
                                ' For example, if the previous line ended on row 6, this bundle
                                ' starts on row 7. Two parts (kk3 = 1) fill rows 7 and 8, one row
                                ' is added, and the next item moves to row 9.
                                For pp As Integer = "0" To kk3
                                    data_row3 = data_set3.Tables(0).Rows(pp)
                                    ka = data_row3("taa04")
                                    pp1 = data_row3("taa05")
                                    a1 = data_row3("taa06")
                                    a3 = data_row3("taa07")
                                    a4 = data_row3("taa08")
                                    If pp = 0 Then
                                        ' Parts here start at mow_data1_row, the row reserved for
                                        ' this bundle, and kk3 rows are added once per bundle.
                                        mow_data1_row1 = mow_data1_row + pp
                                        If kk3 > 0 Then DataGridView1.Rows.Add(kk3)
                                    Else
                                        mow_data1_row1 = mow_data1_row1 + 1
                                    End If

                                    strsql14 = "select * from treetable1 where mname = @mname"

                                    data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                                    data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", pp1)
                                    data_set14 = New DataSet
                                    data_adapter14.Fill(data_set14)
                                    kk14 = data_set14.Tables(0).Rows.Count - 1
                                    If kk14 = 0 Then
                                        data_row14 = data_set14.Tables(0).Rows(kk14)
                                        unt_us = "1"
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column1").Value = data_row14("mnumber")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column2").Value = data_row14("mname")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column15").Value = data_row14("trem1")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column25").Value = data_row14("trem33")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)
                                        ' The part quantity again comes from taa06, replacing
                                        ' whatever the row held.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value = a1
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column22").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column23").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column61").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column57").Value = "1"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value) <= 0 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column14").Value = "0"
                                        End If
                                        If Val(DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value) <= 1 Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = "1"
                                        End If

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column8").Value = 0
                                        Dim comboC21 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row1).Cells("Column4"), DataGridViewComboBoxCell)
                                        Dim comboC31 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(mow_data1_row1).Cells("Column19"), DataGridViewComboBoxCell)
                                        comboC21.Items.Clear()
                                        comboC21.Items.Add(data_row14("unite1"))
                                        comboC21.Items.Add(data_row14("unite2"))
                                        comboC21.Items.Add(data_row14("unite3"))
                                        comboC21.Value = a3
                                        comboC31.Items.Clear()
                                        comboC31.Items.Add(data_row14("trem25"))
                                        comboC31.Items.Add(data_row14("trem28"))
                                        comboC31.Items.Add(data_row14("trem29"))
                                        comboC31.Value = data_row14("trem25")
                                        d_price_i1 = a4

                                        cost = Val(data_row14("trem35"))
                                        datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                                        ' The date cutoffs are compared as text in this path too,
                                        ' using the same yyyy/MM/dd form.
                                        If datese_vat <= bas719 Then
                                            Pvat = Val(data_row14("trem61"))
                                        ElseIf datese_vat <= bas722 Then

                                            Pvat = Val(data_row14("trem68"))

                                        ElseIf datese_vat <= bas725 Then

                                            Pvat = Val(data_row14("trem69"))
                                        ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                                            Pvat = Val(data_row14("trem70"))
                                        End If

                                        vat_k = (Val(data_row14("trem62")))
                                        ' The price comes from taa08, as for the parts of the
                                        ' first ticked bundle.
                                        d_price = a4
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                        If (bas653 = "1") Then

                                            If bas191 = "1" Then
                                                If Pvat = "0" Then
                                                    v1per1 = 1
                                                ElseIf Pvat.Length = 1 Then
                                                    v1per1 = "1.0" & Pvat
                                                ElseIf Pvat.Length = 2 Then
                                                    v1per1 = "1." & Pvat
                                                Else
                                                    v1per1 = 1 + Val(Pvat) / 100
                                                End If
                                                d_price_i1 = d_price / v1per1
                                                d_price_i1 = CDbl(Format(d_price_i1, "" & countn & ""))
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price_i1
                                                If DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = "0" Then

                                                    DataGridView1.Rows(mow_data1_row1).Cells("Column44").Value = d_price
                                                End If
                                            Else
                                                DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                            End If
                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column7").Value = d_price
                                        End If

                                        ' d_price_A is not set in this path either, so the part
                                        ' row gets whatever value the field already holds.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column60").Value = d_price_A
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                        If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = 0
                                        Else
                                            DataGridView1.Rows(mow_data1_row1).Cells("Column29").Value = Pvat
                                        End If
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column55").Value = vat_k

                                        ' Column10 is the gross part price times the taa06
                                        ' quantity. For example, 20 times 3 gives 60.
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column11").Value = ComboBox2.Text
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column18").Value = ComboBox13.Text
                                        unit_2 = (Val(data_row14("trem27")))
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row1).Cells("Column3").Value

                                        DataGridView1.Rows(mow_data1_row1).Cells("Column6").Value = data_row14("trem8")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column20").Value = data_row14("trem26")
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column26").Value = Location_i(data_row14("mnumber"), ComboBox2.Text)

                                        If d_price <> 0 Then
                                            If unit_2 Then
                                                pr_un1 = d_price / unit_2
                                            Else
                                                pr_un1 = d_price
                                            End If

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = CDbl(Format(pr_un1, "" & countn & ""))
                                        Else

                                            DataGridView1.Rows(mow_data1_row1).Cells("Column24").Value = "0"
                                        End If
                                        DataGridView1.Rows(mow_data1_row1).Cells("Column27").Value = data_row14("trem40")
                                    End If
                                Next
                                ' The next item goes after the last part row.
                                If kk3 >= 0 Then mow_data1_row = mow_data1_row1
                            Else
                                ' A single-item line written at the advanced mow_data1_row. The
                                ' steps match the first-item path, apart from unt_us and where
                                ' Column25 is written.
                                DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")

                                ' The quantity rule matches the first item: 0.5, 1 or an empty
                                ' cell all become 1, while 3 stays 3.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column61").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column61").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                                End If

                                ' For example, coos2 = 7 wins over Label82 showing 5. With coos2 =
                                ' 0, that label value of 5 is used, and only a label outside 0 to
                                ' 100 falls back to the item's discount.
                                If coos2 = 0 Then
                                    If Val(Label82.Text.Trim()) > 0 And Val(Label82.Text.Trim()) <= 100 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(Label82.Text.Trim())
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = data_row11("discount")
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                                End If
                                comboC2.Items.Clear()
                                comboC2.Items.Add(data_row11("unite1"))
                                comboC2.Items.Add(data_row11("unite2"))
                                comboC2.Items.Add(data_row11("unite3"))
                                comboC2.Value = data_row11("unite1")
                                comboC3.Items.Clear()
                                comboC3.Items.Add(data_row11("trem25"))
                                comboC3.Items.Add(data_row11("trem28"))
                                comboC3.Items.Add(data_row11("trem29"))
                                comboC3.Value = data_row11("trem25")
                                ' As in the first-item path, the price, VAT and cost values read
                                ' below come from the shared fields as they stand after this call.
                                Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                If (bas653 = "1") Then

                                    If bas191 = "1" Then
                                        If Pvat = "0" Then
                                            v1per1 = 1
                                        ElseIf Pvat.Length = 1 Then
                                            v1per1 = "1.0" & Pvat
                                        ElseIf Pvat.Length = 2 Then
                                            v1per1 = "1." & Pvat
                                        Else
                                            v1per1 = 1 + Val(Pvat) / 100
                                        End If
                                        d_price_i1 = d_price / v1per1
                                        d_price_i1 = CDbl(Format(d_price_i1, "" & countn & ""))
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                        If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then

                                            DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                        End If
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                End If
                                ' Must come before the discount block, which reads Column9.
                                DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value)) + Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value))
                                DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A

                                ' For the two sale types named in these strings, Column29 is 0
                                ' even when Pvat is 15. Any other ComboBox21 text writes Pvat.
                                If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then

                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                                ' Column10 again uses the gross d_price times the Column3
                                ' quantity, not the net Column7.
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text
                                unit_2 = (Val(data_row11("trem27")))
                                DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value

                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                                DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                                DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)
                                If d_price <> 0 Then
                                    If unit_2 Then
                                        pr_un1 = d_price / unit_2
                                    Else
                                        pr_un1 = d_price
                                    End If

                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(pr_un1, "" & countn & ""))
                                Else

                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                                End If

                                ' Column28 takes "1" when bas28 is 0, as in the first-item path, and
                                ' trem27 otherwise.
                                If bas28 = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                                End If

                                ' This is a separate set of locals from the first-item path, so no
                                ' value from that path is carried into this one.
                                Dim discount11 As Decimal, cost11 As Decimal, discount As Decimal

                                cost11 = cost * 1
                                ' The scheme rules are the same as in the first-item path, and
                                ' only the row they write to differs.
                                If ToolStripComboBox3.Text.Trim() <> "" Then
                                    If per_kind1 = 0 Or per_kind1 = 1 Then
                                        If per_kind = 1 Or per_kind = 3 Then
                                            Dim Total As Decimal = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))

                                            discount11 = (Total * per_amou) / 100
                                            discount11 = CDbl(discount11.ToString("N" & 3))
                                        ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                            discount11 = CDec(Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost11)
                                            discount11 = (discount11 * per_amou) / 100
                                            discount11 = CDbl(discount11.ToString("N" & 3))
                                        End If
                                    ElseIf per_kind1 = 2 Then

                                        discount11 = CDec(Val(data_row11("trem91")))

                                        discount11 = CDbl(discount11.ToString("N" & 3))
                                    ElseIf per_kind1 = 3 Then
                                        If Val(data_row11("trem91")) = 0 Then
                                            If per_kind = 1 Or per_kind = 3 Then
                                                Dim Total As Decimal = Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value))

                                                discount11 = (Total * per_amou) / 100
                                                discount11 = CDbl(discount11.ToString("N" & 3))
                                                discount = discount11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                            ElseIf per_kind = 2 Or Val(per_kind) = 0 Then
                                                discount11 = CDec(Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value)) - cost11)
                                                discount11 = (discount11 * per_amou) / 100
                                                discount11 = CDbl(discount11.ToString("N" & 3))
                                            End If
                                        Else
                                            discount11 = CDec(Val(data_row11("trem91")))

                                            discount11 = CDbl(discount11.ToString("N" & 3))

                                        End If
                                    End If
                                    ' Line discount equals the unit discount times the Column3
                                    ' quantity, the same as in the first-item path.
                                    discount = discount11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = discount11
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = discount
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost11
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))

                                Else

                                    ' As in the first-item path, discount11 is never assigned in
                                    ' this branch, so Column63 and Column64 get 0.
                                    discount = discount11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column62").Value = per_kind
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column68").Value = per_kind1
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column69").Value = Val(data_row11("trem91"))
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column63").Value = discount11
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column64").Value = discount
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column65").Value = per_amou
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column66").Value = cost11
                                    dg_doo = 2
                                    DataGridView1.Rows(mow_data1_row).Cells("Column67").Value = cost11 * Val(CDbl(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value))
                                End If
                            End If
                        End If

                    End If
878:
                End If
            Next
            ' With only an OK button the result is always OK, so the handler returns here whenever
            ' nothing was ticked. Finally still restores the cursor.
            If ad = 0 Then
                If MessageBox.Show("لم تقم بتحديد أي شيء هل تريد العودة للاختيار؟", "تنبيه", MessageBoxButtons.OK) = DialogResult.OK Then
                    ' Leaving here skips the block below. The picker stays open, mow_data1_row is
                    ' not moved, and the blank rows added at the start stay in the grid.
                    Exit Sub
                End If
            End If
            ' When CheckBox1 is checked, the picker is closed and cleared and focus moves to
            ' DataGridView1. Otherwise the picker stays open for another batch.
            If CheckBox1.Checked = True Then

                ' Hiding Panel3, unticking CheckBox2, emptying TextBox10 and clearing
                ' DataGridView2 end the picker session, so the next batch starts from an empty
                ' picker.
                Panel3.Visible = False
                CheckBox2.Checked = False
                TextBox10.Text = ""
                DataGridView2.Rows.Clear()

                ' The grid is enabled before Select and Focus because a disabled control cannot
                ' take focus.
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                ' The cursor goes to the first visible entry column on mow_data1_row, checked in
                ' the order Column12, Column13, then Column3.
                If Column12.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                End If
                Refdata()
15:
                ' After Refdata, Column3 is selected again when Column12 and Column13 are hidden
                ' and Column1 or Column2 is visible.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

                ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

                ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                    ' Together these three branches cover every layout where Column12 and Column13
                    ' are hidden and at least one of Column1 and Column2 is visible. With all four
                    ' hidden, nothing changes after Refdata.
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                End If
            Else
                ' Moves past the last row filled, so the next batch from the open picker starts on
                ' a fresh row.
                mow_data1_row = mow_data1_row + 1
            End If
        Catch ex As Exception
            ' Any error stops the loop and shows its message. Rows already filled are kept.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            ' Also reached after an exception, once the Catch has shown its message, so the wait
            ' cursor is not left on screen.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
