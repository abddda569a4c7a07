' Loads a saved bill into the form when the bill-number box loses focus, and offers a
' parameterised two-column update. The Leave handler first settles which bill number the current
' user may see, by owner name or by rank. It then reads every row of that bill, fills the header
' controls from one row and the item grid from all rows, and loads the linked journal rows into
' DataGridView3 through lode_kid. Form-level fields such as dao, first, now_number_bill115,
' old_num and now_orderz carry state between this handler and the rest of the form. dao is raised
' while focus moves to TextBox3 so that a Leave fired by that move does no work.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    Public Sub Update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        Dim ss5 As String = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2 where " & t5 & " = @v3"
        Dim cmd7 As New SqlClient.SqlCommand(ss5, oCmd.Connection)
        cmd7.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd7.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd7.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd7.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1122")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Try


            ' These two flags are set on every Leave, even when dao is not 0 and the rest of the
            ' load is skipped.
            new_bill = "O"
            hlaa = "u"
            If dao = 0 Then

                Me.Cursor = Cursors.WaitCursor
                ' Text that Val reads as less than 1, such as blank or non-numeric text, stops
                ' here before the grid is cleared. The Finally block still restores the cursor.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If

                ' first is 1 only while the grid is being cleared, so code that reads it can tell
                ' that clearing apart from normal edits.
                first = 1
                Call Cler_datagrid()
                first = 0

                ' With ucda = 1, a user may only open bills saved under their own name. A bill
                ' owned by someone else is swapped for the nearest own bill whose brank does not
                ' exceed urank.
                If ucda = 1 Then

                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    ' The value returned by Modify_num, not the raw typed number, is what every
                    ' query below compares with bnumber.
                    dd = Modify_num(dd1)

                    strSQL19 = "select * from bill where bnumber = @bnumber "
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set19 = New DataSet()
                    data_adapter19.Fill(data_set19)
                    ' kk19 is the index of the last row, so -1 means no bill has this number and
                    ' the typed number is kept as it is.
                    kk19 = data_set19.Tables(0).Rows.Count - 1

                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        If user_name <> data_row19("bname") Then
                            ' Both queries end with the wanted bill in the last row. btm = 1 sorts
                            ' lower numbers ascending and so takes the nearest lower bill. btm = 2
                            ' sorts higher numbers descending and so takes the nearest higher
                            ' bill. With own bills 3, 7, 12 and 15 and a request for 9, btm 1
                            ' gives 7 and btm 2 gives 12.
                            If btm = 1 Then
                                strSQL20 = "select * from bill where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                            ElseIf btm = 2 Then
                                strSQL20 = "select * from bill where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                            data_set20 = New DataSet()
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ' The substitute number replaces the typed one and is the bill
                                ' loaded below.
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))

                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", vbInformation + vbMsgBoxRight, "تنبيه")
                                ' This puts back the number of the bill already shown, which is
                                ' then loaded again below.
                                ToolStripTextBox1.Text = now_number_bill115
                            End If
                        End If
                    End If
                Else
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)

                    strSQL19 = "select * from bill where bnumber = @bnumber "
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set19 = New DataSet()
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1

                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' Without the ownership rule, only rank applies. A bill ranked above the
                        ' user's urank is replaced by the nearest lower-numbered bill with brank
                        ' not above urank.
                        If urank < data_row19("brank") Then
                            strSQL20 = "select * from bill where bnumber < @bnumber and brank <= @brank order by bnumber"

                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                            data_set20 = New DataSet()
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", vbInformation + vbMsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill115
                            End If
                        End If
                    End If

                End If


                ' From here on, the number in the box is final: it was either typed, substituted,
                ' or restored. now_number_bill115 keeps it for later restores.
                now_number_bill115 = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill115
                dd = Modify_num(dd)

                ' This only checks that the bill table has any rows at all. When it is empty, the
                ' new-bill handler runs instead of a load.
                strSQL18 = "select top 2 * from bill order by bnumber"
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_set18 = New DataSet()
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1

                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = now_number_bill115
                    strsql15 = "select * from bill where bnumber = @bnumber "
                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set15 = New DataSet()
                    data_adapter15.Fill(data_set15)
                    ' Every row with this bnumber is one item line of the bill, and each row also
                    ' carries the bill's header columns. kk15 is the last row's index.
                    kk15 = data_set15.Tables(0).Rows.Count - 1

                    If kk15 < 0 Then


                        ' No saved bill has this number, so the form is reset for a new bill.
                        ' old_num = 0 marks that nothing existing is being edited, and the item
                        ' panel stays disabled.
                        old_num = 0

                        ToolStripComboBox2.Text = bas563
                        ToolStripComboBox4.Text = bas564
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        DateTimePicker1.Value = Now
                        ComboBox3.Text = bas42
                        Label68.Text = ""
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

                        TabControlPanel2.Enabled = False
                        Call Cler_datagrid()

                    ElseIf kk15 >= 0 Then
                        ' Header values are taken from the last item row.
                        data_row15 = data_set15.Tables(0).Rows(kk15)


                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False
                        ToolStripComboBox2.Text = data_row15("bill40")
                        ToolStripComboBox4.Text = data_row15("bill56")

                        ' old_num and old_orderz keep the loaded bill's number and order so later
                        ' code can compare against them.
                        now_number_bill115 = Val(data_row15("bnumber"))
                        old_num = Val(data_row15("bnumber"))

                        Label68.Text = chikk1(Val(data_row15("bnumber")))
                        old_orderz = Val(data_row15("orderz"))

                        TextBox4.Text = data_row15("bill19")
                        ' A stored zero in bill19 is shown as an empty box.
                        If Val(TextBox4.Text.Trim) = 0 Then
                            TextBox4.Text = ""
                        End If
                        TextBox2.Text = data_row15("acount")
                        TextBox7.Text = data_row15("scubnum")
                        TextBox3.Text = data_row15("declaration")
                        ComboBox19.Text = data_row15("bill7")
                        ' diskind 0, 1 and 2 pick the discount mode radio button and its caption.
                        ' Any other value leaves the previous selection untouched.
                        If data_row15("diskind") = 0 Then
                            RadioButton1.Checked = True
                            Button4.Text = "خصم بالقيمة"
                        ElseIf data_row15("diskind") = 1 Then
                            RadioButton3.Checked = True
                            Button4.Text = "خصم بالضرب"
                        ElseIf data_row15("diskind") = 2 Then
                            RadioButton4.Checked = True
                            Button4.Text = "خصم بالتقسيم"
                        End If

                        ComboBox3.Text = data_row15("sum1")
                        DomainUpDown1.Text = data_row15("brank")
                        TextBox1.Text = data_row15("amo2")
                        ComboBox2.Text = data_row15("place")
                        ComboBox1.Text = data_row15("payway")
                        ComboBox4.Text = data_row15("opp_aco")
                        DateTimePicker1.Text = data_row15("bdate")

                        d_price1 = data_row15("ppu2")
                        ComboBox6.Text = data_row15("ppu2")

                        now_orderz = data_row15("orderz")
                        ToolStripLabel3.Text = data_row15("bname")
                        ToolStripLabel9.Text = data_row15("bill104")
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

                        ' DateTime.Parse throws on text it cannot read. The outer Catch then
                        ' reports it and the rest of the load, including the item grid, is
                        ' skipped.
                        DateTimePicker2.Value = DateTime.Parse(data_row15("bill4"))

                        '_________________________________Start إضافة سجل الفاتورة المراجعة  _____________________________
                        Dim conv_date As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' The bill date is passed on as a "yyyy/MM/dd" string together with the
                        ' account, the ComboBox3 text and the order value.
                        Call Prev(TextBox2.Text.Trim, conv_date, ComboBox3.Text, now_orderz)

                        If TextBox7.Text = "" Then
                            first_update = 0
                        End If


                        TabControlPanel2.Enabled = True

                        ' The loop below writes to rows 0 to kk15 without adding any, so rows
                        ' beyond 400 are added first. For example, 450 item rows give kk15 = 449,
                        ' and 50 rows are added.
                        If kk15 >= 400 Then
                            DataGridView1.Rows.Add(kk15 - 400 + 1)
                        End If


                        ' data_row15 is reused as the loop variable. After the loop it holds the
                        ' last row, which the lode_kid call relies on.
                        For i = 0 To kk15
                            data_row15 = data_set15.Tables(0).Rows(i)

                            DataGridView1.Rows(i).Cells("Column25").Value = data_row15("bill101")
                            DataGridView1.Rows(i).Cells("Column26").Value = data_row15("bill102")
                            DataGridView1.Rows(i).Cells("Column27").Value = data_row15("bill103")
                            DataGridView1.Rows(i).Cells("Column1").Value = data_row15("amo1")
                            DataGridView1.Rows(i).Cells("Column2").Value = data_row15("ppu1")
                            DataGridView1.Rows(i).Cells("Column15").Value = data_row15("bill12")
                            DataGridView1.Rows(i).Cells("Column18").Value = data_row15("bill13")
                            DataGridView1.Rows(i).Cells("Column12").Value = data_row15("sum2")
                            DataGridView1.Rows(i).Cells("Column13").Value = data_row15("amo3")
                            DataGridView1.Rows(i).Cells("Column3").Value = data_row15("amo")

                            DataGridView1.Rows(i).Cells("Column14").Value = data_row15("ppu3")

                            '_________________________________Start  Column4 _____________________________
                            Dim unite1 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")

                            ' The item name in ppu1 is looked up in treetable1. The last matching
                            ' row's three unit columns become the choices of this row's unit
                            ' drop-down.
                            strsql11 = "select * from treetable1 where  mname = @mname  "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString())
                            data_set11 = New DataSet()
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1

                            If kk11 >= 0 Then

                                data_row11 = data_set11.Tables(0).Rows(kk11)


                                unite1.Dispose()
                                unite1.Items.Add(data_row11("unite1"))
                                unite1.Items.Add(data_row11("unite2"))
                                unite1.Items.Add(data_row11("unite3"))
                                unite1.Value = data_row15("unite")

                            End If


                            '_________________________________end  Column4 _____________________________

                            DataGridView1.Rows(i).Cells("Column4").Value = data_row15("unite")
                            ' The unit value is written whether or not the lookup found the item.
                            DataGridView1.Rows(i).Cells("Column5").Value = data_row15("bill5")
                            DataGridView1.Rows(i).Cells("Column6").Value = data_row15("bill6")

                            prii1 = Val(data_row15("ppu"))
                            ' The unit price is formatted with the countn pattern and turned back
                            ' into a Double, so the cell holds the value rounded as that pattern
                            ' rounds it.
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))

                            DataGridView1.Rows(i).Cells("Column8").Value = data_row15("discount")
                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15("sum3")
                            DataGridView1.Rows(i).Cells("Column21").Value = data_row15("bill14")
                            DataGridView1.Rows(i).Cells("Column20").Value = data_row15("bill15")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15("msum")
                            DataGridView1.Rows(i).Cells("Column22").Value = data_row15("bill98")
                            DataGridView1.Rows(i).Cells("Column23").Value = data_row15("bill99")
                            DataGridView1.Rows(i).Cells("Column24").Value = data_row15("bill100")
                            ' A blank v_end leaves Column28 as it was.
                            If data_row15("v_end").ToString.Trim <> "" Then
                                DataGridView1.Rows(i).Cells("Column28").Value = data_row15("v_end")
                            End If

                            DataGridView1.Rows(i).Cells("Column11").Value = data_row15("s_house")

                            '_________________________________end إضافة سجل الفاتورة المراجعة   _____________________________

                        Next

                    End If
                    If kk15 >= 0 Then
                        ' The journal entries are looked up by this bill's number and its bill16
                        ' value, both taken from the last item row.
                        Call lode_kid(Val(data_row15("bnumber")), data_row15("bill16"))
                    Else
                        ' With no saved bill, the journal grid gets 25 empty, coloured and
                        ' numbered rows, and its four total labels are zeroed.
                        DataGridView3.Rows.Clear()
                        DataGridView3.Rows.Add(25)
                        Label38.Text = 0
                        Label41.Text = 0
                        Label42.Text = 0
                        Label43.Text = 0
                        Call Coloring_rows_DataGridView3(DataGridView3)
                        Call AutoNumberDataGridRows(DataGridView3)
                    End If
                    Call Lap_datagridveiw1()

                    mjmek = 0

                    ' mjmek adds Column3 and Column14 of each row from 0 to cr11 whose Column1 is
                    ' not blank. For example, rows (5, 2) and (3, 0) give 10. cr12 is shown next
                    ' to it.
                    For i As Integer = 0 To cr11
                        If DataGridView1.Rows(i).Cells("Column1").Value.ToString.Trim <> "" Then
                            mjmek = mjmek + Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)
                        End If
                    Next

                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton4.Enabled = True


                Else
                    Call ToolStripButton1_Click(sender, e)

                End If

                add_fa = 1
                ' dao = 1 while focus moves to TextBox3, so any Leave raised by that move returns
                ' at once instead of loading again.
                dao = 1
                TextBox3.Select()
                TextBox3.Focus()
                dao = 0
                first = 0
            End If

            ' Colouring and numbering run on every Leave that gets this far, including when dao
            ' blocked the load.
            Call Coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            ' Pending window messages are processed so the filled grids repaint before the cursor
            ' is reset.
            Application.DoEvents()


        Catch ex As Exception
            ' Any error in the lookup or load is shown with code R1123. Finally restores the
            ' cursor even after the early Exit Sub.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1123")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads the journal lines whose daily8 equals bill number t1 as text and whose daily7 equals
    ''' t2 into DataGridView3, then shows the debit total, the credit total and their balance.
    ''' Errors are shown with code A5191, and the grid may then be left partly filled.
    ''' </summary>
    Sub lode_kid(t1 As Integer, t2 As String)
        Try
            DataGridView3.Rows.Clear()
            strSQL5 = "select * from daily where daily8 = @daily8 and daily7 = @daily7 "
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@daily8", CStr(t1))
            data_adapter5.SelectCommand.Parameters.AddWithValue("@daily7", If(t2, ""))
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If kk5 >= 0 Then
                ' kk5 + 25 rows means all the entries plus 25 blank rows for new lines.
                DataGridView3.Rows.Add(kk5 + 25)
                Dim ce As Decimal = 0
                Dim cm As Decimal = 0
                Dim mm As Decimal
                For i = 0 To kk5

                    data_row5 = data_set5.Tables(0).Rows(i)
                    DataGridView3.Rows(i).Cells("Column56").Value = data_row5("debt")
                    ce += data_row5("debt")
                    DataGridView3.Rows(i).Cells("Column57").Value = data_row5("credit")
                    cm += data_row5("credit")
                    DataGridView3.Rows(i).Cells("Column59").Value = data_row5("acount1")
                    DataGridView3.Rows(i).Cells("Column55").Value = data_row5("declaration")


                Next

                Label38.Text = ce
                Label41.Text = cm
                ' mm is debit minus credit, and its sign picks the label. Debits of 100 and 50
                ' with a credit of 120 give mm = 30, shown in Label43, while Label42 shows 0. A
                ' negative mm is shown as it stands, minus sign included, in Label42.
                mm = ce - cm
                If mm > 0 Then
                    Label42.Text = 0
                    Label43.Text = mm
                ElseIf mm < 0 Then
                    Label42.Text = mm
                    Label43.Text = 0
                ElseIf mm = 0 Then
                    Label42.Text = 0
                    Label43.Text = 0
                End If

            Else
                ' When no journal rows match, there are only 25 blank rows and all totals are 0.
                DataGridView3.Rows.Add(25)
                Label38.Text = 0
                Label41.Text = 0
                Label42.Text = 0
                Label43.Text = 0
            End If
            Call Coloring_rows_DataGridView3(DataGridView3)
            Call AutoNumberDataGridRows(DataGridView3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5191")
        End Try
    End Sub

    ''' <summary>
    ''' Each time rows are added, including the bulk Rows.Add during a load, the whole grid is
    ''' recoloured and renumbered.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Call Coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub
End Class
