' Loads a saved invoice from the billt1 table into the invoice form, after first applying the
' user's access rules. Tyt converts the requested number with Modify_num and may swap it for the
' nearest invoice the user is allowed to see. Header fields come from one row of the result, and
' each row becomes one line in DataGridView1, with each line's unit and option lists fetched from
' treetable1. Form-level flags such as first, ado, dao, dooo_103 and dg_doo are raised around
' control writes and lowered afterwards. now_number_bill, now_orderz, branch_A and branch_e are
' left set for the form's other methods.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Management
Imports System.Data.OleDb

Partial Public Class Form263
    Inherits Form

    ''' <summary>
    ''' Shows invoice tt1 in the form, or the nearest permitted invoice when the user may not open
    ''' it. It ends with a message when no permitted invoice exists, and with a blank new-invoice
    ''' form when the number has no rows.
    ''' </summary>
    Public Sub Tyt(ByVal tt1 As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Val gives 0 for empty or non-numeric text, so such input returns before anything on
            ' the form is touched.
            If Val(tt1) < 1 Then Exit Sub
            first = "1"
            Cler_datagrid()
            first = "0"
            ' With ucda = "1" a user may only open invoices whose bname is their own; in the other
            ' branch the limit is by rank, compared against urank.
            If ucda = "1" Then
                dd1 = Val(tt1)
                ' The converted number in dd is the value matched against bnumber in the lookups
                ' that follow.
                dd = Modify_num(dd1)
                ' Only the existence and owner of the requested invoice are read here; when
                ' several rows match, the last one is used.
                strSQL19 = "select * from billt1 where bnumber = '" _
                              & dd & "' "
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' For another user's invoice, the code does not refuse outright. It looks for
                    ' this user's nearest invoice in the direction set by btm ("1" backwards, 2
                    ' forwards), limited to ranks not above urank.
                    If user_name <> data_row19.Item("bname") Then
                        If btm = "1" Then
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                        ElseIf btm = 2 Then
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"
                        End If
                        data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", user_name)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", dd)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", urank)
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            ' The last row is taken: with "<" (ascending) that is the nearest
                            ' lower invoice number, with ">" (descending) the nearest higher one.
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ' The found number replaces both the toolbar box and tt1, so the load
                            ' below shows that invoice instead. Example: with btm "1", asking for
                            ' 120 when the user owns 95 and 110 loads 110.
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            ' If no permitted invoice exists, the toolbar box is put back to
                            ' now_number_bill, but the grid has already been cleared by
                            ' Cler_datagrid above.
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' Rank mode runs the same lookup of the requested invoice, but only its brank is
                ' checked.
                dd1 = Val(tt1)
                dd = Modify_num(dd1)
                strSQL19 = "select * from billt1 where bnumber = '" _
                              & dd & "' "
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' When the invoice's rank is above urank, the nearest lower-numbered invoice
                    ' of any user with brank <= urank is loaded instead. Example: urank 2, invoice
                    ' 50 with brank 3, and invoices 40 (brank 1) and 45 (brank 3) below it, so 40
                    ' is loaded.
                    If urank < data_row19.Item("brank") Then
                        strSQL20 = "select * from billt1 where bnumber < @bnumber and brank <= @brank order by bnumber"
                        data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", dd)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", urank)
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' From here tt1 holds the invoice actually being opened: either the one requested or
            ' the substitute chosen above.
            now_number_bill = Val(tt1)
            dd = now_number_bill
            dd = Modify_num(dd)
            ' This query only serves as a check that billt1 has any row. With an empty table,
            ' everything below is skipped and the form keeps the cleared grid.
            strSQL18 = "select top 1 * from billt1 order by bnumber DESC"
            data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 >= 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)
                ' Every billt1 row with this number is one line of the invoice, so kk15 + 1 is the
                ' line count.
                strsql15 = "select * from billt1 where bnumber = '" _
                               & dd & "' "
                data_adapter15 = New SqlDataAdapter(strsql15, CSUD)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                ' With no rows for this number, the form is set up as a new invoice, using bas42
                ' and bas377 as the default combo values. The method then exits before the toolbar
                ' buttons further down are enabled.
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
                    Label22.Text = "0"
                    Label2.Text = "0"
                    Label26.Text = "0"
                    TextBox17.Text = "0"
                    TextBox8.Text = "0"
                    TextBox18.Text = "0"
                    TextBox6.Text = "0"
                    DomainUpDown1.Text = "1"
                    Label41.Text = "0"
                    Cler_datagrid()
                    Exit Sub
                ElseIf kk15 >= 0 Then
                    ' Header fields are read from the last line row; the loop below ends with
                    ' data_row15 pointing at that same row again.
                    data_row15 = data_set15.Tables(0).Rows(kk15)
                    ToolStripLabel5.Visible = False
                    ToolStripLabel4.Visible = False
                    now_number_bill = Val(data_row15.Item("bnumber"))
                    old_orderz = Val(data_row15.Item("orderz"))
                    ' ado is "1" only while TextBox2 and TextBox20 are written, so code that reads
                    ' it during these writes sees the load in progress.
                    ado = "1"
                    TextBox2.Text = data_row15.Item("acount")
                    TextBox20.Text = data_row15.Item("bill47")
                    ado = "0"
                    TextBox7.Text = data_row15.Item("scubnum")
                    TextBox3.Text = data_row15.Item("declaration")
                    TextBox43.Text = data_row15.Item("bill64")
                    TextBox44.Text = data_row15.Item("bill65")
                    TextBox28.Text = data_row15.Item("bill66")
                    TextBox15.Text = data_row15.Item("bill46")
                    ComboBox19.Text = data_row15.Item("bill7")
                    ' diskind selects the discount mode: "0" by value, "1" rate, 2 divide, as the
                    ' English captions show. For the caption, close_lan "2" gives English, while
                    ' "1" and "3" share the same Arabic text.
                    If data_row15.Item("diskind") = "0" Then
                        RadioButton1.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالقيمة"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount"
                        ElseIf close_lan = "3" Then
                            Button4.Text = "خصم بالقيمة"
                        End If
                    ElseIf data_row15.Item("diskind") = "1" Then
                        RadioButton3.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالضرب"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount rate"
                        ElseIf close_lan = "3" Then
                            Button4.Text = "خصم بالضرب"
                        End If
                    ElseIf data_row15.Item("diskind") = 2 Then
                        RadioButton4.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالتقسيم"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount divide"
                        ElseIf close_lan = "3" Then
                            Button4.Text = "خصم بالتقسيم"
                        End If
                    End If
                    ComboBox3.Text = data_row15.Item("sum1")
                    ComboBox11.Text = data_row15.Item("bill50")
                    DomainUpDown1.Text = data_row15.Item("brank")
                    ToolStripComboBox3.Text = data_row15.Item("agent")
                    TextBox1.Text = data_row15.Item("amo2")
                    ComboBox2.Text = data_row15.Item("place")
                    ComboBox13.Text = data_row15.Item("bill25")
                    ToolStripComboBox2.Text = data_row15.Item("bill40")
                    branch_A = data_row15.Item("bill40")
                    ToolStripComboBox4.Text = data_row15.Item("bill56")
                    branch_e = data_row15.Item("bill56")
                    ' bill41 is stored as Arabic text. ComboBox14 shows that word for languages
                    ' "1" and "3" and an English equivalent for "2"; any other stored value leaves
                    ' ComboBox14 unchanged.
                    If data_row15.Item("bill41") = "أمر تسليم" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox14.Text = "أمر تسليم"
                        ElseIf close_lan = "2" Then
                            ComboBox14.Text = "Order Delivery"
                        End If
                    ElseIf data_row15.Item("bill41") = "مباشر" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox14.Text = "مباشر"
                        ElseIf close_lan = "2" Then
                            ComboBox14.Text = "Direct"
                        End If
                    End If
                    fff1 = data_row15.Item("bill40")
                    fff2 = data_row15.Item("place")
                    ToolStripButton10.Enabled = False
                    ' The payment kind matches on either payway (Arabic) or bill17 (English). Cash
                    ' and credit both call Lod_c4 with dao = "1", card calls Lod_c12, and any
                    ' other value calls neither.
                    If data_row15.Item("payway") = "نقدي" Or data_row15.Item("bill17") = "Cash" Then
                        dao = "1"
                        Lod_c4()
                    ElseIf data_row15.Item("payway") = "آجل" Or data_row15.Item("bill17") = "Credit" Then
                        dao = "1"
                        Lod_c4()
                    ElseIf data_row15.Item("payway") = "بطاقة" Or data_row15.Item("bill17") = "card" Then
                        Lod_c12()
                    End If
                    ComboBox4.Text = data_row15.Item("opp_aco")
                    DateTimePicker1.Text = data_row15.Item("bdate")
                    ' ComboBox6 follows the same language rule, reading ppu2 for "1" and "3" and
                    ' bill18 for "2".
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = data_row15.Item("ppu2")
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = data_row15.Item("bill18")
                    End If

                    ' now_orderz stays in form state and is passed to Prev below.
                    now_orderz = data_row15.Item("orderz")

                    ToolStripLabel3.Text = data_row15.Item("bname")
                    ToolStripLabel9.Text = data_row15.Item("bill93")
                    text_40 = 2
                    TextBox40.Text = data_row15.Item("bill3")
                    TextBox18.Text = data_row15.Item("ppu4")
                    TextBox6.Text = data_row15.Item("fdiscount")

                    TextBox8.Text = data_row15.Item("transport")
                    Label22.Text = data_row15.Item("bill1")
                    Label2.Text = data_row15.Item("ppu5")

                    TextBox17.Text = data_row15.Item("price")

                    ' DateTime.Parse throws on an empty or unreadable bill4, and likewise on
                    ' bill38 further down. Either failure ends the load through the Catch block
                    ' with the form only partly filled.
                    DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                    TextBox4.Text = data_row15.Item("bill13")

                    TextBox11.Text = data_row15.Item("bill34")
                    TextBox12.Text = data_row15.Item("bill35")
                    TextBox13.Text = data_row15.Item("bill36")
                    DateTimePicker4.Text = data_row15.Item("bill37")
                    DateTimePicker3.Value = DateTime.Parse(data_row15.Item("bill38"))
                    TextBox14.Text = data_row15.Item("bill39")
                    ' An empty bill43 falls back to bas249.
                    mtgh4 = data_row15.Item("bill43")
                    If mtgh4 = "" Then mtgh4 = bas249

                    ' Languages "1" and "3" read the Arabic columns payway and bill19, while
                    ' language "2" reads the English columns bill17 and bill20.
                    If close_lan = "1" Then
                        ComboBox1.Text = data_row15.Item("payway")
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = data_row15.Item("bill17")
                    ElseIf close_lan = "3" Then
                        ComboBox1.Text = data_row15.Item("payway")
                    End If
                    If close_lan = "1" Then
                        ComboBox12.Text = data_row15.Item("bill19")
                    ElseIf close_lan = "2" Then
                        ComboBox12.Text = data_row15.Item("bill20")
                    ElseIf close_lan = "3" Then
                        ComboBox12.Text = data_row15.Item("bill19")
                    End If
                    TextBox9.Text = data_row15.Item("bill22")

                    Label41.Text = data_row15.Item("bill10")
                    ' depk ends as 2 when bill11 is "1" and a matching payment row exists, "1"
                    ' when bill11 is "1" and none is found, and "0" when bill11 is "0". Any other
                    ' bill11 value leaves depk, acc11 and dt2 as they were.
                    If data_row15.Item("bill11") = "1" Then
                        depk = "2"
                        ' The payment table name is derived from d_payment by three passes of
                        ' Modify_table. The rows sought are this invoice number's rows whose price
                        ' column holds "t".
                        paypay = Modify_table(d_payment)
                        paypay = Modify_table(paypay)
                        paypay = Modify_table(paypay)
                        Dim o As String = "t"
                        strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & o & "'"
                        data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
                        data_set12 = New DataSet
                        data_adapter12.Fill(data_set12)
                        kk12 = data_set12.Tables(0).Rows.Count - 1
                        If kk12 >= 0 Then
                            data_row12 = data_set12.Tables(0).Rows(kk12)
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = data_row15.Item("bill10")

                            depk = 2
                            ' acc11 and dt2 take amla and dedate from the last matching payment
                            ' row.
                            acc11 = data_row12.Item("amla")
                            dt2 = data_row12.Item("dedate")
                        Else
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = data_row15.Item("bill10")

                            depk = "1"
                            acc11 = ""
                            dt2 = ""
                        End If

                    ElseIf data_row15.Item("bill11") = "0" Then
                        depk = "0"
                        acc11 = ""
                        dt2 = ""
                        Label99.Text = TextBox17.Text
                        TextBox16.Text = "0"
                    End If
                    ' Prev receives the trimmed account, the invoice date formatted as yyyy/MM/dd
                    ' text, ComboBox3's text and the order number read above.
                    Dim w1 As String
                    w1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    Prev(TextBox2.Text.Trim, w1, ComboBox3.Text, now_orderz)
                    ' first_update is set to "0" only when scubnum is empty; otherwise it keeps
                    ' its earlier value.
                    If TextBox7.Text = "" Then
                        first_update = "0"
                    End If
                    ' dooo_103 is 2 only during the bulk row add. kk15 + 50 rows are added, so
                    ' three lines (kk15 = 2) add 52 rows, leaving empty rows after the loaded
                    ' ones.
                    dooo_103 = 2
                    DataGridView1.Rows.Add(kk15 + 50)
                    dooo_103 = 1
                    ' Colouring and numbering run on the new rows before they are filled, and
                    ' DoEvents lets pending window messages, such as repaints, run first.
                    Coloring_rows_DataGridView(DataGridView1)
                    AutoNumberDataGridRows(DataGridView1)
                    Application.DoEvents()

                    ' Result row i fills grid row i. The query has no ORDER BY, so the line order
                    ' is whatever order the server returns.
                    For i = 0 To kk15
                        data_row15 = data_set15.Tables(0).Rows(i)

                        DataGridView1.Rows(i).Cells("Column27").Value = data_row15.Item("bill68")

                        DataGridView1.Rows(i).Cells("Column1").Value = data_row15.Item("amo1")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row15.Item("ppu1")
                        DataGridView1.Rows(i).Cells("Column15").Value = data_row15.Item("bill12")
                        DataGridView1.Rows(i).Cells("Column12").Value = data_row15.Item("sum2")
                        DataGridView1.Rows(i).Cells("Column13").Value = data_row15.Item("amo3")
                        DataGridView1.Rows(i).Cells("Column21").Value = data_row15.Item("bill2")

                        DataGridView1.Rows(i).Cells("Column56").Value = data_row15.Item("bill106")
                        DataGridView1.Rows(i).Cells("Column22").Value = data_row15.Item("bill29")
                        DataGridView1.Rows(i).Cells("Column23").Value = data_row15.Item("bill30")
                        DataGridView1.Rows(i).Cells("Column3").Value = data_row15.Item("amo")
                        DataGridView1.Rows(i).Cells("Column14").Value = data_row15.Item("ppu3")

                        ' Column4 and Column19 are combo cells whose choices depend on the item,
                        ' looked up in treetable1 by the line's ppu1. When no item row exists, the
                        ' choices are not added and the stored value is not selected.
                        Dim op4 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")

                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            op4.Dispose()
                            ' The item's three unit names become the choices, and then the line's
                            ' stored unit is selected.
                            op4.Items.Add(data_row11.Item("unite1"))
                            op4.Items.Add(data_row11.Item("unite2"))
                            op4.Items.Add(data_row11.Item("unite3"))
                            op4.Value = data_row15.Item("unite")
                        End If

                        Dim op5 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")

                        ' The same treetable1 query runs a second time, here to fill Column19 from
                        ' trem25, trem28 and trem29 and select bill27.
                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            op5.Dispose()
                            op5.Items.Add(data_row11.Item("trem25"))
                            op5.Items.Add(data_row11.Item("trem28"))
                            op5.Items.Add(data_row11.Item("trem29"))
                            op5.Value = data_row15.Item("bill27")
                        End If
                        prii1 = data_row15.Item("ppu")
                        ' dg_doo is set to 2 before each cell write that follows, so each of these
                        ' writes sees that value.
                        dg_doo = 2
                        ' The price is formatted with countn and converted back to Double, so the
                        ' cell holds the value as that format shows it. For example, with "0.00",
                        ' 12.3456 becomes 12.35.
                        DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15.Item("discount"))
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column29").Value = data_row15.Item("sum4")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column43").Value = data_row15.Item("amo5")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column44").Value = data_row15.Item("bill98")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column49").Value = data_row15.Item("bill99")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column55").Value = data_row15.Item("bill100")
                        ' An empty v_end is shown as the current date and time rather than left
                        ' blank.
                        If data_row15.Item("v_end").ToString.Trim = "" Then
                            DataGridView1.Rows(i).Cells("Column17").Value = Date.Now
                        Else
                            DataGridView1.Rows(i).Cells("Column17").Value = data_row15.Item("v_end")
                        End If
                        DataGridView1.Rows(i).Cells("Column11").Value = data_row15.Item("s_house")
                        DataGridView1.Rows(i).Cells("Column18").Value = data_row15.Item("bill26")
                        DataGridView1.Rows(i).Cells("Column5").Value = data_row15.Item("bill5")
                        DataGridView1.Rows(i).Cells("Column6").Value = data_row15.Item("bill6")
                        DataGridView1.Rows(i).Cells("Column20").Value = data_row15.Item("bill28")
                        DataGridView1.Rows(i).Cells("Column24").Value = data_row15.Item("carde")
                        DataGridView1.Rows(i).Cells("Column25").Value = data_row15.Item("bill44")
                        DataGridView1.Rows(i).Cells("Column26").Value = data_row15.Item("bill57")

                        ' Column28 is cleared on every loaded line.
                        DataGridView1.Rows(i).Cells("Column28").Value = ""
                    Next i

                    ' These two controls are written again after the grid is filled, from the last
                    ' row that the loop left in data_row15.
                    Label22.Text = data_row15.Item("bill1")
                    TextBox40.Text = data_row15.Item("bill3")
                End If
                ' cr11 and cr12 are read after Lap_datagridveiw1 has run. The loop adds Column3
                ' and Column14 over rows 0 to cr11 for Label216, and Label48 shows cr12.
                Lap_datagridveiw1()
                Lap = 1
                mjmek = "0"
                For i As Integer = 0 To cr11
                    mjmek = mjmek + (DataGridView1.Rows(i).Cells("Column3").Value) + (DataGridView1.Rows(i).Cells("Column14").Value)
                Next i
                Label48.Text = cr12
                Label216.Text = mjmek
                ' Toolbar actions for an existing invoice are enabled only on this path, since the
                ' new-invoice path above exits first; ToolStripButton10 stays disabled.
                ToolStripMenuItem14.Enabled = True
                ToolStripButton3.Enabled = True
                ToolStripMenuItem24.Enabled = True
                ToolStripButton14.Enabled = True
                ToolStripButton13.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripMenuItem26.Enabled = True
                ' add_fa is reset to "0" once a stored invoice is on screen.
                add_fa = "0"
                ToolStripButton10.Enabled = False
                ' dao is "1" only while focus moves to TextBox3, and then both dao and first are
                ' set back to "0".
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"
            End If
        Catch ex As Exception
            ' A failure at any step, such as a database error or a bad date, shows its message and
            ' leaves the form as far as it was filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
        Finally
            ' Finally runs on every exit, including each early Exit Sub, so the wait cursor set at
            ' the start never stays.
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
