' Rewrites a saved invoice from the form's current state in a single pass. After a demo check and
' a confirmation prompt, it loads the invoice's bill2 rows. It uses them to remove the old account
' postings, stock movements, daily entries and bill2 lines for kinds i1, i2 and i18. Only then
' does it walk DataGridView1 to insert fresh bill2 lines, stock movements and per-line postings.
' Profit gathered in that walk is written back to the new bill2 rows, followed by discount,
' remainder, VAT and payment postings chosen by KIND_R. The steps share form and module fields
' such as now_number_bill67, old_orderz, lod_branch_ar and the reused data_adapter, data_set and
' data_row fields.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.ComponentModel.Design
Imports DevComponents.AdvTree
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Text

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: input comes from form controls and shared fields,
    ''' and output goes to the database through the helper calls. Every delete call in the method
    ''' runs before any insert call, so the old rows are gone before the grid is written again.
    ''' </summary>
    Public Sub Updatee()
        Try

            ' Sum of the converted line values posted to per-item accounts by kind 5 lines. It is
            ' later compared with the converted invoice total to size the remainder entry on
            ' bas163. Starting at 0 means an invoice with no kind 5 lines posts the whole total
            ' there.
            Dim mmed_all As Decimal = 0
            Dim name5, name9, name14, name10 As String
            Dim m_center, m_discount, name1, num1, name60, kind_acc As String
            Dim name145, unite1, unite2, unite3, name113, name114, unite, c_unite1, c_unite2, c_unite3 As String
            ' count_qty, price_uint, mm3 and the other per-row figures are declared outside the
            ' grid loop. A row whose unit matches none of unite1 to unite3 therefore reuses the
            ' previous row's values.
            Dim mmed, mm2, mm3, mm4, mm5, count_qty, price_uint, m_pric4_A, m_pric4_B, net, raes1 As Decimal
            Dim mmed3, mm1, qou, num60, pric1, pric2, price_C, ab2, ac2, tqm2, tqm3, tqm4, gold_mmwd As Decimal
            ' mmed_acc and mmed_ac2 hold one line's posting amounts in converted and unconverted
            ' form. The tot_ values hold invoice totals multiplied by the rate in TextBox3.
            Dim mmed_acc, mmed_ac2, tot_value, tot_discount1, tot_discount1_Vat, sum_tot_af_inv As Decimal

            ' In demo mode c_dem is called for bill2. When tajw is "d" afterwards, the form shows
            ' GroupBox23, disables the save labels and menu items, and leaves before any database
            ' change.
            If demo1 = 1 Then
                c_dem("bill2")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    Label36.Enabled = False
                    Label34.Enabled = False
                    ToolStripMenuItem3.Enabled = False
                    ToolStripMenuItem2.Enabled = False
                    Exit Sub
                End If
            End If

            ' msg1_67 = 5 skips both this confirmation and the success message at the end, so the
            ' update can run without prompts. A close_lan other than 1, 2 or 3 also skips the
            ' prompt.
            If msg1_67 <> 5 Then
                If close_lan = "1" Or close_lan = "3" Then
                    ' Language 1 or 3 shows the Arabic prompt and 2 the English one. The result is
                    ' compared with DialogResult.OK.
                    Dim resp As Integer = MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    ' Anything but OK, including closing the box, leaves before the cursor changes
                    ' or any query runs.
                    If resp <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                ElseIf close_lan = "2" Then
                    Dim resp As Integer = MessageBox.Show("Do you want to modify this invoice?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    If resp <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If


            ' The Finally block resets the cursor. Every exit after this point therefore restores
            ' it, including the Exit Sub when no rows are found and the one after success.
            Me.Cursor = Cursors.WaitCursor

            ' Loads the invoice as it was saved: rows with bill31 = '1' under the invoice number,
            ' the old branch lod_branch_ar and old_orderz. A Nothing branch or order value is sent
            ' as an empty string.
            strSQL89 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and orderz = @orderz and bill31='1'"
            data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
            ' bnumber is matched on Modify_num of the number, the same form used when the bill2
            ' rows are deleted and reinserted. The account and daily deletes pass
            ' now_number_bill67 as it stands.
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill67))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bill40", If(lod_branch_ar, ""))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
            data_set89 = New DataSet()
            data_adapter89.Fill(data_set89)
            ' kk89 is the last row index, or -1 when nothing matched. The header fields below are
            ' read from that last row.
            kk89 = data_set89.Tables(0).Rows.Count - 1
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
            Else
                ' With no saved rows there is nothing to replace, so the method stops with no
                ' changes; Finally still resets the cursor.
                Exit Sub
            End If

            ' Only an invoice stored as i18 has its extra accounts from bill23, bill79, bill88,
            ' bill24, bill86 and bill89 cleared. Each non-empty name is cleared once for each of
            ' the kinds i1, i2 and i18.
            If data_row89("bill16") = "i18" Then

                If data_row89("bill23") <> "" Then
                    ' Each stored account name goes through Modify_table three times before it is
                    ' used as a table name. The same threefold conversion is repeated for the
                    ' other account names read from bill2, treetable1 and the bas settings below.
                    name5 = Modify_table(data_row89("bill23"))
                    name5 = Modify_table(name5)
                    name5 = Modify_table(name5)

                    ' Arguments are the table, then column/value filters bnumber, acunt7 with the
                    ' kind and acunt15 = "1", and finally the branch column acunt11 with its
                    ' value. The other account deletes follow this shape.
                    delet_record90(name5, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name5, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name5, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)
                End If
                If data_row89("bill79") <> "" Then
                    name9 = Modify_table(data_row89("bill79"))
                    name9 = Modify_table(name9)
                    name9 = Modify_table(name9)

                    delet_record90(name9, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name9, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name9, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)
                End If
                If data_row89("bill88") <> "" Then
                    name14 = Modify_table(data_row89("bill88"))
                    name14 = Modify_table(name14)
                    name14 = Modify_table(name14)

                    delet_record90(name14, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name14, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name14, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)
                End If

                If data_row89("bill24") <> "" Then
                    name10 = Modify_table(data_row89("bill24"))
                    name10 = Modify_table(name10)
                    name10 = Modify_table(name10)

                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)
                End If

                If data_row89("bill86") <> "" Then
                    ' name10 is reused for bill24, bill86 and bill89. Each block finishes its
                    ' three deletes before the next block overwrites the name, so each deletes
                    ' from its own account.
                    name10 = Modify_table(data_row89("bill86"))
                    name10 = Modify_table(name10)
                    name10 = Modify_table(name10)

                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)
                End If

                If data_row89("bill89") <> "" Then
                    name10 = Modify_table(data_row89("bill89"))
                    name10 = Modify_table(name10)
                    name10 = Modify_table(name10)

                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", lod_branch_ar)
                    delet_record90(name10, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", lod_branch_ar)
                End If

            End If

            ' Header accounts of the old invoice are m_center, the VAT account in bill97, opp_aco
            ' and m_discount. Acc_VAT is replaced from bas186 after the deletes, so this value
            ' serves only to remove old postings.
            m_center = Modify_table(data_row89("m_center"))
            m_center = Modify_table(m_center)
            m_center = Modify_table(m_center)

            Acc_VAT = Modify_table(data_row89("bill97"))
            Acc_VAT = Modify_table(Acc_VAT)
            Acc_VAT = Modify_table(Acc_VAT)

            ' rr holds the opp_aco account, whose postings are cleared along with the other header
            ' accounts after the line loop.
            Dim rr = Modify_table(data_row89("opp_aco"))
            rr = Modify_table(rr)
            rr = Modify_table(rr)

            m_discount = Modify_table(data_row89("m_discount"))
            m_discount = Modify_table(m_discount)
            m_discount = Modify_table(m_discount)

            ' Old stock movements are removed according to the line kind stored in sum6. Kind 1
            ' clears fdiscount 0, 1 and 2. Kind 4 clears fdiscount 2 for each component listed in
            ' drarador009 under taa01 and for the item itself. Kind 5 clears fdiscount 2 for the
            ' item and the postings on its kind account. Each call runs once per invoice kind: i1,
            ' i2 and i18.
            For j As Integer = 0 To kk89
                ' The loop overwrites data_row89 and ends on row kk89 again. The branch bill40
                ' read after the loop therefore comes from the same last row used for the header.
                data_row89 = data_set89.Tables(0).Rows(j)
                name1 = Get_t(data_row89("material"), 3)
                ' A sum6 value other than 1, 4 or 5 matches no branch, so no stock movement is
                ' removed for that line.
                num1 = data_row89("sum6")

                If num1 = 1 Then
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "0", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "0", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "0", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "1", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "1", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "1", "mat19", data_row89("bill40"))


                ElseIf num1 = 4 Then

                    ' Components come from drarador009 rows whose taa01 equals this line's
                    ' material. Each component's table is taa05 passed through Get_t with 2, the
                    ' same conversion used when component movements are written.
                    query3 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material").ToString())
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' With no component rows kk3 is -1 and the inner loop never runs; the item's
                    ' own movements are still cleared after it.
                    For jj As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        name60 = data_row3("taa05")
                        name60 = Get_t(name60, 2)

                        delet_record90(name60, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89("bill40"))
                        delet_record90(name60, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89("bill40"))
                        delet_record90(name60, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89("bill40"))
                    Next

                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89("bill40"))

                ElseIf num1 = 5 Then
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89("bill40"))
                    delet_record90(name1, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89("bill40"))

                    ' The account named in the line's kind column gets the same threefold
                    ' Modify_table conversion before its postings are cleared for each kind.
                    kind_acc = Modify_table(data_row89("kind"))
                    kind_acc = Modify_table(kind_acc)
                    kind_acc = Modify_table(kind_acc)
                    delet_record90(kind_acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(kind_acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(kind_acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))


                End If

            Next

            ' Header-level postings are cleared after the line loop, using the branch bill40 of
            ' the last bill2 row.
            delet_record90(m_center, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(m_center, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(m_center, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            ' The daily table takes its filters in a different order: daily7 holds the kind and
            ' daily8 the invoice number, with daily13 = "1" and the branch in daily10.
            delet_record90("daily", "daily7", "i1", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89("bill40"))
            delet_record90("daily", "daily7", "i2", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89("bill40"))
            delet_record90("daily", "daily7", "i18", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89("bill40"))

            delet_record90(m_discount, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(m_discount, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(m_discount, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            delet_record90(rr, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(rr, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(rr, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            ' The bill2 rows go last. Their data was already copied into data_set89, so removing
            ' them does not disturb the reads above; bnumber again gets Modify_num to match the
            ' select.
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i1", "bill31", "1", "bill40", data_row89("bill40"))
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i2", "bill31", "1", "bill40", data_row89("bill40"))
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i18", "bill31", "1", "bill40", data_row89("bill40"))


            Lap_datagridveiw1()

            ' Accounts for the new postings come from settings. m_count1 from bas163 takes kind 1
            ' and 4 line values, Acc_VAT from bas186 the VAT, and m_count2 from bas183 the
            ' discount.
            m_count1 = Modify_table(bas163)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)


            Acc_VAT = Modify_table(bas186)
            Acc_VAT = Modify_table(Acc_VAT)
            Acc_VAT = Modify_table(Acc_VAT)

            m_count2 = Modify_table(bas183)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)

            ' dis is reset before the loop. desc takes the invoice discount from Label17, or 0
            ' when the label is empty.
            dis = 0
            If Label17.Text = "" Then
                desc = 0
            Else
                desc = Label17.Text
            End If

            ' drawer runs only when SwitchButton1 is off.
            If SwitchButton1.Value = False Then
                drawer()
            End If

            ' net gathers profit over all grid rows and is written to the new bill2 rows after the
            ' loop, so it must start at 0 here.
            net = 0


            ' Grid rows 0 to cr11 are processed in order. Each row's bill2 line, stock movements
            ' and postings are written before the next row starts.
            For i = 0 To cr11

                ' raes is 1 for grid row 0 and 0 for the rest, and it goes into the bill2 insert.
                ' Only row 0 can carry 1, and if that row is skipped as empty, no line does.
                If i = 0 Then
                    raes = 1
                Else
                    raes = 0
                End If

                Try
                    ' A row counts as empty (pio = 1) when Column2 is blank or its value cannot be
                    ' read, for example when the cell holds Nothing and ToString throws. Empty
                    ' rows skip every insert and posting but still reach Up_date_mat.
                    mat1 = DataGridView1.Rows(i).Cells("Column1").Value
                    name13 = DataGridView1.Rows(i).Cells("Column2").Value.ToString
                    If name13 = "" Then
                        pio = 1
                    Else
                        pio = 0
                    End If
                Catch ex As Exception
                    pio = 1
                End Try
                'قص المخزن
                Dim gd As Integer
                ' Each grid row rewrites its own bill2 line and stock movement. gd, read from
                ' mchek, picks the path. 1 is a plain item. 4 also writes one movement per
                ' component listed in drarador009. 5 also posts the line value to the item's own
                ' trem9 account and adds it to mmed_all.
                If pio <> 1 Then
                    ' The item is found by mnumber, trem10 or trem11. Its settings load only when
                    ' exactly one row matches. With no match or several, gd, the unit names,
                    ' factors and trem9 keep the previous row's values, because VB keeps a
                    ' loop-local variable declared without an initializer across passes, and the
                    ' others are declared outside the loop.
                    query3 = "select * from treetable1 where mnumber = @mnumber or  trem10 = @mnumber or trem11 = @mnumber"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", If(mat1, ""))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)

                        ' mchek selects the write path below, and mcom goes into every insert.
                        ' sub1 and sub2 are the quantity factors for the second and third units,
                        ' and trem9 is the item's own account used by kind 5.
                        gd = data_row3("mchek")
                        name145 = data_row3("mcom")
                        m_pric4_A = data_row3("sub1")
                        m_pric4_B = data_row3("sub2")

                        unite1 = data_row3("unite1")
                        unite2 = data_row3("unite2")
                        unite3 = data_row3("unite3")

                        name113 = data_row3("trem9")
                        name114 = data_row3("trem9")

                    End If

                    ' name2 is the item's stock table. mmed, from get_mmed for datese, is scaled
                    ' by the unit factor in the branch below.
                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                    mmed = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)

                    ' The chosen unit sets the factor: 1 for unite1, sub1 for unite2 and sub2 for
                    ' unite3. Take sub1 = 12, Column3 = 2, Column7 = 60, Column9 = 54 and mmed =
                    ' 4. Then count_qty = 24, price_uint = 5, mm3 = 48, prof = (54 - 48) * 2 = 12
                    ' and per1 = 6 * 100 / 60 = 10.
                    If DataGridView1.Rows(i).Cells("Column4").Value = unite1 Then
                        count_qty = Val(DataGridView1.Rows(i).Cells("Column3").Value) * 1
                        price_uint = DataGridView1.Rows(i).Cells("Column7").Value / 1
                        mm2 = DataGridView1.Rows(i).Cells("Column9").Value
                        mm3 = mmed * (1)
                        gold_mmed1 = gold_mmed1 + mm3
                        prof = (mm2 - mm3) * DataGridView1.Rows(i).Cells("Column3").Value
                        net = net + prof
                        mm4 = (mm2 - mm3)
                        ' per1 is 100 when mmed is 0 and 0 when the margin is 0. Otherwise it is
                        ' the margin as a percentage of Column7.
                        If mmed = 0 Then
                            per1 = 100
                        ElseIf mm4 = 0 Then
                            per1 = 0
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                            per1 = 0
                        ElseIf Val(DataGridView1.Rows(i).Cells("Column7").Value) <> 0 Then
                            per1 = (mm4 * 100) / (Val(DataGridView1.Rows(i).Cells("Column7").Value))
                        Else
                            per1 = 0
                        End If
                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite2 Then
                        count_qty = Val(DataGridView1.Rows(i).Cells("Column3").Value) * m_pric4_A
                        price_uint = DataGridView1.Rows(i).Cells("Column7").Value / m_pric4_A
                        mm2 = DataGridView1.Rows(i).Cells("Column9").Value
                        mm3 = mmed * (m_pric4_A)
                        gold_mmed1 = gold_mmed1 + mm3
                        prof = (mm2 - mm3) * DataGridView1.Rows(i).Cells("Column3").Value
                        net = net + prof
                        mm4 = (mm2 - mm3)
                        If mmed = 0 Then
                            per1 = 100
                        ElseIf mm4 = 0 Then
                            per1 = 0
                        Else
                            per1 = (mm4 * 100) / (Val(DataGridView1.Rows(i).Cells("Column7").Value))
                        End If

                    ElseIf DataGridView1.Rows(i).Cells("Column4").Value = unite3 Then
                        count_qty = Val(DataGridView1.Rows(i).Cells("Column3").Value) * m_pric4_B
                        price_uint = DataGridView1.Rows(i).Cells("Column7").Value / m_pric4_B
                        mm2 = DataGridView1.Rows(i).Cells("Column9").Value
                        mm3 = mmed * (m_pric4_B)
                        gold_mmed1 = gold_mmed1 + mm3
                        prof = (mm2 - mm3) * DataGridView1.Rows(i).Cells("Column3").Value
                        net = net + prof
                        mm4 = (mm2 - mm3)
                        If mmed = 0 Then
                            per1 = 100
                        ElseIf mm4 = 0 Then
                            per1 = 0
                        Else
                            per1 = (mm4 * 100) / (Val(DataGridView1.Rows(i).Cells("Column7").Value))
                        End If

                    End If

                    ' Values are rounded by formatting with counts4 and parsing back, and per1 is
                    ' kept to two decimals with N2. net is re-rounded after each row, so the total
                    ' is rounded step by step.
                    price_uint = CDbl(price_uint.ToString(counts4))
                    prof = CDbl(prof.ToString(counts4))
                    net = CDbl(net.ToString(counts4))
                    per1 = CDbl(per1.ToString("N2"))

                    ' mm5 is total4 minus this row's base-unit quantity. It goes into both the
                    ' bill2 insert and the stock insert.
                    mm5 = total4 - count_qty
                    mm5 = CDbl(mm5.ToString(counts4))

                    ' dis is the line's total discount and raes1 the per-unit one. Column7 = 60,
                    ' Column9 = 54 and quantity 2 give dis = 12 and raes1 = 6.
                    dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    dis = CDbl(dis.ToString(counts4))

                    raes1 = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value)
                    raes1 = CDbl(raes1.ToString(counts4))

                    ' defaa and defaa1 are set to 0 for each row before being passed to the bill2
                    ' insert.
                    defaa = 0
                    defaa1 = 0

                    ' Kind 1 writes the bill2 line through Insert_record170 and one stock movement
                    ' into name2. The bill2 line carries gd, name113 and count_qty among its
                    ' values.
                    If gd = 1 Then

                        Insert_record170("bill2", Modify_num(now_number_bill67), "", name145, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim(), bas160, "", DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column16").Value, Label42.Text, Label17.Text, 0, dis, raes1, gd, name113, count_qty, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text.Trim, mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text.Trim, 1, 0, net, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, Label30.Text, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ToolStripComboBox5.Text, stor_en, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 1, TextBox5.Text.Trim(), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim(), TextBox7.Text.Trim(), "", "", "", "", "", "", "", "", "", Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim(), Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim(), Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, user_name, "", bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", DataGridView1.Rows(i).Cells("Column12").Value, tot_af_d, tot_af_Vat, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column25").Value, "", DataGridView1.Rows(i).Cells("Column26").Value, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column27").Value, Val(Label60.Text), "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, Label60.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        Insert_record(name2, now_number_bill67, "", name145, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, raes1, 0, 0, count_qty, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, ToolStripComboBox5.Text, "", "", 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                    ElseIf gd = 4 Then

                        ' Kind 4 writes the same bill2 line and item movement as kind 1, then adds
                        ' one movement for each component.
                        Insert_record170("bill2", Modify_num(now_number_bill67), "", name145, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, "", DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column16").Value, Label42.Text, Label17.Text, 0, dis, raes1, gd, name113, count_qty, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text.Trim, mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text.Trim, 1, 0, net, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, Label30.Text, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, stor_en, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 1, TextBox5.Text.Trim(), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim(), TextBox7.Text.Trim(), "", "", "", "", "", "", "", "", "", Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim(), Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim(), Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, user_name, "", bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", DataGridView1.Rows(i).Cells("Column12").Value, tot_af_d, tot_af_Vat, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column25").Value, "", DataGridView1.Rows(i).Cells("Column26").Value, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column27").Value, Val(Label60.Text), "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, Label60.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        Insert_record(name2, now_number_bill67, "", name145, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, raes1, 0, 0, count_qty, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, ToolStripComboBox5.Text, "", "", 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                        ' In this write path, components are looked up by taa03 equal to the grid
                        ' item code in Column1.
                        query3 = "select * from drarador009 where taa03 = @taa03"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", Convert.ToString(DataGridView1.Rows(i).Cells("Column1").Value))
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For j As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(j)
                            name60 = data_row3("taa05")
                            ' taa06 (qou) multiplies the item quantity, taa07 is the component's
                            ' unit, and taa08 (num60) is the per-unit price written on the
                            ' movement.
                            qou = data_row3("taa06")
                            unite = data_row3("taa07")
                            num60 = Val(data_row3("taa08"))

                            ' The component's unit names and factors are read by mname. As with
                            ' the item lookup, they load only on exactly one match and otherwise
                            ' keep earlier values.
                            strSQL14 = "select * from treetable1 where mname = @mname"
                            data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
                            data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", name60)
                            data_set14 = New DataSet()
                            data_adapter14.Fill(data_set14)
                            kk14 = data_set14.Tables(0).Rows.Count - 1
                            If kk14 = 0 Then
                                data_row14 = data_set14.Tables(0).Rows(kk14)

                                pric1 = data_row14("sub1")
                                pric2 = data_row14("sub2")

                                c_unite1 = data_row14("unite1")
                                c_unite2 = data_row14("unite2")
                                c_unite3 = data_row14("unite3")

                            End If

                            ' mmed3 comes from get_mmed for the component code taa04 at datese,
                            ' and the unit branch scales it into mm1.
                            mmed3 = get_mmed(data_row3("taa04"), datese, 2)

                            ' price_C is the component's value for this line. num60 = 5, qou = 3
                            ' and quantity 2 give 30, which is then rounded with countn.
                            price_C = (num60 * qou) * (DataGridView1.Rows(i).Cells("Column3").Value)
                            price_C = CDbl(Format(price_C, countn))

                            ' ab2 = qou × quantity is the component quantity written to the
                            ' movement, and ac2 also applies the unit factor. A unit matching none
                            ' of c_unite1 to c_unite3 leaves these values from the previous
                            ' component.
                            If unite = c_unite1 Then
                                ab2 = qou * (DataGridView1.Rows(i).Cells("Column3").Value)
                                ac2 = ((qou * DataGridView1.Rows(i).Cells("Column3").Value) * 1)
                                mm1 = mmed3 * (1)

                                tqm2 = (count_qty * ac2)
                                tqm3 = (DataGridView1.Rows(i).Cells("Column3").Value * ac2)
                                tqm4 = (DataGridView1.Rows(i).Cells("Column14").Value * ac2)
                            ElseIf unite = c_unite2 Then
                                ab2 = qou * (DataGridView1.Rows(i).Cells("Column3").Value)
                                ac2 = ((qou * DataGridView1.Rows(i).Cells("Column3").Value) * pric1)
                                mm1 = mmed3 * (pric1)

                                tqm2 = (count_qty * ac2)
                                tqm3 = (DataGridView1.Rows(i).Cells("Column3").Value * ac2)
                                tqm4 = (DataGridView1.Rows(i).Cells("Column14").Value * ac2)
                            ElseIf unite = c_unite3 Then
                                ab2 = qou * (DataGridView1.Rows(i).Cells("Column3").Value)
                                ac2 = ((qou * DataGridView1.Rows(i).Cells("Column3").Value) * pric2)
                                mm1 = mmed3 * (pric2)

                                tqm2 = (count_qty * ac2)
                                tqm3 = (DataGridView1.Rows(i).Cells("Column3").Value * ac2)
                                tqm4 = (DataGridView1.Rows(i).Cells("Column14").Value * ac2)
                            End If
                            ' The mname lookup above needs the raw taa05 name, so the Get_t
                            ' conversion comes after it. The converted name is the table the
                            ' movement goes into, the same one the kind 4 delete path clears.
                            name60 = Get_t(name60, 2)
                            gold_mmwd = (mmed3) * (tqm3)

                            ' The component movement uses num60 as its price, and ab2 with the
                            ' component unit in place of the item's quantity and unit. The
                            ' remaining values are those of the item line.
                            Insert_record(name60, now_number_bill67, "", name145, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, num60, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, raes1, 0, 0, ab2, 0, num60, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, bas161, price_C, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, ab2, unite, ToolStripLabel3.Text, 1, per1, 0, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, ToolStripComboBox5.Text, "", "", 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)

                        Next

                    ElseIf gd = 5 Then


                        ' Kind 5 writes the bill2 line and item movement as kind 1 does; its value
                        ' is posted to the item's own account further down.
                        Insert_record170("bill2", Modify_num(now_number_bill67), "", name145, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox3.Text.Trim, bas160, "", DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column9").Value, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column16").Value, Label42.Text, Label17.Text, 0, dis, raes1, gd, name113, count_qty, 0, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text.Trim, mmed4, "", "", TextBox2.Text.Trim, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, 0, net, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, ToolStripComboBox3.Text.Trim, bas163, bas183, bas184, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label3.Text, DataGridView1.Rows(i).Cells("Column21").Value, Label18.Text, Label30.Text, 0, "", "", "", "", defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, 0, datese, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, stor_en, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", 0, 0, 1, TextBox5.Text.Trim(), Label20.Text, "", "", "", "", "", "", ToolStripComboBox1.Text, "", "", "", "", raes, "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column18").Value, ToolStripComboBox2.Text, "", TextBox6.Text.Trim(), TextBox7.Text.Trim(), "", "", "", "", "", "", "", "", "", Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim(), Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text, Val(TextBox29.Text.Trim), card_acc2, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, DataGridView1.Rows(i).Cells("Column11").Value, order67, "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", TextBox8.Text.Trim, user_name, "", bas579, Val(TextBox10.Text.Trim), bas186, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", DataGridView1.Rows(i).Cells("Column12").Value, tot_af_d, tot_af_Vat, "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column25").Value, "", DataGridView1.Rows(i).Cells("Column26").Value, "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column27").Value, Val(Label60.Text), "", "", "", "", "", "", "", "", "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, DataGridView1.Rows(i).Cells("Column27").Value, Label60.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        Insert_record(name2, now_number_bill67, "", name145, ToolStripComboBox3.Text.Trim, bas183, ComboBox3.Text, TextBox3.Text.Trim, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, 0, DataGridView1.Rows(i).Cells("Column9").Value, 0, 0, DataGridView1.Rows(i).Cells("Column16").Value, 0, 0, 0, dis, raes1, 0, 0, count_qty, count_qty, DataGridView1.Rows(i).Cells("Column7").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column8").Value, mm5, datese, KIND_BA, KIND_A, Label13.Text, mmed4, "", "", 2, bas161, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox2.Text, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, 1, per1, 0, price_uint, mmed, 0, ToolStripComboBox6.Text, 0, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, ToolStripComboBox5.Text, "", "", 0, 0, "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", KIND_E, KIND_R, KIND_BE, ToolStripComboBox5.Text, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, 0, 0, ToolStripComboBox1.Text.Trim, 0)
                    End If


                    ' When the invoice currency in ComboBox3 equals bas42, mmed_acc is quantity ×
                    ' price and mmed_ac2 becomes 0, since Nothing assigned to a Decimal is 0.
                    ' Otherwise mmed_acc is converted by the TextBox3 rate and mmed_ac2 keeps the
                    ' unconverted value: quantity 2, price 60 and rate 3.75 give 450 and 120.
                    If bas42 = ComboBox3.Text Then

                        mmed_acc = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                        mmed_ac2 = Nothing
                    Else
                        mmed_acc = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox3.Text.Trim
                        mmed_ac2 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    End If

                    ' Kind 1 and 4 line values are posted to m_count1 only. The daily table gets
                    ' one combined bas163 entry after the loop, reduced by what kind 5 lines
                    ' already posted.
                    If gd = 1 Or gd = 4 Then
                        Insert_record1(m_count1, "0", mmed_acc, name25, name145, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, mmed_ac2, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                    ElseIf gd = 5 Then

                        ' name113 was written unconverted into the bill2 line above and is
                        ' converted only now, for the account posting.
                        name113 = Modify_table(name113)
                        name113 = Modify_table(name113)
                        name113 = Modify_table(name113)


                        ' The kind 5 posting uses the same amounts as the m_count1 posting, but it
                        ' goes to the item's own trem9 account.
                        Insert_record1(name113, "0", mmed_acc, name25, name145, datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", 0, mmed_ac2, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                        ' The daily entry uses name114, the unconverted trem9. Its amount is added
                        ' to mmed_all so the remainder entry after the loop leaves it out.
                        Insert_record9("daily", "0", mmed_acc, name114, "", datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "1", "", "", "", "", "", "", "")

                        mmed_all = mmed_all + mmed_acc
                    End If
                End If


55:
                ' Up_date_mat runs for every grid row, empty ones included. DoEvents lets the form
                ' repaint and handle pending messages while the loop runs.
                Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)
                System.Windows.Forms.Application.DoEvents()
            Next
            ' Matches on bnumber, branch and orderz, as at 64. Every bill2 row of this invoice gets
            ' the new gprof and perprof.
            strSQL19 = "select * from bill2 where bnumber = @bnumber and bill40 = @bill40 and orderz = @orderz and bill31='1'"
            ' This time the branch comes from ToolStripComboBox1 rather than lod_branch_ar,
            ' matching the branch value passed to the new bill2 inserts.
            data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill67))
            data_adapter19.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox1.Text)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@orderz", If(old_orderz, ""))
            data_set19 = New DataSet()
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(i)


                ' pre_invoce is profit as a share of the invoice total in Label13: net 12 on a
                ' total of 240 gives 5. A total of 0 or less gives 0, and the value is the same
                ' for every row.
                If Label13.Text > 0 Then
                    pre_invoce = (net * 100) / Label13.Text
                    pre_invoce = CDbl(pre_invoce.ToString("N2"))
                Else
                    pre_invoce = 0
                End If

                ' Each row is matched by its serial and gets gprof = net and perprof = pre_invoce.
                Update_record9("bill2", "gprof", net, "perprof", pre_invoce, "serial", data_row19("serial"))

            Next

            ' Invoice totals are converted by the TextBox3 rate: Label13 is the total, Label17 the
            ' discount, Label42 the VAT, and Label3 the amount compared with mmed_all below.
            tot_value = Label13.Text * TextBox3.Text.Trim

            tot_discount1 = Label17.Text * TextBox3.Text.Trim
            tot_discount1_Vat = Label42.Text * TextBox3.Text.Trim
            sum_tot_af_inv = Label3.Text * TextBox3.Text.Trim


            ' A nonzero discount posts to m_count2, with a daily entry on bas183. The amount sits
            ' in the slot before the zero, the reverse of the line postings.
            If Val(Label17.Text) <> "0" Then
                Insert_record1(m_count2, tot_discount1, "0", "", name29 & " ", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", tot_discount1, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")
                Insert_record9("daily", tot_discount1, "0", bas183, "", datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, old_orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
            End If

            ' Whatever the kind 5 lines did not cover goes to bas163 in the daily table. With a
            ' converted total of 1000 and 300 posted by kind 5 lines, 700 is posted. With no kind
            ' 5 lines the full 1000 is posted, and equal sums post nothing.
            If mmed_all <> sum_tot_af_inv Then
                If mmed_all > 0 Then

                    Insert_record9("daily", "0", sum_tot_af_inv - mmed_all, bas163, "", datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                ElseIf mmed_all = 0 Then
                    Insert_record9("daily", "0", sum_tot_af_inv, bas163, "", datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

                End If
            End If
            ' When bas653 is "1", the converted VAT goes to Acc_VAT (taken from bas186), with a
            ' matching daily entry on bas186.
            If bas653 = "1" Then


                Insert_record1(Acc_VAT, "0", tot_discount1_Vat, "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                Insert_record9("daily", "0", tot_discount1_Vat, bas186, "", datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, old_orderz, 0, 0, 0, "", 0, Label13.Text, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")
            End If


            ' The payment side depends on KIND_R. i2 with depk 0 posts the converted total to
            ' box_N and to the ToolStripComboBox6 account in the daily table. i2 with depk 2 posts
            ' nothing. i18 splits the payment over three card amounts and a box_N amount.
            If KIND_R = "i2" And depk = 0 Then

                Insert_record1(box_N, tot_value, "0", "", "", datese, now_number_bill67, KIND_A, "", 0, old_orderz, 0, "", 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, "", "1", "", "", "", "", "")

                Insert_record9("daily", tot_value, "0", ToolStripComboBox6.Text, "", datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, old_orderz, 0, 0, 0, "", Label13.Text, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text, "2", ToolStripComboBox2.Text, 1, "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" Then
                ' Each amount is converted by the rate through Val, so empty or non-numeric text
                ' counts as 0 and that part is skipped.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox3.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox3.Text.Trim)

                If tqm22 <> 0 Then
                    ' cus_card1 and cus_card2 build the two description texts around the number
                    ' entered in TextBox9.
                    cus_card1 = " رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض" & "(" & TextBox9.Text.Trim & ")"
                    decl = cus_card1
                    ' The card amount goes to bank1_acc and to card_acc1 in the daily table. A
                    ' commission follows only when per_bank1 is above 0.
                    Insert_record1(bank1_acc, tqm22, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox22.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")

                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox22.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    ' Commission is amount × rate, capped at Top_acc1 × rate when a cap is set and
                    ' reached. With rate 0.02 and cap 2000, an amount of 5000 gives 40 and 1000
                    ' gives 20. The result is formatted with countn, and no rate gives "0".
                    If per_bank1 > 0 Then
                        If Top_acc1 > 0 Then
                            If (tqm22 >= Top_acc1) Then
                                per_ss = Top_acc1 * per_bank1
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = (tqm22) * per_bank1
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = (tqm22) * per_bank1
                            per_ss = Format(per_ss, countn)
                        End If

                    Else
                        per_ss = "0"
                    End If

                    ' The commission is taken from the converted amount, so it is already in local
                    ' currency.

                    If per_ss > 0 Then
                        ' A positive commission makes four entries: on bank1_acc with the amount
                        ' in the second slot, on bank1_Commission in the first, and a daily pair
                        ' on per_acc1 and card_acc1 in opposite slots.
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", cus_card2, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If
                End If
                ' The second card repeats the first with TextBox24, TextBox25, the bank2 fields
                ' and Top_acc2, but its daily description decl is cus_card2.
                If tqm25 <> 0 Then
                    cus_card1 = " رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض" & "(" & TextBox24.Text.Trim & ")"
                    decl = cus_card2
                    Insert_record1(bank2_acc, tqm25, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox25.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then
                        If Top_acc2 > 0 Then
                            If (tqm25 >= Top_acc2) Then
                                per_ss = Top_acc2 * per_bank2
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = (tqm25) * per_bank2
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = (tqm25) * per_bank2
                            per_ss = Format(per_ss, countn)
                        End If

                    Else
                        per_ss = "0"
                    End If


                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", cus_card2, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If

                End If
                ' The third card does the same with TextBox26, TextBox27, the bank3 fields and
                ' Top_acc3.
                If tqm27 <> 0 Then
                    cus_card1 = " رقم التفويض" & "(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة رقم التفويض" & "(" & TextBox26.Text.Trim & ")"
                    decl = cus_card2
                    Insert_record1(bank3_acc, tqm27, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox27.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then
                        If Top_acc3 > 0 Then
                            If (tqm27 >= Top_acc3) Then
                                per_ss = Top_acc3 * per_bank3
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = (tqm27) * per_bank3
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = (tqm27) * per_bank3
                            per_ss = Format(per_ss, countn)
                        End If

                    Else
                        per_ss = "0"
                    End If


                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", cus_card2, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", per_ss, 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", 0, per_ss, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                    End If

                End If
                ' The TextBox29 amount posts to box_N. ComboBox18's text serves as the description
                ' there and as the account of the daily entry.
                If tqm29 <> 0 Then
                    cus_card1 = ComboBox18.Text

                    Insert_record1(box_N, tqm29, "0", Label40.Text, cus_card1, datese, now_number_bill67, KIND_A, "", 0, orderz, 0, "", 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, datese, "", "", ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "", "1", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill67, KIND_A, Me.ToolStripLabel3.Text, 1, 0, orderz, 0, 0, 0, "", Val(TextBox29.Text.Trim), 0, ComboBox3.Text, TextBox3.Text.Trim, KIND_E, KIND_R, now_number_bill67, datese, ToolStripComboBox1.Text.Trim, "2", ToolStripComboBox2.Text.Trim, "1", "", "", "", "", "", "", "")
                End If

            End If


            ' net1 is profit after the invoice discount, and per is its share of the total. net
            ' 12, discount 2 and total 240 give 4.17 after N2; a total of 0 gives 0.
            net1 = (net - Label17.Text)
            If Label13.Text = 0 Then
                per = 0
            Else
                per = (net1 * 100) / (Label13.Text.Trim)
            End If
            per = CDbl(per.ToString("N2"))

            ' Setting lod_branch_ar to the branch just saved lets the next update's first query
            ' find these rows.
            ToolStripLabel9.Text = user_name
            branch_ar = ToolStripComboBox1.Text
            lod_branch_ar = ToolStripComboBox1.Text

            ' The success message follows the same msg1_67 and close_lan rules as the opening
            ' prompt.
            If msg1_67 <> 5 Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("لقد تم تعديل الفاتورة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Your invoice has been successfully modified", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                End If
            End If
            Exit Sub
        Catch ex As Exception
            ' Any exception shows its message and ends the method. Deletes and inserts that ran
            ' before it are not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3068")
        Finally

            ' Runs on every exit: after success, on the early Exit Sub when no rows are found, and
            ' after an exception.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
