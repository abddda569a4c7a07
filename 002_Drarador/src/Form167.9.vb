' Copies each ticked row of DataGridView2 into rows of DataGridView1 when Button1 is clicked. For
' each one it looks up the item code from Column54 in treetable1 and fills names, units,
' quantities, prices, tax rate and location from the single matching record. The handler first
' adds dr12 + 1 empty rows, then walks DataGridView2 from index 0 to dr12. The first ticked item
' with a found record fills the row at mow_data1_row, and each later ticked item advances
' mow_data1_row before filling, so the form-wide row pointer is the state that links the
' iterations. Get_price is called just before the shared fields d_price, d_price_A and vat_k are
' read, while bas653, bas191, bas28, Pvat and countn decide the net price, rounding and unit
' columns. Afterwards CheckBox1 decides whether Panel3 is closed and focus moves to the last
' filled row, or the pointer only steps past it.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.String
Imports System.Management
Imports System.Drawing.Printing
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Try

            ' The wait cursor is always restored by the Finally block, including after the Exit
            ' Sub at the end of the Try and after an exception.
            Me.Cursor = Cursors.WaitCursor
            Dim i As Integer

            ' Commits any pending edit in DataGridView2, so a tick box the user has just clicked
            ' is already in the cell when column 0 is read in the loop.
            DataGridView2.EndEdit()
            lap_datagridveiw2()
            ' halh is "0" until the first ticked item has been written; it picks which branch of
            ' the loop runs, so it must be reset on every click.
            halh = "0"
            ' dooo_103 is 2 only for the duration of the Rows.Add call and is set back to 1
            ' straight after it.
            dooo_103 = 2
            ' Adds one empty row per lookup row, so dr12 = 4 adds 5 rows for indexes 0 to 4; if
            ' dr12 is below 0 the count is under 1, Rows.Add throws, and the Catch shows the
            ' message.
            DataGridView1.Rows.Add(dr12 + 1)
            dooo_103 = 1

            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' Lets pending window messages run so the new rows and their colours paint before the
            ' lookup loop starts.
            Application.DoEvents()
            ' The string "0" converts to the integer 0, so i runs over DataGridView2 row indexes 0
            ' through dr12 inclusive.
            For i = "0" To dr12
                ' Only rows whose first column holds True are copied; every other row is passed
                ' over without moving mow_data1_row.
                If DataGridView2.Item(0, i).Value = True Then

                    ' The first ticked item fills the row mow_data1_row already points at, without
                    ' advancing it; the Else branch advances first for each later item.
                    If halh = "0" Then
                        Dim Combo15 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)

                        Dim Combo16 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        Dim Combo17 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)

                        Dim Combo18 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)
                        ' A blank code skips this item; here halh stays "0", so the next ticked
                        ' item still fills this same row.
                        Dim snum As String = DataGridView2.Rows(i).Cells("Column54").Value
                        If snum = "" Then
                            GoTo ertt
                        End If
                        strsql11 = "select * from treetable1 where " _
                               & "mnumber = @mnumber "
                        ' The select is parameterised on mnumber, and the adapter opens and closes
                        ' the connection itself during Fill.
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", snum)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        ' kk11 is the index of the last returned row, so 1 match gives 0, none
                        ' gives -1, and 2 matches give 1.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' Only an exact single match is copied; with none or several, the row is
                        ' left as it was and halh stays "0".
                        If kk11 = "0" Then
                            unt_us = "1"
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")

                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")
                            DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                            ' For these three tarkhname values, Column12 and Column13 take bbb103
                            ' and qqq103 after Get_bayan1 runs for this code.
                            If tarkhname = "مؤسسة الأمل1" Or tarkhname = "مؤسسة الأمل2" Or tarkhname = "مكتب الخدمة - الأستاذ سامي" Then
                                Call Get_bayan1(data_row11("mnumber"))
                                DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = bbb103
                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = qqq103

                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)
                            ' Runs after the Get_bayan1 block, so for the Custom10 case the record
                            ' name only fills Column12 when that block left it empty.
                            If Custom10 = "الواحة" AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11("mname")
                            ' Only zero or negative quantities become "1" here, as in the later
                            ' rows.
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                            ' Column22, Column23 and Column57 follow the same rule as Column3: any
                            ' value Val reads as zero or less becomes "1".
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                            ' Column14 is floored at "0" rather than "1", so a negative or blank
                            ' value becomes "0".
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                            ' Column5 is floored at "1" here, but it is overwritten further down
                            ' with unit_2 times the quantity.
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                            ' Column8 takes coos2 only when it is non-zero, so a zero leaves
                            ' whatever the cell already held.
                            If coos2 <> 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                            End If
                            ' The unit list is rebuilt per row from unite1 to unite3, and the
                            ' first unit is preselected so the cell value is always one of its
                            ' items.
                            Combo15.Items.Clear()
                            Combo15.Items.Add(data_row11("unite1"))
                            Combo15.Items.Add(data_row11("unite2"))
                            Combo15.Items.Add(data_row11("unite3"))
                            Combo15.Value = data_row11("unite1")


                            ' Same pattern for Column19: items trem25, trem28 and trem29, with
                            ' trem25 preselected.
                            Combo16.Items.Clear()
                            Combo16.Items.Add(data_row11("trem25"))
                            Combo16.Items.Add(data_row11("trem28"))
                            Combo16.Items.Add(data_row11("trem29"))
                            Combo16.Value = data_row11("trem25")

                            ' The shared price fields d_price, d_price_A and vat_k are read right
                            ' after this call, so it must stay ahead of the price block.
                            Call Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")


                            ' Only when both bas653 and bas191 are "1" is d_price treated as
                            ' tax-inclusive and divided down for Column7; otherwise Column7 takes
                            ' d_price unchanged.
                            If bas653 = "1" Then
                                If bas191 = "1" Then
                                    If Pvat = "0" Then
                                        ' Pvat "5" gives a divisor of "1.05" and "15" gives
                                        ' "1.15". A rate of three or more characters, such as 2.5,
                                        ' gives 1 plus the rate divided by 100.
                                        v1per1 = 1
                                    ElseIf Pvat.Length = 1 Then
                                        v1per1 = "1.0" & Pvat
                                    ElseIf Pvat.Length = 2 Then
                                        v1per1 = "1." & Pvat
                                    Else
                                        v1per1 = 1 + Val(Pvat) / 100
                                    End If

                                    ' With Pvat "15" and d_price 115, v1per1 is 1.15 and the net
                                    ' price is 100.
                                    d_price_i1 = d_price / v1per1
                                    ' Rounds through a decimal string in the countn pattern; a
                                    ' pattern such as "0.00" would turn 86.9565 into 86.96.
                                    d_price_i1 = CDbl(Format(CDec(d_price_i1), countn))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price_i1
                                    ' Column44 keeps the gross d_price only when it is empty or
                                    ' "0", so a value already entered there is never replaced.
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = Nothing Or DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = "0" Then

                                        DataGridView1.Rows(mow_data1_row).Cells("Column44").Value = d_price
                                    End If
                                Else
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                End If
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A

                            ' The first sale type takes Pvat as the row rate, and the other two
                            ' take 0; any other ComboBox21 text leaves Column29 untouched.
                            If ComboBox21.Text = "مبيعات ضريبية" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                            ElseIf ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0

                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k
                            ' Column10 multiplies the gross d_price, not the net Column7, by the
                            ' quantity: d_price 115 and quantity 2 give 230.
                            DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                            DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text

                            ' Val turns the trem27 text into a number, and non-numeric text
                            ' becomes 0.
                            unit_2 = Val(data_row11("trem27"))

                            ' Column5 becomes units per package times quantity: trem27 "12" and
                            ' quantity 2 give 24.
                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                            DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")

                            DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)


                            ' Column24 is the price per single unit: d_price 120 with unit_2 12
                            ' gives 10, and when unit_2 is 0 the full price is used to avoid
                            ' dividing by zero.
                            If d_price <> 0 Then
                                If unit_2 <> Nothing AndAlso unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If

                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(CDec(pr_un1), countn))
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                            End If
                        ' unt_us was just set to "1" above, so when bas28 is "0" this path writes
                        ' "1" into Column28; otherwise Column28 copies trem27.
                        If bas28 = "0" Then
                            If unt_us = "1" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                            ElseIf unt_us = 2 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub1")
                            ElseIf unt_us = 3 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("sub2")

                            End If
                        Else
                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                        End If
                        ' Set only after a record was found and written, so later ticked items go
                        ' to the Else branch and advance the row pointer.
                        halh = "1"
                        End If
                    Else
                        ' Moves to the next of the rows added before the loop; the pointer
                        ' advances even if this item's code is blank or not found, leaving that
                        ' row empty.
                        mow_data1_row = mow_data1_row + 1
                        Dim Combo15 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)


                        Dim Combo16 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column19"), DataGridViewComboBoxCell)
                        Dim Combo17 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)

                        Dim Combo18 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column18"), DataGridViewComboBoxCell)
                        Dim snum As String = DataGridView2.Rows(i).Cells("Column54").Value
                        If snum = "" Then
                            GoTo ertt
                        End If
                        strsql11 = "select * from treetable1 where " _
                           & "mnumber = @mnumber "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", snum)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        ' Same single-match rule as the first item: only kk11 = 0, meaning exactly
                        ' one record, fills the row.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 = "0" Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = data_row11("trem40")

                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11("mnumber")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11("mname")
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11("trem1")

                            ' In this branch the name fallback runs before the Get_bayan1 block
                            ' further down, so for the three tarkhname values Column12 ends with
                            ' bbb103 either way.
                            If Custom10 = "الواحة" AndAlso DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11("mname")
                            ' Only zero or negative quantities are reset here, as in the first
                            ' ticked row.
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = "1"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column22").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column22").Value = "1"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column23").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column23").Value = "1"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column57").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column57").Value = "1"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) <= 0 Then DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = "0"
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) <= 1 Then DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = "1"
                            If coos2 <> 0 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = coos2
                            End If
                            Combo15.Items.Clear()
                            Combo15.Items.Add(data_row11("unite1"))
                            Combo15.Items.Add(data_row11("unite2"))
                            Combo15.Items.Add(data_row11("unite3"))
                            Combo15.Value = data_row11("unite1")


                            Combo16.Items.Clear()
                            Combo16.Items.Add(data_row11("trem25"))
                            Combo16.Items.Add(data_row11("trem28"))
                            Combo16.Items.Add(data_row11("trem29"))
                            Combo16.Value = data_row11("trem25")

                            ' As in the first branch, the price fields read below are taken right
                            ' after this call.
                            Call Get_price(data_row11("mnumber"), TextBox2.Text, ComboBox6.Text)
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")


                            If bas653 = "1" Then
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

                                    ' Same net-price rule as for the first item: d_price 105 with
                                    ' Pvat "5" gives 105 / 1.05 = 100 before rounding.
                                    d_price_i1 = d_price / v1per1
                                    d_price_i1 = CDbl(Format(CDec(d_price_i1), countn))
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
                            DataGridView1.Rows(mow_data1_row).Cells("Column60").Value = d_price_A
                            If ComboBox21.Text = "مبيعات ضريبية" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = Pvat
                            ElseIf ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = 0

                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column55").Value = vat_k

                            ' Gross price times quantity, as for the first item.
                            DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                            DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = ComboBox13.Text

                            unit_2 = Val(data_row11("trem27"))

                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11("trem8")
                            DataGridView1.Rows(mow_data1_row).Cells("Column20").Value = data_row11("trem26")
                            DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11("trem33")
                            If tarkhname = "مؤسسة الأمل1" Or tarkhname = "مؤسسة الأمل2" Or tarkhname = "مكتب الخدمة - الأستاذ سامي" Then
                                Call Get_bayan1(data_row11("mnumber"))
                                DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = bbb103
                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = qqq103

                            End If
                            DataGridView1.Rows(mow_data1_row).Cells("Column26").Value = Location_i(data_row11("mnumber"), ComboBox2.Text)


                            ' Per-unit price with the same zero guard on unit_2 as the first item.
                            If d_price <> 0 Then
                                If unit_2 <> Nothing AndAlso unit_2 <> 0 Then
                                    pr_un1 = d_price / unit_2
                                Else
                                    pr_un1 = d_price
                                End If

                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = CDbl(Format(CDec(pr_un1), countn))
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = "0"
                            End If
                            ' As for the first item, Column28 takes "1" when bas28 is "0" and
                            ' trem27 otherwise.
                            If bas28 = "0" Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = "1"
                            Else
                                DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = data_row11("trem27")
                            End If

                        End If
' A blank item code also jumps here, and from either branch this label moves on to the
' next lookup row, so every ticked item with a code is processed.
ertt:

                        Continue For

                    End If
                End If

            Next

            ' When CheckBox1 is ticked the lookup is finished in one go: Panel3 hides, the search
            ' inputs and DataGridView2 are cleared, and DataGridView1 is enabled again for
            ' editing.
            If CheckBox1.Checked = True Then
                Panel3.Visible = False
                CheckBox2.Checked = False
                TextBox10.Text = ""
                DataGridView2.Rows.Clear()
                DataGridView1.Enabled = True

                DataGridView1.Select()
                DataGridView1.Focus()
                ' The current cell moves to the first visible of Column12, Column13 or Column3 on
                ' the last filled row, so the user can keep typing there.
                If Column12.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then


                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then


                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")

                End If
                ' dr11 is set after Refdata runs and takes the index of the last row filled by
                ' this click.
                Refdata()
                dr11 = mow_data1_row

                ' When Column12 and Column13 are both hidden and at least one of Column1 and
                ' Column2 shows, the quantity cell is both current and selected; if all four are
                ' hidden, the cell chosen above stays.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

                ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                End If

            Else
                ' Without CheckBox1, Panel3 and DataGridView2 stay as they are, and the pointer
                ' steps past the last filled row so the next click starts on a fresh row.
                mow_data1_row = mow_data1_row + 1

            End If

            Exit Sub
        Catch ex As Exception
            ' Any failure in the lookup or the grid updates ends the handler with only the
            ' exception message; rows filled before the failure remain.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2190")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
