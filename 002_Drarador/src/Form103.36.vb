' Loads one bill from the billt1 table into the form, where a bill is the set of billt1 rows that
' share a bnumber. Tyt first checks the requested number. With ucda "1" it checks the owner
' (bname); otherwise it checks whether brank is above urank. Either way it may switch to another
' bill, or show a message and restore the current number. It then fills the header controls,
' payment state and grid, or resets the form to an empty new bill when no row has that number.
' Form-level flags such as first, dao, ado, dg_doo and dooo_103 are toggled around assignments,
' and now_number_bill, branch_A, branch_e, depk, acc11 and dt2 are left set for other code on the
' form.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' tt1 is the requested bill number as text, and it may be replaced by another number before
    ''' loading. Every exit, early or by exception, passes through Finally, so the wait cursor set
    ''' on the next line is always restored.
    ''' </summary>
    Sub Tyt(tt1 As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Val reads only the leading number, so empty or non-numeric text gives 0 and returns
            ' here, while "12abc" reads as 12.
            If Val(tt1) < 1 Then Exit Sub
            ' first is held at "1" only while the grid is cleared, and is set to "0" again at the
            ' end of a full load.
            first = "1"
            Cler_datagrid()
            first = "0"

            ' With ucda "1", a bill is checked against its owner (bname). Otherwise only its brank
            ' is compared with urank.
            If ucda = "1" Then
                dd1 = Val(tt1)
                ' Every bnumber lookup uses the number after Module1.Modify_num, so the parameters
                ' carry the transformed value rather than the typed one.
                Dim gg = Module1.Modify_num(dd1)
                dd = gg

                strSQL19 = "select * from billt1 where bnumber = @bnumber "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", "" & dd)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                ' kk19 is the index of the last matching row, or -1 when no row has this number.
                ' In that case tt1 stays as typed, and the load below shows an empty new bill.
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' Only a bill owned by someone else starts the search; the user's own bill
                    ' loads as requested, with no rank check in this branch.
                    If user_name <> data_row19("bname") Then
                        If btm = "1" Then
                            ' The btm "1" query sorts ascending and the btm 2 query descending, and
                            ' the last row is taken. So btm "1" lands on this user's nearest lower
                            ' bill, and btm 2 on their nearest higher bill. With this user's bills 3, 5
                            ' and 9 and a request for 7, btm "1" gives 5 and btm 2 gives 9.
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                        ElseIf btm = 2 Then
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"

                        End If
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", "" & user_name)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", "" & dd)
                        ' urank is passed as text, and brank <= @brank keeps only bills at or
                        ' below this user's rank.
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", "" & urank)
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ' The found number goes to the toolbar box and back into tt1, so
                            ' everything from now_number_bill onward loads the substituted bill.
                            ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", vbMsgBoxRight + vbInformation, "تنبيه")
                            ' With nothing found, the toolbar box returns to the bill already
                            ' shown and the form is not reloaded.
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            Else
                dd1 = Val(tt1)
                Dim gg = Module1.Modify_num(dd1)
                dd = gg

                strSQL19 = "select * from billt1 where bnumber = @bnumber "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", "" & dd)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' A bill ranked above the user is replaced by the nearest lower-numbered bill
                    ' of any owner whose brank is within urank. Ascending order plus the last row
                    ' gives, for allowed bills 2, 4 and 8 and a request for 6, bill 4.
                    If urank < data_row19("brank") Then
                        strSQL20 = "select * from billt1 where bnumber < @bnumber and brank <= @brank order by bnumber"
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", "" & dd)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", "" & urank)
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", vbMsgBoxRight + vbInformation, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' From here tt1 is final: now_number_bill takes its numeric value, and dd takes its
            ' Modify_num form for the lookup below.
            now_number_bill = Val(tt1)

            dd = now_number_bill

            Dim kkB = Module1.Modify_num(dd)
            dd = kkB

            ' This query only tests that billt1 holds at least one row. When the table is empty,
            ' the whole load, the grid totals and the toolbar enabling below are skipped.
            strSQL18 = "select top 1 * from billt1 order by bnumber DESC"
            data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 >= 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)

                strsql15 = "select * from billt1 where bnumber = @bnumber "
                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", "" & dd)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                ' Each billt1 row with this bnumber is one line of the bill. kk15 is the last
                ' index, or -1 when the number has no rows yet.
                kk15 = data_set15.Tables(0).Rows.Count - 1

                ' No rows means a new number: the form is reset to defaults (bas42, bas377,
                ' quantity "1", zero totals), the new-bill label is shown and the grid is cleared.
                If kk15 < 0 Then
                    ToolStripLabel4.Visible = False
                    ToolStripLabel5.Visible = True
                    ToolStripButton2.Enabled = False
                    DateTimePicker1.Value = Now
                    ComboBox3.Text = bas42
                    ComboBox11.Text = bas377
                    TextBox1.Text = "1"
                    TextBox2.Text = ""
                    TextBox28.Text = ""
                    TextBox50.Text = ""
                    Label29.Text = "0"
                    TextBox7.Text = ""
                    TextBox43.Text = ""
                    TextBox44.Text = ""
                    Label111.Text = ""
                    TextBox3.Text = ""
                    TextBox15.Text = ""
                    TextBox4.Text = ""
                    ComboBox19.Text = ""

                    ToolStripLabel3.Text = user_name
                    ToolStripLabel9.Text = ""
                    Label22.Text = 0
                    Label2.Text = "0"
                    Label26.Text = "0"
                    TextBox17.Text = "0"
                    TextBox8.Text = "0"
                    TextBox18.Text = "0"
                    TextBox6.Text = "0"
                    DomainUpDown1.Text = "1"
                    Label41.Text = "0"
                    Cler_datagrid()
                ElseIf kk15 >= 0 Then
                    ' The header controls are filled from the last row, kk15, and that same row is
                    ' in data_row15 again after the grid loop.
                    data_row15 = data_set15.Tables(0).Rows(kk15)
                    ToolStripLabel5.Visible = False
                    ToolStripLabel4.Visible = False

                    now_number_bill = Val(data_row15("bnumber"))
                    old_orderz = Val(data_row15("orderz"))

                    ' ado stays "1" only while TextBox2 and TextBox20 are filled, and is back to
                    ' "0" before any other control changes.
                    ado = "1"
                    TextBox2.Text = data_row15("acount")
                    TextBox20.Text = data_row15("bill47")

                    ado = "0"
                    TextBox7.Text = data_row15("scubnum")
                    TextBox3.Text = data_row15("declaration")
                    TextBox43.Text = data_row15("bill64")
                    TextBox44.Text = data_row15("bill65")
                    TextBox28.Text = data_row15("bill66")
                    TextBox50.Text = data_row15("bill150")
                    TextBox15.Text = data_row15("bill46")
                    ComboBox19.Text = data_row15("bill7")
                    ' diskind "0", "1" or 2 checks RadioButton1, 3 or 4 and sets the matching
                    ' Button4 caption. close_lan "1" and "3" use the Arabic caption and "2" the
                    ' English one, and any other diskind leaves both untouched.
                    If data_row15("diskind") = "0" Then
                        RadioButton1.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالقيمة"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount"
                        ElseIf close_lan = "3" Then

                            Button4.Text = "خصم بالقيمة"
                        End If
                    ElseIf data_row15("diskind") = "1" Then
                        RadioButton3.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالضرب"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount rate"
                        ElseIf close_lan = "3" Then

                            Button4.Text = "خصم بالضرب"
                        End If
                    ElseIf data_row15("diskind") = 2 Then
                        RadioButton4.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالتقسيم"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount divide"
                        ElseIf close_lan = "3" Then

                            Button4.Text = "خصم بالتقسيم"
                        End If
                    End If
                    ComboBox3.Text = data_row15("sum1")
                    ComboBox11.Text = data_row15("bill50")
                    DomainUpDown1.Text = data_row15("brank")
                    ToolStripComboBox3.Text = data_row15("agent")
                    TextBox1.Text = data_row15("amo2")
                    ComboBox2.Text = data_row15("place")
                    ComboBox13.Text = data_row15("bill25")

                    ToolStripComboBox2.Text = data_row15("bill40")
                    ' branch_A, branch_e, fff1 and fff2 keep the loaded bill's branch and place
                    ' values for other code on the form.
                    branch_A = data_row15("bill40")
                    ToolStripComboBox4.Text = data_row15("bill56")
                    branch_e = data_row15("bill56")

                    ' bill41 is stored in Arabic. With close_lan 2 it is shown under the English
                    ' label, and any other stored value leaves ComboBox14 as it was.
                    If data_row15("bill41") = "أمر تسليم" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox14.Text = "أمر تسليم"
                        ElseIf close_lan = "2" Then
                            ComboBox14.Text = "Order Delivery"
                        End If
                    ElseIf data_row15("bill41") = "مباشر" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox14.Text = "مباشر"
                        ElseIf close_lan = "2" Then
                            ComboBox14.Text = "Direct"
                        End If

                    End If
                    fff1 = data_row15("bill40")
                    fff2 = data_row15("place")

                    ToolStripButton10.Enabled = False
                    ' Either the Arabic payway or the English bill17 can match. Cash and credit
                    ' both set dao to "1" and call Lod_c4, while card calls Lod_c12 without
                    ' touching dao. This runs before ComboBox4 is given its opp_aco value below.
                    If data_row15("payway") = "نقدي" Or data_row15("bill17") = "Cash" Then
                        dao = "1"
                        Lod_c4()
                    ElseIf data_row15("payway") = "آجل" Or data_row15("bill17") = "Credit" Then
                        dao = "1"
                        Lod_c4()
                    ElseIf data_row15("payway") = "بطاقة" Or data_row15("bill17") = "card" Then
                        Lod_c12()
                    End If
                    ComboBox4.Text = data_row15("opp_aco")
                    DateTimePicker1.Text = data_row15("bdate")
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = data_row15("ppu2")
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = data_row15("bill18")
                    End If
                    now_orderz = data_row15("orderz")
                    ToolStripLabel3.Text = data_row15("bname")
                    ToolStripLabel9.Text = data_row15("bill93")
                    text_40 = 2
                    TextBox40.Text = data_row15("bill3")
                    TextBox18.Text = data_row15("ppu4")
                    TextBox6.Text = data_row15("fdiscount")
                    TextBox8.Text = data_row15("transport")
                    Label25.Text = data_row15("amo5")
                    Label22.Text = data_row15("bill1")
                    Label2.Text = data_row15("ppu5")
                    TextBox17.Text = data_row15("price")
                    ' DateTime.Parse throws on text it cannot read, and the Catch then ends the
                    ' load, so the grid and the controls after this point are not filled for that
                    ' bill.
                    DateTimePicker2.Value = DateTime.Parse(data_row15("bill4"))
                    TextBox4.Text = data_row15("bill13")
                    TextBox11.Text = data_row15("bill34")
                    TextBox12.Text = data_row15("bill35")
                    TextBox13.Text = data_row15("bill36")
                    DateTimePicker4.Text = data_row15("bill37")
                    DateTimePicker3.Value = DateTime.Parse(data_row15("bill38"))
                    TextBox14.Text = data_row15("bill39")
                    mtgh4 = data_row15("bill43")
                    ' An empty bill43 falls back to bas249.
                    If mtgh4 = "" Then mtgh4 = bas249
                    ' payway holds the Arabic text and bill17 the English one, and close_lan picks
                    ' which is shown. bill19 and bill20 feed ComboBox12 the same way below.
                    If close_lan = "1" Then
                        ComboBox1.Text = data_row15("payway")
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = data_row15("bill17")
                    ElseIf close_lan = "3" Then
                        ComboBox1.Text = data_row15("payway")
                    End If

                    If close_lan = "1" Then ComboBox12.Text = data_row15("bill19")
                    If close_lan = "2" Then ComboBox12.Text = data_row15("bill20")
                    If close_lan = "3" Then ComboBox12.Text = data_row15("bill19")


                    TextBox9.Text = data_row15("bill22")

                    Label41.Text = data_row15("bill10")
                    ' bill11 sets the payment state: "1" looks for a row in a separate payment
                    ' table, and "0" clears the state. Any other value leaves depk, acc11 and dt2
                    ' as they were and does not change Label99 or TextBox16.
                    If data_row15("bill11") = "1" Then
                        Dim om10 As String
                        om10 = "t"
                        paypay = Module1.Modify_table(d_payment)
                        Dim uark = Module1.Modify_table(paypay)


                        ' The table name is d_payment passed through Modify_table three times in a
                        ' row. The lookup matches this bill number with the price column equal to
                        ' "t".
                        Dim kk10 = Module1.Modify_table(uark)

                        paypay = kk10
                        strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & om10 & "'"
                        data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                        data_set12 = New DataSet
                        data_adapter12.Fill(data_set12)
                        kk12 = data_set12.Tables(0).Rows.Count - 1
                        ' A matching row gives depk 2 with its amla and dedate, and no row gives
                        ' depk "1" with empty values. Label99 copies TextBox17 and TextBox16 takes
                        ' bill10 either way.
                        If kk12 >= 0 Then
                            data_row12 = data_set12.Tables(0).Rows(kk12)
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = data_row15("bill10")
                            depk = 2
                            acc11 = data_row12("amla")
                            dt2 = data_row12("dedate")
                        Else
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = data_row15("bill10")
                            depk = "1"
                            acc11 = ""
                            dt2 = ""
                        End If
                    ElseIf data_row15("bill11") = "0" Then
                        depk = "0"
                        acc11 = ""
                        dt2 = ""
                        Label99.Text = TextBox17.Text
                        TextBox16.Text = "0"
                    End If
                    Dim tyy = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' Prev gets the trimmed account, the bill date as yyyy/MM/dd, ComboBox3's text
                    ' and the orderz value read from the header row.
                    Prev(TextBox2.Text.Trim, tyy, ComboBox3.Text, now_orderz)

                    If TextBox7.Text = "" Then first_update = "0"

                    dooo_103 = 2
                    ' dooo_103 is 2 only while the rows are added. kk15 + 50 rows is 49 more than
                    ' the bill has lines, so a bill with 3 lines has kk15 = 2 and gets 52 rows.
                    DataGridView1.Rows.Add(kk15 + 50)
                    dooo_103 = 1
                    Coloring_rows_DataGridView(DataGridView1)
                    AutoNumberDataGridRows(DataGridView1)

                    ' DoEvents lets pending window messages run before the loop. The loop writes
                    ' line row i of the DataSet to grid row i, using the same index for both.
                    Application.DoEvents()
                    For i = 0 To kk15

                        data_row15 = data_set15.Tables(0).Rows(i)

                        DataGridView1.Rows(i).Cells("Column27").Value = data_row15("bill68")
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row15("amo1")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row15("ppu1")
                        DataGridView1.Rows(i).Cells("Column15").Value = data_row15("bill12")

                        DataGridView1.Rows(i).Cells("Column12").Value = data_row15("sum2")
                        DataGridView1.Rows(i).Cells("Column13").Value = data_row15("amo3")
                        DataGridView1.Rows(i).Cells("Column21").Value = data_row15("bill2")
                        DataGridView1.Rows(i).Cells("Column56").Value = data_row15("bill106")
                        DataGridView1.Rows(i).Cells("Column22").Value = data_row15("bill29")
                        DataGridView1.Rows(i).Cells("Column23").Value = data_row15("bill30")

                        DataGridView1.Rows(i).Cells("Column3").Value = data_row15("amo")
                        DataGridView1.Rows(i).Cells("Column14").Value = data_row15("ppu3")

                        ' Column4's list is rebuilt from treetable1 by the item name in ppu1, with
                        ' units unite1 to unite3, and then the saved unit is selected. If the item
                        ' is not found, the cell is left as it was and the saved unit is not set.
                        Dim dtf As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString())
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)

                            dtf.Dispose()

                            dtf.Items.Add(data_row11("unite1"))
                            dtf.Items.Add(data_row11("unite2"))
                            dtf.Items.Add(data_row11("unite3"))
                            dtf.Value = data_row15("unite")
                        End If

                        ' Column19 runs the same treetable1 query again, lists trem25, trem28 and
                        ' trem29, and selects the saved bill27.
                        Dim dtf1 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString())
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)

                            dtf1.Dispose()

                            dtf1.Items.Add(data_row11("trem25"))
                            dtf1.Items.Add(data_row11("trem28"))
                            dtf1.Items.Add(data_row11("trem29"))
                            dtf1.Value = data_row15("bill27")


                        End If

                        ' The price is formatted with countn and read back with CDbl, so the cell
                        ' holds the value as that format rounds it; with "0.00", 3.14159 becomes
                        ' 3.14. dg_doo is set to 2 again before each of the following numeric
                        ' cells is written.
                        prii1 = data_row15("ppu")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15("discount"))
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column9").Value = data_row15("sum3")

                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column29").Value = data_row15("sum4")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column43").Value = data_row15("amo5")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column10").Value = data_row15("msum")

                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column44").Value = data_row15("bill98")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column49").Value = data_row15("bill99")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column55").Value = data_row15("bill100")
                        ' An empty v_end shows the current date and time instead of a blank cell.
                        If (data_row15("v_end").ToString.Trim = "") Then
                            DataGridView1.Rows(i).Cells("Column17").Value = Date.Now
                        Else
                            DataGridView1.Rows(i).Cells("Column17").Value = data_row15("v_end")
                        End If

                        DataGridView1.Rows(i).Cells("Column11").Value = data_row15("s_house")
                        DataGridView1.Rows(i).Cells("Column18").Value = data_row15("bill26")
                        DataGridView1.Rows(i).Cells("Column5").Value = data_row15("bill5")
                        DataGridView1.Rows(i).Cells("Column6").Value = data_row15("bill6")
                        DataGridView1.Rows(i).Cells("Column20").Value = data_row15("bill28")
                        DataGridView1.Rows(i).Cells("Column24").Value = data_row15("carde")
                        DataGridView1.Rows(i).Cells("Column25").Value = data_row15("bill44")
                        DataGridView1.Rows(i).Cells("Column26").Value = data_row15("bill57")
                        ' Column28 is cleared on every loaded line.
                        DataGridView1.Rows(i).Cells("Column28").Value = ""
                    Next
                    ' After the loop data_row15 is the last row again, so Label22 and TextBox40
                    ' are rewritten with that row's bill1 and bill3 once all grid writes are done.
                    Label22.Text = data_row15("bill1")
                    TextBox40.Text = data_row15("bill3")
                End If
                ' This runs for both a loaded bill and a new, empty one.
                Lap_datagridveiw1()

                ' cr11 and cr12 are read right after Lap_datagridveiw1. The loop adds Column3 and
                ' Column14 of rows 0 through cr11 into mjmek, and cr12 goes to Label48.
                mjmek = "0"
                For bk = 0 To cr11
                    mjmek = mjmek + DataGridView1.Rows(bk).Cells("Column3").Value + DataGridView1.Rows(bk).Cells("Column14").Value
                Next
                Label48.Text = cr12
                Label216.Text = mjmek
                ' The toolbar actions are enabled and add_fa is reset for every loaded or new
                ' bill, while ToolStripButton10 stays disabled.
                ToolStripMenuItem14.Enabled = True
                ToolStripButton3.Enabled = True
                ToolStripMenuItem24.Enabled = True
                ToolStripButton14.Enabled = True
                ToolStripButton13.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripMenuItem26.Enabled = True
                add_fa = "0"
                ToolStripButton10.Enabled = False
                ' dao is "1" only while focus moves to TextBox3, and is then set back to "0".
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"
            End If
        Catch ex As Exception
            ' A failure in any lookup or assignment stops the load at that point and shows the
            ' error text with style 48, an exclamation box.
            MsgBox(ex.Message, 48, "DorroRio - A2561")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
