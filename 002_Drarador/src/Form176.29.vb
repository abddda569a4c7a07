' Loads one stored sales invoice (table bill2, one row per line item sharing a bnumber) for a
' branch into this form. Tyt first checks whether the current user may open the requested number;
' if not, it jumps to the nearest invoice the user may open, or stops with a notice. It then fills
' the header controls from the last matching row and one grid row per line item, with per-item
' choice lists looked up in treetable1. Finally it recomputes the grid totals and enables the
' toolbar commands. Data passes through form-level query buffers and flags such as dao, ado,
' first, now_number_bill and now_orderz.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' tt1 is the requested invoice number as text and branch is matched against bill40. tt1 may be
    ''' replaced by a redirected number before the invoice itself is loaded.
    ''' </summary>
    Sub Tyt(ByVal tt1 As String, ByVal branch As String)

        Try
            ' With ucda "1", this first lookup checks ownership against the invoice with this
            ' number in this branch.
            If ucda = "1" Then
                ' dd is the requested number after Modify_num; the same conversion is applied
                ' again before the final load so both lookups use the same key form.
                dd1 = Val(tt1)
                dd = Modify_num(dd1)

                strSQL19 = "select * from bill2 where bill40 = @branch and bnumber = @dd "

                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", branch)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                ' kk19 is the last row index, so -1 means the number does not exist in this
                ' branch; then no redirect happens and loading goes ahead with the original
                ' number.
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' The redirect is triggered only when the invoice was entered by someone other
                    ' than the logged-in user.
                    If user_name <> data_row19("bname") Then

                        ' btm picks the direction. Each query takes the last row of its ordered
                        ' result, which is the user's nearest invoice on that side. For example,
                        ' if dd is 50 and the user's allowed invoices are 12, 30, 47, 53 and 60,
                        ' btm "1" sorts 12, 30, 47 ascending and takes 47. btm "2" sorts 60, 53
                        ' descending and takes 53.
                        If btm = "1" Then
                            strSQL20 = "select * from bill2 where bill40 = @branch and bname = @bname and bnumber < @dd and brank <= @urank order by bnumber"
                        ElseIf btm = "2" Then
                            strSQL20 = "select * from bill2 where bill40 = @branch and bname = @bname and bnumber > @dd and brank <= @urank order by bnumber desc"
                        End If

                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", branch)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", user_name)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@dd", dd)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", urank)
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        ' The query returns every line row of the matching invoices; all rows of
                        ' the chosen invoice share its bnumber, so taking the last row still gives
                        ' that invoice's number.
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)

                            ' Writing the number back into tt1 makes the load below fetch the
                            ' redirected invoice instead of the one requested.
                            ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            ' With no invoice of the user's own in that direction, the box goes
                            ' back to now_number_bill and nothing is loaded, toolbar items
                            ' included.
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", vbInformation + vbMsgBoxRight, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            Else
                dd1 = Val(tt1)
                dd = Modify_num(dd1)

                strSQL19 = "select * from bill2 where bill40 = @branch and bnumber = @dd "

                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", branch)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' Outside the ucda "1" mode, ownership is not checked; the only test is
                    ' whether the invoice's brank is above the user's urank.
                    If urank < data_row19("brank") Then

                        ' This search always goes downward, whatever btm is: ascending order plus
                        ' the last row gives the highest allowed number below dd.
                        strSQL20 = "select * from bill2 where bill40 = @branch and bnumber < @dd and brank <= @urank order by bnumber"

                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", branch)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@dd", dd)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", urank)
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)

                            ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", vbInformation + vbMsgBoxRight, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If

            End If

            ' Recomputed from tt1 so that a number substituted by either redirect is the one
            ' loaded.
            dd = Val(tt1)
            dd = Modify_num(dd)

            ' Only tests that the branch has at least one invoice. If it has none, all loading is
            ' skipped and execution jumps straight to the totals and toolbar steps.
            strSQL18 = "select top 1 * from bill2 where bill40 = @branch order by bnumber"

            data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            data_adapter18.SelectCommand.Parameters.AddWithValue("@branch", branch)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 >= 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)

                ' The box shows now_number_bill here and keeps it: the sales invoice loaded below
                ' becomes a new return, which Sa numbers from bill3.
                ToolStripTextBox1.Text = now_number_bill

                ' Fetches every line row of the invoice; kk15 is both the last header row and the
                ' upper bound for the grid loop.
                strsql15 = "select * from bill2 where bill40 = @branch and bnumber = @dd "

                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@branch", branch)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1

                ' If the number does not exist, the form is reset to a blank invoice with default
                ' values. Cler_datagrid then empties the grid and the row-adding steps below still
                ' run with kk15 = -1.
                If kk15 < 0 Then
                    ToolStripLabel4.Visible = False
                    ToolStripLabel5.Visible = True
                    DateTimePicker1.Value = Now
                    ComboBox3.Text = bas42
                    TextBox1.Text = "1"
                    TextBox2.Text = ""
                    Label29.Text = "0"
                    TextBox7.Text = ""
                    TextBox3.Text = ""
                    TextBox15.Text = ""
                    ComboBox19.Text = ""
                    ToolStripLabel3.Text = user_name
                    Label22.Text = "0"
                    Label25.Text = "0"
                    Label2.Text = "0"
                    Label47.Text = "0"
                    TextBox17.Text = "0"
                    TextBox8.Text = "0"
                    TextBox18.Text = "0"
                    TextBox6.Text = "0"
                    DomainUpDown1.Text = "1"
                    Label41.Text = "0"

                    Label41.Visible = False
                    Label42.Visible = False

                    ' close_lan "1" or "3" and "2" give ComboBox1 different positions; any other
                    ' value leaves its location unchanged, but it is still resized.
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Location = New System.Drawing.Point(4, 125)
                    ElseIf close_lan = "2" Then
                        ComboBox1.Location = New System.Drawing.Point(827, 128)
                    End If
                    ComboBox1.Size = New System.Drawing.Size(203, 27)

                    Cler_datagrid()


                ElseIf kk15 >= 0 Then
                    ' Header fields come from the last line row (index kk15).
                    data_row15 = data_set15.Tables(0).Rows(kk15)
                    ToolStripLabel5.Visible = False

                    ToolStripLabel4.Visible = False

                    ' now_number_bill is overwritten only here, after the box was already set from
                    ' its earlier value, so the box text and this field can differ after a load.
                    now_number_bill = Val(data_row15("bnumber"))
                    old_orderz = Val(data_row15("orderz"))
                    ' ado is "1" only while TextBox2 and TextBox20 are assigned and is cleared
                    ' right after. Handlers fired by those assignments can read it to tell a load
                    ' from typing.
                    ado = "1"
                    TextBox2.Text = data_row15("acount")
                    TextBox20.Text = data_row15("bill47")
                    ado = "0"
                    TextBox7.Text = data_row15("scubnum")
                    TextBox3.Text = data_row15("declaration")
                    TextBox15.Text = data_row15("bill46")
                    ComboBox19.Text = data_row15("bill7")
                    ComboBox14.Text = data_row15("bill61")


                    ' diskind "0", "1" and "2" choose the discount radio button. Button4's caption
                    ' follows close_lan: "1" and "3" share the Arabic text and "2" uses English.
                    ' An unlisted diskind changes neither.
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

                    ElseIf data_row15("diskind") = "2" Then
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
                    ' ToolStripComboBox2 is assigned twice, so the text left showing is bill56;
                    ' fff1 and fff2 keep the bill40 branch and the place.
                    ToolStripComboBox2.Text = data_row15("bill40")
                    ToolStripComboBox2.Text = data_row15("bill56")
                    fff1 = data_row15("bill40")
                    fff2 = data_row15("place")


                    ' Each test accepts either the Arabic payway value or the English bill17
                    ' value. Cash and credit both set dao to "1" and call Lod_c4; card calls
                    ' Lod_c12 without touching dao; an unmatched value calls neither.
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
                    ' Columns come in language pairs (ppu2/bill18, payway/bill17, bill19/bill20).
                    ' close_lan "2" reads the English column, and "1" and "3" read the other one.
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = data_row15("ppu2")
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = data_row15("bill18")
                    End If

                    ' orderz is kept twice: old_orderz as a Val number above and now_orderz as the
                    ' raw value, which is passed to Prev below.
                    now_orderz = data_row15("orderz")


                    ToolStripLabel3.Text = data_row15("bname")
                    TextBox40.Text = data_row15("bill3")
                    TextBox18.Text = data_row15("ppu4")

                    TextBox6.Text = data_row15("fdiscount")
                    TextBox8.Text = data_row15("transport")
                    Label25.Text = data_row15("amo5")
                    Label22.Text = data_row15("bill1")
                    Label2.Text = data_row15("ppu5")
                    Label47.Text = data_row15("sum5")
                    TextBox17.Text = data_row15("price")
                    mtgh4 = data_row15("bill43")

                    If close_lan = "1" Then
                        ComboBox1.Text = data_row15("payway")
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = data_row15("bill17")
                    ElseIf close_lan = "3" Then
                        ComboBox1.Text = data_row15("payway")
                    End If

                    If close_lan = "1" Then
                        ComboBox12.Text = data_row15("bill19")
                    ElseIf close_lan = "2" Then
                        ComboBox12.Text = data_row15("bill20")
                    ElseIf close_lan = "3" Then
                        ComboBox12.Text = data_row15("bill19")
                    End If


                    TextBox9.Text = data_row15("bill22")
                End If

                ' DateTimePicker1 is not set from the invoice in Tyt, so Prev gets the picker's
                ' current date as yyyy/MM/dd. On the blank-invoice path that date is Now.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

                ' An empty TextBox7 (scubnum) resets first_update to "0"; a non-empty value leaves
                ' it as it was.
                If TextBox7.Text = "" Then
                    first_update = "0"
                End If

                ' Rows are added on top of whatever rows already exist. For example, 200 line rows
                ' give kk15 = 199, which adds 49 and then 299 rows. A missing invoice gives kk15 =
                ' -1 and adds 99 rows to the cleared grid.
                If kk15 > 150 Then
                    DataGridView1.Rows.Add(kk15 - 150)
                End If


                DataGridView1.Rows.Add(kk15 + 100)

                ' Row i of the grid mirrors line row i of the result, so grid order is the
                ' database's return order.
                For i = 0 To kk15
                    data_row15 = data_set15.Tables(0).Rows(i)

                    DataGridView1.Rows(i).Cells("Column1").Value = data_row15("amo1")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row15("ppu1")

                    DataGridView1.Rows(i).Cells("Column15").Value = data_row15("bill12")

                    DataGridView1.Rows(i).Cells("Column12").Value = data_row15("sum2")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row15("amo3")
                    DataGridView1.Rows(i).Cells("Column21").Value = data_row15("bill2")
                    DataGridView1.Rows(i).Cells("Column22").Value = data_row15("bill29")
                    DataGridView1.Rows(i).Cells("Column23").Value = data_row15("bill30")

                    DataGridView1.Rows(i).Cells("Column3").Value = data_row15("amo")
                    DataGridView1.Rows(i).Cells("Column14").Value = data_row15("ppu3")


                    ' Column4's drop-down is rebuilt from the item's three units in treetable1,
                    ' matched by item name (ppu1), and the stored unit is then selected. If the
                    ' item has no treetable1 row, the cell keeps its existing list.
                    Dim xcv2f4 As DataGridViewComboBoxCell
                    xcv2f4 = DirectCast(DataGridView1.Rows(i).Cells("Column4"), DataGridViewComboBoxCell)
                    strsql11 = "select * from treetable1 where mname = @mname  "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString())
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        xcv2f4.Dispose()
                        xcv2f4.Items.Clear()

                        xcv2f4.Items.Add(data_row11("unite1"))
                        xcv2f4.Items.Add(data_row11("unite2"))
                        xcv2f4.Items.Add(data_row11("unite3"))
                        xcv2f4.Value = data_row15("unite")
                    End If


                    ' A second lookup of the same item fills Column19 with its trem25, trem28 and
                    ' trem29 values and selects the stored bill27.
                    Dim xcv2 As DataGridViewComboBoxCell
                    xcv2 = DirectCast(DataGridView1.Rows(i).Cells("Column19"), DataGridViewComboBoxCell)
                    strsql11 = "select * from treetable1 where  mname = @mname  "
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString())
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        xcv2.Dispose()
                        xcv2.Items.Clear()

                        xcv2.Items.Add(data_row11("trem25"))
                        xcv2.Items.Add(data_row11("trem28"))
                        xcv2.Items.Add(data_row11("trem29"))
                        xcv2.Value = data_row15("bill27")
                    End If


                    ' The price goes through prii1.ToString(countn) and back through CDbl, so the
                    ' cell holds the number the countn-formatted text parses to, not the raw
                    ' stored value.
                    prii1 = data_row15("ppu")
                    DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))


                    DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15("discount"))

                    DataGridView1.Rows(i).Cells("Column9").Value = data_row15("sum3")
                    DataGridView1.Rows(i).Cells("Column10").Value = data_row15("msum")
                    DataGridView1.Rows(i).Cells("Column44").Value = data_row15("bill98")
                    DataGridView1.Rows(i).Cells("Column49").Value = data_row15("bill99")
                    ' ComboBox21 is reassigned on every line, so it ends up showing the last row's
                    ' bill102.
                    ComboBox21.Text = data_row15("bill102")
                    ' For the two listed bill102 categories, the stored sum4 and bill55 are
                    ' replaced by 0 and Column55 by 5. Any other category shows the stored values.
                    If data_row15("bill102") = "مبيعات للمواطنين" Or data_row15("bill102") = "الصادرات" Then
                        DataGridView1.Rows(i).Cells("Column29").Value = 0
                        DataGridView1.Rows(i).Cells("Column43").Value = 0
                        DataGridView1.Rows(i).Cells("Column55").Value = 5
                    Else
                        DataGridView1.Rows(i).Cells("Column29").Value = data_row15("sum4")
                        DataGridView1.Rows(i).Cells("Column43").Value = data_row15("bill55")
                        DataGridView1.Rows(i).Cells("Column55").Value = data_row15("bill100")
                    End If


                    ' A blank v_end is shown as the current date and time rather than left empty.
                    If data_row15("v_end").ToString.Trim = "" Then
                        DataGridView1.Rows(i).Cells("Column17").Value = DateTime.Now

                    Else
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row15("v_end")

                    End If
                    ' A line with no s_house of its own falls back to the invoice's place already
                    ' placed in ComboBox2.
                    If data_row15("s_house").ToString = "" Then
                        DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                    Else
                        DataGridView1.Rows(i).Cells("Column11").Value = data_row15("s_house")
                    End If

                    DataGridView1.Rows(i).Cells("Column18").Value = data_row15("bill26")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row15("bill5")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row15("bill6")

                    DataGridView1.Rows(i).Cells("Column20").Value = data_row15("bill28")

                    DataGridView1.Rows(i).Cells("Column24").Value = data_row15("carde")
                    DataGridView1.Rows(i).Cells("Column25").Value = data_row15("bill44")

                Next i

            End If

            ' cr11 and cr12 are read only after Lap_datagridveiw1 has run.
            Lap_datagridveiw1()
            mjmek = "0"
            ' Adds Column3 and Column14 for rows 0 to cr11 and shows the sum in Label216; Label48
            ' shows cr12.
            For ii = 0 To cr11
                mjmek = mjmek + DataGridView1.Rows(ii).Cells("Column3").Value + DataGridView1.Rows(ii).Cells("Column14").Value
            Next
            Label48.Text = cr12
            Label216.Text = mjmek

            ' These commands are enabled on every path that reaches this point, including a
            ' missing invoice or an empty branch. Only the early exits and exceptions skip them.
            ToolStripMenuItem14.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripMenuItem24.Enabled = True
            ToolStripButton12.Enabled = True
            ToolStripSplitButton3.Enabled = True
            ToolStripMenuItem26.Enabled = True


            ' dao is held at "1" just while focus moves to TextBox3 and is then cleared, which
            ' also ends the "1" set by the cash and credit path. add_fa and first are reset for
            ' the loaded state.
            add_fa = "0"
            dao = "1"
            TextBox3.Select()
            TextBox3.Focus()
            dao = "0"
            first = "0"
        Catch a1 As Exception
            MsgBox(a1.Message, vbExclamation, "DorroRio - A2561")
            Exit Sub
        Finally
            ' The cursor goes back to the default pointer on every exit, including the early Exit
            ' Sub paths and exceptions.
            Cursor = Cursors.Default
        End Try
    End Sub


End Class
