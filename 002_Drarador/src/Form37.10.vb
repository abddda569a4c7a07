' Adds a product to the sale grid DataGridView1, or raises its quantity, when a button whose text
' is a product name is passed in. The name is looked up in treetable1, and the matching row is
' copied into shared fields. Those fields fill a new grid row with unit lists, cost, price, VAT,
' discount and department printer, driven by settings held in shared fields such as bas191, bas653
' and bas161. If the product is already in the grid, its quantity is raised by one instead. Every
' exit, including early returns, goes through the outer Finally, which recalculates, recolours and
' renumbers the grid and puts focus back on TextBox1.
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports prn = System.Drawing.Printing
Imports System.Management


Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The product name comes from the sender's Text, so callers must pass a Button. Both early
    ''' returns below sit inside the outer Try, so its Finally block still runs tut() and refreshes
    ''' the grid even when nothing is added.
    ''' </summary>
    Public Sub ClickButton1(sender As Object, e As EventArgs) Handles Me.Click
        Try

            Dim mname As String
            ' A sender that is not a Button, such as the form itself raising Click, makes the cast
            ' throw; the method then returns without doing anything else here.
            Try
                mname = CType(sender, Button).Text
            Catch ex As Exception
                Return
            End Try

            If mname = "" Then
                Exit Sub
            End If

            ' The beep plays before the lookup, so a name that matches no product still beeps.
            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

            ' The name may match either mname or trem1. Rows are sorted by mfraction ascending and
            ' the last one is taken, so with three matches kk3 is 2 and the row with the largest
            ' mfraction wins.
            strSQL3 = "select * from treetable1 where mname = @mname or trem1 = @mname order by mfraction asc"

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@mname", mname)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' With no match kk3 is -1 and the whole add block is skipped.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)

                ' These shared fields carry the product's number, both names and default units
                ' into the row-writing code below, including the duplicate check against Column1.
                m_cr = data_row3("mnumber")
                m_caa = data_row3("mname")
                m_cae = data_row3("trem1")
                m_cuna = data_row3("unite1")
                m_cune = data_row3("trem25")

                ' cr11 is read only after this call. Below zero, the product goes into row 0;
                ' otherwise rows 0 to cr11 are scanned and a new product is written to row cr11 +
                ' 1, which must already exist in the grid.
                Call lap_datagridveiw1()

                If cr11 < 0 Then

                    ' Column1 holds the product number that later scans compare against m_cr. A
                    ' new line starts with a quantity of 1 in Column3.
                    DataGridView1.Rows(0).Cells("Column1").Value = m_cr
                    DataGridView1.Rows(0).Cells("Column2").Value = m_caa
                    DataGridView1.Rows(0).Cells("Column15").Value = m_cae
                    DataGridView1.Rows(0).Cells("Column12").Value = ""
                    DataGridView1.Rows(0).Cells("Column13").Value = ""
                    DataGridView1.Rows(0).Cells("Column21").Value = ""
                    DataGridView1.Rows(0).Cells("Column3").Value = 1
                    ' The unit combo boxes (Column4 and Column19) are refilled from the product
                    ' row so that each line offers only that product's units.
                    Dim tunit As DataGridViewComboBoxCell
                    Dim thesunit As DataGridViewComboBoxCell
                    tunit = DataGridView1.Rows(0).Cells("Column4")
                    thesunit = DataGridView1.Rows(0).Cells("Column19")

                    ' AND binds tighter than OR, so this reads as (mchek 1, 4 or 5) with the same
                    ' mnumber in each term.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber or mchek = 4 and mnumber = @mnumber or mchek = 5 and mnumber = @mnumber"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mnumber", m_cr)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)

                    ' The combos are filled only when exactly one row comes back. With zero or
                    ' several rows they are left cleared and no unit is chosen.
                    kk1 = data_set1.Tables(0).Rows.Count - 1

                    Dim my_unit As String

                    ' The current unit is read before the items are cleared, so a value already in
                    ' the cell can be kept below. A failed read is treated as an empty unit.
                    Try

                        my_unit = DataGridView1.Rows(0).Cells("Column4").Value

                    Catch ex As Exception
                        my_unit = ""
                    End Try

                    tunit.Items.Clear()
                    thesunit.Items.Clear()

                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)


                        ' unite1 and trem25 are always added. The second and third units are added
                        ' only when they are not empty, so a product with one unit gives a
                        ' one-item list.
                        tunit.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            tunit.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            tunit.Items.Add(data_row1("unite3"))
                        End If

                        thesunit.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then
                            thesunit.Items.Add(data_row1("trem28"))
                        End If
                        If data_row1("trem29") <> "" Then
                            thesunit.Items.Add(data_row1("trem29"))
                        End If


                        tunit.Dispose()
                        thesunit.Dispose()

                        ' The pair of unit columns is chosen by matching the previous unit against
                        ' either column of a pair. In the ElseIf conditions below, And binds
                        ' tighter than Or, and each non-empty test stops a blank my_unit from
                        ' matching an unused unite2/trem28 or unite3/trem29 slot. Anything
                        ' unmatched falls back to the first pair.
                        If my_unit = data_row1("unite1") Or my_unit = data_row1("trem25") Then
                            tunit.Value = data_row1("unite1")
                            thesunit.Value = data_row1("trem25")
                        ElseIf my_unit = data_row1("unite2") And data_row1("unite2") <> "" Or my_unit = data_row1("trem28") And data_row1("trem28") <> "" Then
                            ' The second unit is kept only while trem10 is empty; otherwise the
                            ' line reverts to the first unit.
                            If data_row1("trem10") = "" Then
                                tunit.Value = data_row1("unite2")
                                thesunit.Value = data_row1("trem28")
                            Else
                                tunit.Value = data_row1("unite1")
                                thesunit.Value = data_row1("trem25")
                            End If
                        ElseIf my_unit = data_row1("unite3") And data_row1("unite3") <> "" Or my_unit = data_row1("trem29") And data_row1("trem29") <> "" Then
                            ' The third unit follows the same rule, keyed on trem11.
                            If data_row1("trem11") = "" Then
                                tunit.Value = data_row1("unite3")
                                thesunit.Value = data_row1("trem29")
                            Else
                                tunit.Value = data_row1("unite1")
                                thesunit.Value = data_row1("trem25")
                            End If
                        Else
                            tunit.Value = data_row1("unite1")
                            thesunit.Value = data_row1("trem25")
                        End If

                    End If


                    ' get_price is expected to set the shared cost and d_price that are read right
                    ' after it. Column29 is cost times quantity, which on a fresh line with
                    ' quantity 1 equals cost.
                    Call get_price(data_row3("mname"), bas160)


                    DataGridView1.Rows(0).Cells("Column24").Value = cost
                    DataGridView1.Rows(0).Cells("Column29").Value = (DataGridView1.Rows(0).Cells("Column24").Value) * (DataGridView1.Rows(0).Cells("Column3").Value)
                    DataGridView1.Rows(0).Cells("Column25").Value = d_price

                    ' The sale date is formatted as yyyy/MM/dd. If the thresholds bas719, bas722
                    ' and bas725 use the same format, string comparison follows calendar order,
                    ' and the first threshold the date does not exceed picks the VAT column.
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

                    ' Branch for pricing where d_price is taken as the net price. It is entered
                    ' when bas191 is "2", or when bas653 is empty or "0".
                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then
                        ' With a zero discount the list price, net price and Column9 all equal
                        ' d_price, and Column8 is set to the discount only if it is still 0.
                        If data_row3("discount") = "0" Then
                            DataGridView1.Rows(0).Cells("Column7").Value = d_price
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                            End If
                            DataGridView1.Rows(0).Cells("Column9").Value = d_price
                            DataGridView1.Rows(0).Cells("Column16").Value = Pvat

                            DataGridView1.Rows(0).Cells("Column10").Value = (Val(DataGridView1.Rows(0).Cells("Column9").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value))

                            ' bas653 can be "1" here only when bas191 is "2", because the outer
                            ' test lets bas653 through only as "" or "0" otherwise.
                            If bas653 = "1" Then
                                Dim vat_amount As Decimal
                                ' VAT per unit is net price times rate over 100. For example, 50
                                ' at 15 gives 7.5, so Column20 becomes 57.5 and Column22 is 57.5
                                ' times the quantity.
                                vat_amount = Val(DataGridView1.Rows(0).Cells("Column9").Value) * Val(DataGridView1.Rows(0).Cells("Column16").Value) / 100
                                ' Formatting with countn and converting back rounds the VAT
                                ' amount. With countn as N2, 7.456 becomes 7.46.
                                vat_amount = Format(vat_amount.ToString(countn), "")
                                DataGridView1.Rows(0).Cells("Column18").Value = Convert.ToDouble(vat_amount) * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                                DataGridView1.Rows(0).Cells("Column20").Value = Val(DataGridView1.Rows(0).Cells("Column9").Value) + Convert.ToDouble(vat_amount)
                                DataGridView1.Rows(0).Cells("Column22").Value = Val(DataGridView1.Rows(0).Cells("Column20").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                            Else
                                ' Without VAT the gross columns simply equal the net price.
                                DataGridView1.Rows(0).Cells("Column18").Value = 0
                                DataGridView1.Rows(0).Cells("Column20").Value = Val(DataGridView1.Rows(0).Cells("Column9").Value)
                                DataGridView1.Rows(0).Cells("Column22").Value = Val(DataGridView1.Rows(0).Cells("Column20").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                            End If

                        Else
                            ' With a discount, Column7 keeps the list price and Column9 below
                            ' becomes list minus discount. In this path Column18, Column20 and
                            ' Column22 are not written.
                            DataGridView1.Rows(0).Cells("Column7").Value = d_price
                            DataGridView1.Rows(0).Cells("Column16").Value = Pvat

                            ' bas161 picks how the discount is read. With 1 it is a percentage of
                            ' d_price, so 200 with 10 gives a Column8 of 20 and a Column9 of 180.
                            ' With 0 it is an absolute amount. With 2 Column8 is left as it is. In
                            ' every case an existing non-zero Column8 is kept.
                            If bas161 = 1 Then
                                If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(0).Cells("Column8").Value = (d_price * data_row3("discount")) / 100
                                End If
                            ElseIf bas161 = 2 Then

                            ElseIf bas161 = 0 Then
                                If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                                End If
                            End If


                            DataGridView1.Rows(0).Cells("Column9").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) - Val(DataGridView1.Rows(0).Cells("Column8").Value)

                            DataGridView1.Rows(0).Cells("Column10").Value = (Val(DataGridView1.Rows(0).Cells("Column9").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value))


                        End If



                    ElseIf bas191 = "1" Then

                        ' With bas191 "1", d_price is taken as VAT-inclusive. Column20 and
                        ' Column22 hold the gross price, and the net price is worked back from it.
                        DataGridView1.Rows(0).Cells("Column22").Value = Convert.ToDouble(d_price) * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                        DataGridView1.Rows(0).Cells("Column20").Value = d_price

                        Dim retvat As Decimal
                        ' The gross price is divided by the factor ret_per returns. For example, a
                        ' factor of 1.15 turns 115 into a net Column9 of 100, and Column18 then
                        ' holds the remaining 15.
                        retvat = ret_per(Pvat, 1)
                        Dim bb3 As Decimal = d_price / retvat
                        ' The net price is rounded through countn before it is stored, so Column18
                        ' absorbs any rounding difference.
                        Dim myzk As Decimal = CDbl(bb3.ToString(countn))


                        DataGridView1.Rows(0).Cells("Column9").Value = myzk


                        DataGridView1.Rows(0).Cells("Column16").Value = Pvat

                        DataGridView1.Rows(0).Cells("Column18").Value = d_price - DataGridView1.Rows(0).Cells("Column9").Value

                        DataGridView1.Rows(0).Cells("Column10").Value = CDbl(DataGridView1.Rows(0).Cells("Column9").Value * Val(DataGridView1.Rows(0).Cells("Column3").Value))

                        ' With bas161 = 1 and a non-zero discount, the list price is rebuilt by
                        ' dividing the net price by ret_per's factor for the discount and rounding
                        ' to two decimals. A zero discount makes the list price equal the net
                        ' price.
                        If bas161 = 1 Then
                            If data_row3("discount") = "0" Then
                                DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value
                            Else
                                Dim su As Decimal
                                su = ret_per(data_row3("discount"), 2)
                                Dim suu As Decimal = DataGridView1.Rows(0).Cells("Column9").Value / su
                                suu = CDbl(suu.ToString("N2"))
                                DataGridView1.Rows(0).Cells("Column7").Value = suu
                            End If

                        ElseIf bas161 = 2 Then

                        ElseIf bas161 = 0 Then
                            ' With bas161 = 0 the discount is an amount, so the list price is net
                            ' plus discount.
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                            End If
                            DataGridView1.Rows(0).Cells("Column7").Value = (DataGridView1.Rows(0).Cells("Column9").Value) + (DataGridView1.Rows(0).Cells("Column8").Value)
                        End If
                        ' Column8 is always reset to list minus net here, so it matches whatever
                        ' Column7 ended up as. With bas161 = 2, Column7 is not recalculated and
                        ' its existing value is used.
                        DataGridView1.Rows(0).Cells("Column8").Value = CDbl((DataGridView1.Rows(0).Cells("Column7").Value) - (DataGridView1.Rows(0).Cells("Column9").Value))

                    End If

                    ' data_row12 is shared state that must already hold a loaded row, or this read
                    ' fails into the outer Catch.
                    DataGridView1.Rows(0).Cells("Column23").Value = Val(data_row12("trem62"))

                    DataGridView1.Rows(0).Cells("Column17").Value = ""

                    ' The product label shows mname for close_lan "1" and "3" and trem1 for "2".
                    ' Any other value leaves the label unchanged.
                    If close_lan = "1" Then
                        Me.Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Me.Label23.Text = DataGridView1.Rows(0).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Me.Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    End If

                    ' The price label shows the gross Column20 when prices include VAT (bas191
                    ' "1"), and the net Column9 otherwise.
                    If bas191 = "1" Then
                        Me.Label24.Text = DataGridView1.Rows(0).Cells("Column20").Value
                    Else
                        Me.Label24.Text = DataGridView1.Rows(0).Cells("Column9").Value
                    End If

                    ' The quantity cell is made current so the user can edit the quantity of the
                    ' line just added.
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column3")
                    DataGridView1.Rows(0).Selected = True

                    ' trem57 goes into Column5 and is also the key for the printer lookup below.
                    DataGridView1.Rows(0).Cells("Column5").Value = data_row3("trem57")
                    DataGridView1.Rows(0).Cells("Column6").Value = data_row3("trem58")

                    ' A printer is attached to the line only when bas16 is 1. An empty trem59 uses
                    ' the default bas575; otherwise the printer comes from libraa13, matched on
                    ' the toolbar combo text and trem57.
                    If bas16 = 1 Then
                        If data_row3("trem59") = "" Then
                            DataGridView1.Rows(0).Cells("Column11").Value = bas575
                        Else
                            strSQL45 = "select * from libraa13 where taa03 = @taa03 and taa02 = @taa02"
                            data_adapter45 = New SqlDataAdapter(strSQL45, CSUD)
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox1.Text)
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa02", data_row3("trem57").ToString())
                            data_set45 = New DataSet
                            data_adapter45.Fill(data_set45)

                            ' When several libraa13 rows match, the last one is used.
                            kk45 = data_set45.Tables(0).Rows.Count - 1
                            If kk45 >= 0 Then

                                data_row45 = data_set45.Tables(0).Rows(kk45)
                                PrinterN = data_row45("taa04")
                                ' A matching row with no printer, or no matching row, shows a
                                ' warning and exits. The line stays in the grid without Column11
                                ' or Column14, and the outer Finally still runs.
                                If PrinterN = "" Then
                                    MsgBox("عذرا الرجاء التحقق من تحديد طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    Exit Sub
                                Else
                                    DataGridView1.Rows(0).Cells("Column11").Value = PrinterN
                                End If
                            Else
                                MsgBox("عذرا الرجاء التحقق من انشاء القسم واختيار طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                Exit Sub
                            End If
                        End If

                    End If


                    ' Column14 is filled according to mchek: "4" asks chk_tajmeee with the product
                    ' number, "5" stores a fixed 100000, and any other value copies trem34.
                    If data_row3("mchek") = "4" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = chk_tajmeee(data_row3("mnumber"))
                    ElseIf data_row3("mchek") = "5" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(0).Cells("Column14").Value = data_row3("trem34")
                    End If

                Else
                    Dim m_ck As String
                    ' Scans the existing lines for the same product number so that a repeat adds
                    ' to the quantity instead of adding a line.
                    For dd As Integer = 0 To cr11

                        ' The Finally moves the current cell and selection to each row as it is
                        ' scanned, so after a match the matched row stays selected. A row that
                        ' cannot be read ends the method through the outer Finally.
                        Try
                            m_ck = DataGridView1.Rows(dd).Cells("Column1").Value
                        Catch ex As Exception
                            Return
                        Finally
                            DataGridView1.CurrentCell = DataGridView1.Rows(dd).Cells("Column3")
                            DataGridView1.Rows(dd).Selected = True
                        End Try

                        If m_cr = m_ck Then

                            ' A repeat adds 1 to the quantity. Prices, taxes and units are not
                            ' recalculated here, so tut() is called before exiting, and the outer
                            ' Finally calls it again.
                            DataGridView1.Rows(dd).Cells("Column3").Value = DataGridView1.Rows(dd).Cells("Column3").Value + 1


                            If bas191 = "1" Then
                                Me.Label24.Text = DataGridView1.Rows(dd).Cells("Column20").Value
                            Else
                                Me.Label24.Text = DataGridView1.Rows(dd).Cells("Column9").Value
                            End If

                            Call tut()
                            Exit Sub
                        End If
                    Next

                    ' No existing line matched, so the product goes into the next row, cr11 + 1,
                    ' using the same field mapping as the row-0 case above.
                    DataGridView1.Rows(cr11 + 1).Cells("Column1").Value = m_cr
                    DataGridView1.Rows(cr11 + 1).Cells("Column2").Value = m_caa
                    DataGridView1.Rows(cr11 + 1).Cells("Column15").Value = m_cae
                    DataGridView1.Rows(cr11 + 1).Cells("Column12").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column13").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column21").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1
                    Dim tunit As DataGridViewComboBoxCell
                    Dim thesunit As DataGridViewComboBoxCell
                    tunit = DataGridView1.Rows(cr11 + 1).Cells("Column4")
                    thesunit = DataGridView1.Rows(cr11 + 1).Cells("Column19")

                    ' The unit lookup and combo filling repeat the row-0 logic for the appended
                    ' row, with the same exactly-one-row condition.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber or mchek = 4 and mnumber = @mnumber or mchek = 5 and mnumber = @mnumber"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mnumber", m_cr)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)

                    kk1 = data_set1.Tables(0).Rows.Count - 1

                    Dim my_unit As String

                    Try

                        my_unit = DataGridView1.Rows(cr11 + 1).Cells("Column4").Value

                    Catch ex As Exception
                        my_unit = ""
                    End Try

                    tunit.Items.Clear()
                    thesunit.Items.Clear()

                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)


                        tunit.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            tunit.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            tunit.Items.Add(data_row1("unite3"))
                        End If

                        thesunit.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then
                            thesunit.Items.Add(data_row1("trem28"))
                        End If
                        If data_row1("trem29") <> "" Then
                            thesunit.Items.Add(data_row1("trem29"))
                        End If


                        tunit.Dispose()
                        thesunit.Dispose()

                        ' Uses the same unit-pair choice as above: a match on either column of a
                        ' pair selects it, and trem10 or trem11 being non-empty forces the first
                        ' pair.
                        If my_unit = data_row1("unite1") Or my_unit = data_row1("trem25") Then
                            tunit.Value = data_row1("unite1")
                            thesunit.Value = data_row1("trem25")
                        ElseIf my_unit = data_row1("unite2") And data_row1("unite2") <> "" Or my_unit = data_row1("trem28") And data_row1("trem28") <> "" Then
                            If data_row1("trem10") = "" Then
                                tunit.Value = data_row1("unite2")
                                thesunit.Value = data_row1("trem28")
                            Else
                                tunit.Value = data_row1("unite1")
                                thesunit.Value = data_row1("trem25")
                            End If
                        ElseIf my_unit = data_row1("unite3") And data_row1("unite3") <> "" Or my_unit = data_row1("trem29") And data_row1("trem29") <> "" Then
                            If data_row1("trem11") = "" Then
                                tunit.Value = data_row1("unite3")
                                thesunit.Value = data_row1("trem29")
                            Else
                                tunit.Value = data_row1("unite1")
                                thesunit.Value = data_row1("trem25")
                            End If
                        Else
                            tunit.Value = data_row1("unite1")
                            thesunit.Value = data_row1("trem25")
                        End If

                    End If

                    ' get_price refreshes cost and d_price for this product before the appended
                    ' row's cost and price columns are written.
                    Call get_price(data_row3("mname"), bas160)

                    DataGridView1.Rows(cr11 + 1).Cells("Column24").Value = cost
                    DataGridView1.Rows(cr11 + 1).Cells("Column29").Value = (DataGridView1.Rows(cr11 + 1).Cells("Column24").Value) * (DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                    DataGridView1.Rows(cr11 + 1).Cells("Column25").Value = d_price

                    ' Applies the same date-threshold VAT selection as for row 0, with any date
                    ' after bas725 using trem70.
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


                    ' Applies the same net-price pricing as for row 0, on row cr11 + 1.
                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then
                        If data_row3("discount") = "0" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = d_price
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                            End If
                            DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = d_price
                            DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat

                            DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = (Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value))

                            If bas653 = "1" Then
                                Dim vat_amount As Decimal
                                vat_amount = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column16").Value) / 100
                                vat_amount = Format(vat_amount.ToString(countn), "")
                                DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = Convert.ToDouble(vat_amount) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                                DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) + Convert.ToDouble(vat_amount)
                                DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column20").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)

                            Else
                                DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = 0
                                DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)
                                DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column20").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                            End If

                        Else
                            DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = d_price
                            DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat

                            ' The discount rules match the row-0 case: a percentage when bas161 is
                            ' 1, an amount when 0, untouched when 2.
                            If bas161 = 1 Then
                                If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = (d_price * data_row3("discount")) / 100
                                End If
                            ElseIf bas161 = 2 Then

                            ElseIf bas161 = 0 Then
                                If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                                End If
                            End If


                            DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - Val(DataGridView1.Rows(cr11 + 1).Cells("Column8").Value)

                            DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = (Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value))


                        End If

                    ElseIf bas191 = "1" Then

                        ' The same gross-price path as row 0: net equals gross divided by
                        ' ret_per's factor, rounded through countn.
                        DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = Convert.ToDouble(d_price) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                        DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = d_price

                        Dim retvat As Decimal
                        retvat = ret_per(Pvat, 1)
                        Dim bb3 As Decimal = d_price / retvat
                        Dim myzk As Decimal = CDbl(bb3.ToString(countn))


                        DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = myzk

                        DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat

                        DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = d_price - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value

                        DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = CDbl(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value))

                        ' The list price is rebuilt from the net price and discount in the same
                        ' way as for row 0.
                        If bas161 = 1 Then
                            If data_row3("discount") = "0" Then
                                DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                            Else
                                Dim su As Decimal
                                su = ret_per(data_row3("discount"), 2)
                                Dim suu As Decimal = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value / su
                                suu = CDbl(suu.ToString("N2"))
                                DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = suu
                            End If

                        ElseIf bas161 = 2 Then

                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                            End If
                            DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = (DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) + (DataGridView1.Rows(cr11 + 1).Cells("Column8").Value)
                        End If
                        ' Column8 is reset to list minus net so it stays consistent with Column7.
                        DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = CDbl((DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - (DataGridView1.Rows(cr11 + 1).Cells("Column9").Value))


                    End If


                    ' Unlike the row-0 branch, Column17 is not cleared for appended rows.
                    DataGridView1.Rows(cr11 + 1).Cells("Column23").Value = Val(data_row12("trem62"))

                    If close_lan = "1" Then
                        Me.Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value

                    ElseIf close_lan = "2" Then
                        Me.Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column15").Value

                    ElseIf close_lan = "3" Then
                        Me.Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value
                    End If


                    DataGridView1.Rows(cr11 + 1).Cells("Column5").Value = data_row3("trem57")
                    DataGridView1.Rows(cr11 + 1).Cells("Column6").Value = data_row3("trem58")


                    ' The printer assignment and its warning exits behave as for row 0, on the
                    ' appended row.
                    If bas16 = 1 Then

                        If data_row3("trem59") = "" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column11").Value = bas575
                        Else
                            strSQL45 = "select * from libraa13 where taa03 = @taa03 and taa02 = @taa02"
                            data_adapter45 = New SqlDataAdapter(strSQL45, CSUD)
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox1.Text)
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa02", data_row3("trem57").ToString())
                            data_set45 = New DataSet
                            data_adapter45.Fill(data_set45)

                            kk45 = data_set45.Tables(0).Rows.Count - 1
                            If kk45 >= 0 Then

                                data_row45 = data_set45.Tables(0).Rows(kk45)
                                PrinterN = data_row45("taa04")
                                If PrinterN = "" Then
                                    MsgBox("عذرا الرجاء التحقق من تحديد طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    Exit Sub
                                Else
                                    DataGridView1.Rows(cr11 + 1).Cells("Column11").Value = PrinterN
                                End If
                            Else
                                MsgBox("عذرا الرجاء التحقق من انشاء القسم واختيار طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                Exit Sub
                            End If
                        End If

                    End If


                    ' Column14 follows the same mchek rule as for row 0.
                    If data_row3("mchek") = "4" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = chk_tajmeee(data_row3("mnumber"))
                    ElseIf data_row3("mchek") = "5" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = data_row3("trem34")
                    End If


                    ' Here the price label is set after the printer step, so a printer warning
                    ' exit leaves it showing the previous line's price.
                    If bas191 = "1" Then
                        Me.Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column20").Value
                    Else
                        Me.Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                    End If

                    ' The new row's quantity cell becomes current and the row selected, ready for
                    ' quantity edits.
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column3")
                    DataGridView1.Rows(cr11 + 1).Selected = True
                End If


            End If


        Catch ex As Exception
            ' Any failure, such as a missing column or a database error, is shown to the user and
            ' the grid keeps whatever was written before it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3061")
        Finally

            ' Runs on every exit, including the early returns. tut() is called, rows are
            ' recoloured and renumbered, and focus goes back to TextBox1 for the next entry.
            Call tut()
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            TextBox1.Select()
            TextBox1.Focus()
        End Try

    End Sub

End Class
