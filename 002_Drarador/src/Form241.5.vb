' Loads a stored invoice from the bill4 table into Form241 when the invoice number box loses
' focus, and lists a material line in ListView3 when its stock balance falls outside the
' material's limits. The Leave handler first checks the user may open the typed number, using
' ucda, btm and urank, and may swap in a nearby permitted number. It then fills the header
' controls and the rows of DataGridView1 from the bill4 rows of that number, or resets them for a
' number not yet used. Mat_limit sums stock movements up to a date and leaves its results in the
' shared fields ul, ll, qq and amok. Both methods query through the connection string CSUD and
' report errors in a message box instead of throwing.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.FileIO
Imports JbsaPrintDataGridView

Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only while dao is 0, and the method sets dao to 1 itself while it moves focus, so
    ''' moving focus does not load the invoice a second time. The permission check may replace the
    ''' typed number before loading. Refdata, row colouring and row numbering run on every Leave,
    ''' even when loading is skipped.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        Try
            new_bill = "O"

            If dao = 0 Then
                Cursor = Cursors.WaitCursor
                ' Val gives 0 for empty or non-numeric text, so such input leaves without loading.
                ' The Finally block still puts the cursor back to the default.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If
                ' first is 1 only while Cler_datagrid runs, which lets code that reacts to the
                ' clearing tell it apart from a user edit.
                first = 1
                Cler_datagrid()
                first = 0
                ' With ucda = 1, a user may open only invoices they own. On someone else's
                ' invoice, btm picks the search direction: 1 looks at lower numbers, 2 at higher.
                ' btm 1 sorts ascending and btm 2 descending, and the last row is taken, so the
                ' nearest matching number is used in either direction.
                If ucda = 1 Then
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    ' Modify_num turns the typed number into the form stored in bnumber, and the
                    ' same dd is bound in every bill4 query of this block.
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from bill4 where bnumber = @bnumber "
                    data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set19 = New DataSet : data_adapter19.Fill(data_set19)
                    ' kk19 is -1 when the number has no rows yet, and then no ownership test is
                    ' made, so an unused number passes through to become a new invoice.
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' Only the header of the last row is compared. An invoice the user owns is
                        ' loaded as typed.
                        If user_name <> data_row19("bname") Then
                            If btm = 1 Then
                                strSQL20 = "select * from bill4 where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                            ElseIf btm = 2 Then
                                strSQL20 = "select * from bill4 where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"
                            End If
                            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                            data_set20 = New DataSet : data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                ' No permitted invoice was found, so the box is reset to the
                                ' invoice shown before, which is then loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill115
                            End If
                        End If
                    End If

                Else
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from bill4 where bnumber = @bnumber "
                    data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set19 = New DataSet : data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' A user whose rank is below the invoice's brank is sent to the nearest
                        ' lower invoice they may see. For example, with urank 2 and invoice 10 at
                        ' brank 3, rows with bnumber below 10 and brank up to 2 are sorted
                        ' ascending, and the last one, say 8, replaces the typed number.
                        If urank < data_row19("brank") Then
                            strSQL20 = "select * from bill4 where bnumber < @bnumber and brank <= @brank order by bnumber"
                            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                            data_set20 = New DataSet : data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill115
                            End If
                        End If
                    End If
                End If


                ' At this point the box holds either the typed number, the permitted substitute or
                ' the previous invoice, and that value becomes the current invoice.
                now_number_bill115 = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill115
                dd = Modify_num(dd)
                ' The two rows are used only to learn whether bill4 has any row at all. When the
                ' table is empty, the handler calls ToolStripButton1_Click instead of loading.
                strSQL18 = "select top 2 * from bill4 order by bnumber"
                data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                data_set18 = New DataSet : data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = now_number_bill115
                    strSQL15 = "select * from bill4 where bnumber = @bnumber "
                    data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set15 = New DataSet : data_adapter15.Fill(data_set15)
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows carry this number, so the form is reset for a new invoice: defaults
                    ' come from bas563, bas564 and bas42, the quantity is 1, the totals are 0 and
                    ' the current user is shown as owner.
                    If kk15 < 0 Then
                        ToolStripComboBox2.Text = bas563
                        ToolStripComboBox4.Text = bas564
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        DateTimePicker1.Value = Now
                        ComboBox3.Text = bas42
                        TextBox1.Text = 1
                        TextBox2.Text = ""
                        Label29.Text = 0
                        TextBox7.Text = ""
                        TextBox3.Text = ""
                        TextBox4.Text = ""
                        ComboBox19.Text = ""
                        ToolStripLabel3.Text = user_name
                        ToolStripLabel9.Text = ""
                        Label22.Text = 0
                        Label2.Text = 0
                        Label16.Text = 0
                        Label47.Text = 0
                        TextBox17.Text = 0
                        TextBox8.Text = 0
                        TextBox18.Text = 0
                        TextBox6.Text = 0
                        DomainUpDown1.Text = 1
                        Call Cler_datagrid()
                    ElseIf kk15 >= 0 Then
                        ' All header fields are read from the last row of the invoice only, and
                        ' each row later fills one grid line.
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False
                        ToolStripComboBox2.Text = data_row15("bill40")
                        ToolStripComboBox4.Text = data_row15("bill56")
                        now_number_bill115 = Val(data_row15("bnumber"))
                        old_orderz = Val(data_row15("orderz"))
                        TextBox4.Text = data_row15("bill19")
                        ' A zero in bill19 is shown as an empty box, not as "0".
                        If Val(TextBox4.Text.Trim) = 0 Then
                            TextBox4.Text = ""
                        End If

                        TextBox2.Text = data_row15("acount")
                        TextBox7.Text = data_row15("scubnum")
                        TextBox3.Text = data_row15("declaration")
                        ComboBox19.Text = data_row15("bill7")
                        ' diskind 0 selects discount by value and 1 discount by multiplication.
                        ' Any other value leaves the radio buttons and caption as they were.
                        If data_row15("diskind") = 0 Then
                            RadioButton1.Checked = True
                            Button4.Text = "خصم بالقيمة"
                        ElseIf data_row15("diskind") = 1 Then
                            RadioButton3.Checked = True
                            Button4.Text = "خصم بالضرب"
                        End If
                        ComboBox3.Text = data_row15("sum1")
                        DomainUpDown1.Text = data_row15("brank")
                        ' A stored amo2 of 0 is shown as 1.
                        If data_row15("amo2") = 0 Then
                            TextBox1.Text = 1
                        Else
                            TextBox1.Text = data_row15("amo2")
                        End If
                        ComboBox2.Text = data_row15("place")
                        ComboBox1.Text = data_row15("payway")
                        ComboBox4.Text = data_row15("opp_aco")
                        DateTimePicker1.Text = data_row15("bdate")
                        d_price1 = data_row15("ppu2")
                        ComboBox6.Text = data_row15("ppu2")
                        now_orderz = data_row15("orderz")
                        ToolStripLabel3.Text = data_row15("bname")
                        ToolStripLabel9.Text = data_row15("bill102")
                        ComboBox7.Text = data_row15("m_center")
                        ComboBox8.Text = data_row15("m_discount")
                        ComboBox9.Text = data_row15("m_tran")
                        ComboBox10.Text = data_row15("amo4")
                        Label23.Text = data_row15("bill3")
                        TextBox18.Text = data_row15("ppu4")
                        TextBox6.Text = data_row15("fdiscount")
                        TextBox8.Text = data_row15("transport")
                        Label22.Text = data_row15("bill1")
                        Label2.Text = data_row15("ppu5")
                        Label16.Text = data_row15("bill17")
                        ComboBox11.Text = data_row15("bill18")
                        Label47.Text = data_row15("sum5")
                        dooooo = 2
                        TextBox17.Text = data_row15("price")
                        ' bill4 is parsed as a date string. A value that cannot be parsed throws
                        ' and ends the load in the Catch block, with only part of the form filled.
                        DateTimePicker2.Value = DateTime.Parse(data_row15("bill4"))
                        Dim thedayy36 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' Prev receives the account, the invoice date as yyyy/MM/dd, the ComboBox3
                        ' text and the invoice's orderz.
                        Call Prev(TextBox2.Text.Trim, thedayy36, ComboBox3.Text, now_orderz)
                        ' first_update is cleared only when the invoice has no scubnum. Otherwise
                        ' it keeps its earlier value.
                        If TextBox7.Text = "" Then
                            first_update = 0
                        End If
                        ' Rows are added only when the invoice has more than 400 lines. For
                        ' example, 451 lines (kk15 = 450) add 51 rows, which matches 451 when the
                        ' grid already holds 400.
                        If kk15 >= 400 Then
                            DataGridView1.Rows.Add(kk15 - 400 + 1)
                        End If
                        ' Row i15 of the result fills grid row i15, so the grid order follows the
                        ' order SQL Server returns the rows in.
                        For i15 = 0 To kk15
                            data_row15 = data_set15.Tables(0).Rows(i15)
                            DataGridView1.Rows(i15).Cells("Column25").Value = data_row15("bill101")
                            DataGridView1.Rows(i15).Cells("Column26").Value = data_row15("bill102")
                            DataGridView1.Rows(i15).Cells("Column27").Value = data_row15("bill103")
                            DataGridView1.Rows(i15).Cells("Column1").Value = data_row15("amo1")
                            DataGridView1.Rows(i15).Cells("Column2").Value = data_row15("ppu1")
                            DataGridView1.Rows(i15).Cells("Column15").Value = data_row15("bill12")
                            DataGridView1.Rows(i15).Cells("Column18").Value = data_row15("bill13")
                            DataGridView1.Rows(i15).Cells("Column12").Value = data_row15("sum2")
                            DataGridView1.Rows(i15).Cells("Column13").Value = data_row15("amo3")
                            DataGridView1.Rows(i15).Cells("Column3").Value = data_row15("amo")
                            DataGridView1.Rows(i15).Cells("Column14").Value = data_row15("ppu3")
                            Dim cc As DataGridViewComboBoxCell = DataGridView1.Rows(i15).Cells("Column4")
                            ' The unit list of each line comes from treetable1, matched on the
                            ' material name stored in ppu1. When several materials match, the last
                            ' one is used.
                            strSQL11 = "select * from treetable1 where  mname = @mname  "
                            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString)
                            data_set11 = New DataSet : data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                cc.Dispose()
                                cc.Items.Add(data_row11("unite1"))
                                cc.Items.Add(data_row11("unite2"))
                                cc.Items.Add(data_row11("unite3"))
                                cc.Value = data_row15("unite")

                            End If
                            ' Set again after the unit list is filled. When no material matches,
                            ' the cell still gets the stored unit, even though its list has no
                            ' such item.
                            DataGridView1.Rows(i15).Cells("Column4").Value = data_row15("unite")
                            DataGridView1.Rows(i15).Cells("Column5").Value = data_row15("bill5")
                            DataGridView1.Rows(i15).Cells("Column6").Value = data_row15("bill6")
                            prii1 = Val(data_row15("ppu"))
                            ' The price is formatted with the pattern in countn and parsed back,
                            ' so the cell shows it rounded to that precision.
                            DataGridView1.Rows(i15).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                            DataGridView1.Rows(i15).Cells("Column8").Value = data_row15("discount")
                            DataGridView1.Rows(i15).Cells("Column9").Value = data_row15("sum3")
                            DataGridView1.Rows(i15).Cells("Column21").Value = data_row15("bill14")
                            DataGridView1.Rows(i15).Cells("Column20").Value = data_row15("bill15")
                            DataGridView1.Rows(i15).Cells("Column10").Value = data_row15("msum")
                            DataGridView1.Rows(i15).Cells("Column22").Value = data_row15("bill98")
                            DataGridView1.Rows(i15).Cells("Column23").Value = data_row15("bill99")
                            DataGridView1.Rows(i15).Cells("Column24").Value = data_row15("bill100")
                            ' A blank v_end leaves the cell as it is instead of writing an empty
                            ' value.
                            If data_row15("v_end").ToString.Trim <> "" Then
                                DataGridView1.Rows(i15).Cells("Column28").Value = data_row15("v_end")
                            End If
                            DataGridView1.Rows(i15).Cells("Column11").Value = data_row15("s_house")
                        Next
                    End If
                    Call Lap_datagridveiw1()
                    mjmek = 0
                    ' cr11 and cr12 are read right after Lap_datagridveiw1 runs. The total adds
                    ' Column3 and Column14 only for rows whose Column1 is not blank.
                    For i = 0 To cr11
                        If DataGridView1.Rows(i).Cells("Column1").Value.ToString.Trim <> "" Then
                            mjmek = mjmek + Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)
                        End If
                    Next
                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ' The buttons and menu items are enabled only on this path, after an existing
                    ' or new invoice has been shown.
                    ToolStripButton3.Enabled = True
                    MenuItem2.Enabled = True
                    ToolStripButton4.Enabled = True
                    MenuItem20.Enabled = True
                Else
                    ToolStripButton1_Click(sender, e)
                End If

                ' dao is 1 while focus moves to TextBox3, so a Leave raised by that move fails the
                ' dao = 0 test and does not reload. It is set back to 0 right after.
                add_fa = 1
                dao = 1
                TextBox3.Select()
                TextBox3.Focus()
                dao = 0
                first = 0
            End If

            Call Refdata()

            Call Coloring_rows_DataGridView(Me.DataGridView1)
            Call AutoNumberDataGridRows(Me.DataGridView1)
            ' Lets the grid repaint before the cursor is reset in Finally.
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5279")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Computes the stock balance of material t1 up to date t4, with t2 units of type t3 taken out.
    ''' When t5 is 1 and that balance lies outside the material's limits, it adds a line to
    ''' ListView3 and sets amok to 1. The limits stay in the shared fields ul and ll, and the
    ''' difference to the crossed limit stays in qq.
    ''' </summary>
    Sub Mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer)
        Try
            Dim ds As DataSet
            Dim dr As DataRow
            Dim ff1, ff2 As Decimal
            Dim u1, u2, u3, mn, lm As String
            Dim mgm1, mgm2 As Decimal
            ds = New DataSet()
            Dim strSQL As String
            ' t1 may match the material number or either of the codes trem10 and trem11.
            strSQL = "select * from treetable1 where mnumber = @t1 " & " or trem10 = @t1" & " or trem11 = @t1"
            Dim DataAdapter1 As New SqlDataAdapter(strSQL, CSUD)
            DataAdapter1.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            ds = New DataSet
            DataAdapter1.Fill(ds)
            Dim kk15 As Integer = ds.Tables(0).Rows.Count - 1
            ' The method goes on only when exactly one material matches. No match or several
            ' matches end it without a message.
            If kk15 = 0 Then
                dr = ds.Tables(0).Rows(kk15)
                ul = dr("ulimit")
                ll = dr("llimit")
                ff1 = dr("sub1")
                ff2 = dr("sub2")
                u1 = dr("unite1")
                u2 = dr("unite2")
                u3 = dr("unite3")
                mn = dr("mname")
            Else
                Exit Sub
            End If
            ' Both limits at 0 means the material has no limits, so it is not checked.
            If ul = 0 And ll = 0 And t5 = 1 Then
                Exit Sub
            End If
            Dim fcou23 As Decimal = 0
            ' Converts the quantity to the first unit. For example, 3 of unite2 with sub1 = 12
            ' gives 36. A unit matching none of the three leaves fcou23 at 0.
            If t3 = u1 Then
                fcou23 = t2 * 1
            ElseIf t3 = u2 Then
                fcou23 = t2 * ff1
            ElseIf t3 = u3 Then
                fcou23 = t2 * ff2
            End If

            ' The movement table name comes from Get_t for this material. Each of its rows adds
            ' a_in and subtracts a_out.
            lm = Get_t(t1, 1)
            strSQL = "select * from " & lm & " where bdate <= @bdate"
            Dim DataAdapter2 As New SqlDataAdapter(strSQL, CSUD)
            DataAdapter2.SelectCommand.Parameters.AddWithValue("@bdate", If(t4, ""))
            ds = New DataSet
            DataAdapter2.Fill(ds)
            Dim kk As Integer = ds.Tables(0).Rows.Count - 1
            Dim fei As Decimal = 0
            Dim foo As Decimal = 0
            ' mgm1 is the balance up to t4 and mgm2 the balance after this line. With no movements
            ' the balance starts at 0, so mgm2 is just minus the quantity.
            If kk >= 0 Then
                For k = 0 To kk
                    dr = ds.Tables(0).Rows(k)
                    fei = fei + dr("a_in")
                    foo = foo + dr("a_out")
                Next
                mgm1 = fei - foo
                mgm2 = mgm1 - fcou23
            Else
                mgm1 = 0
                mgm2 = mgm1 - fcou23
            End If

            ' Both balances are rounded to the countn pattern before they are compared with the
            ' limits.
            mgm1 = CDbl(mgm1.ToString(countn))
            mgm2 = CDbl(mgm2.ToString(countn))

            If t5 = 1 Then

                ' ul acts as the lower bound and ll as the upper bound. For example, with ul 10,
                ' ll 100 and mgm2 7, qq becomes -3 and the line is listed. A balance exactly on a
                ' bound also counts as outside.
                If mgm2 <= ul Then
                    qq = mgm2 - ul
                    amok = 1
                ElseIf mgm2 >= ll Then
                    qq = mgm2 - ll
                    amok = 1
                End If
                ' Only a line outside its own limits is listed. amok may already be 1 from an
                ' earlier line.
                If mgm2 > ul And mgm2 < ll Then
                    Exit Sub
                End If
                ' ul and ll are rounded only after the comparison. Since they are shared fields,
                ' the rounded values stay for later callers.
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))

                Dim mgm11, mgm12, mgm13, mgm14, mgm15 As Decimal
                ' The balances, limits and difference are multiplied by the same factor chosen for
                ' t3 as above, which is 1 for unite1, sub1 for unite2 and sub2 for unite3.
                If t3 = u1 Then
                    mgm11 = mgm1 * 1
                    mgm12 = mgm2 * 1
                    mgm13 = ul * 1

                    mgm14 = ll * 1
                    mgm15 = qq * 1
                ElseIf t3 = u2 Then
                    mgm11 = mgm1 * ff1
                    mgm12 = mgm2 * ff1
                    mgm13 = ul * ff1
                    mgm14 = ll * ff1
                    mgm15 = qq * ff1
                ElseIf t3 = u3 Then
                    mgm11 = mgm1 * ff2
                    mgm12 = mgm2 * ff2
                    mgm13 = ul * ff2
                    mgm14 = ll * ff2
                    mgm15 = qq * ff2
                End If

                ' The listed line shows the code, name, balance before, quantity, balance after,
                ' both limits, the difference and the unit, in that order.
                item = ListView3.Items.Add(t1)

                item.SubItems.Add(mn)
                item.SubItems.Add(mgm11)
                item.SubItems.Add(t2)
                item.SubItems.Add(mgm12)
                item.SubItems.Add(mgm13)
                item.SubItems.Add(mgm14)
                item.SubItems.Add(mgm15)
                item.SubItems.Add(t3)

            End If
        Catch ex As Exception
            ' Any failure, such as an unparseable value or a missing column, is shown and ends the
            ' method without adding a line to the list.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5270")
        End Try
    End Sub

End Class
