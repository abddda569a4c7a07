' Holds a running-total lookup, handlers that keep TextBox6 and TextBox17 in step with each other,
' a code-or-name search over DataGridView1, and deletion of the current bill. The members share
' state: i_kode, which the grid search sets, picks the treetable1 row that jard_list and
' ToolStripMenuItem20_Click read. mtgg carries the search position from TextBox5 to Button5, and
' ttr stops TextBox6_TextChanged from rewriting TextBox17 while TextBox17_TextChanged writes
' TextBox6. Deletion loads the bill3 rows for now_number_bill, clears their movements from
' material and account tables through delet_record89, removes the bill3 rows last, and then resets
' the form.
Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums a_in minus a_out over the rows of the table named by the matched treetable1 row, up to
    ''' date t2, then divides by t3; t1 is not read. Example: rows (a_in 10, a_out 3) and (5, 0)
    ''' give 12, and t3 = 4 gives 3. When i_kode matches no row or several rows, the result is 0. A
    ''' t3 of 0 throws on the Decimal division, shows the message and leaves the result unset.
    ''' </summary>
    Public Function jard_list(ByVal t1 As String, ByVal t2 As String, ByVal t3 As Decimal)
        Dim sum_total As Decimal
        Try
            Dim mainsql As String
            ' The row is found by i_kode, the shared field last set by the grid search, not by any
            ' argument.
            mainsql = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlClient.SqlDataAdapter(mainsql, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = (data_set3.Tables(0).Rows.Count - 1)
            ' kk3 is the count minus one, so this branch runs only when exactly one row matched.
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                Dim ba As String
                ' The table name is mcom passed three times through Modify_table; it is
                ' concatenated into the SQL because a parameter cannot stand for a table name.
                ba = Modify_table(data_row3("mcom"))
                ba = Modify_table(ba)
                ba = Modify_table(ba)
                ' Ordering by bdate does not change the sum; only the bdate <= t2 filter does.
                Dim com As String = "select * from " & ba & " where bdate <= @bdate order by bdate "
                data_adapter4 = New SqlClient.SqlDataAdapter(com, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@bdate", If(t2, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                Dim k_out As Integer = data_set4.Tables(0).Rows.Count - 1
                sum_total = "0"
                For i = "0" To k_out
                    data_row4 = data_set4.Tables(0).Rows(i)
                    sum_total = (sum_total + data_row4("a_in")) - data_row4("a_out")
                Next
                sum_total = sum_total / t3
                ' Formatting with countn and converting back rounds the result to the format
                ' shared with the other amount boxes.
                sum_total = CDbl(sum_total.ToString(countn))
            End If
            jard_list = sum_total
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2544")
        End Try
    End Function
    ''' <summary>
    ''' Opens Form35 for the account that i_kode matches, but only when umatmovs is not 0 and
    ''' exactly one treetable1 row matches.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim K As New Form35

            If umatmovs = 0 Then Exit Sub
            Dim mainsql As String
            mainsql = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlClient.SqlDataAdapter(mainsql, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = (data_set3.Tables(0).Rows.Count - 1)
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The labels are filled before PerformClick, so whatever ToolStripButton1's
                ' handler reads from them is already in place when it runs.
                K.Show()
                K.Label26.Text = data_row3("mnumber")
                K.Label25.Text = data_row3("mname")
                K.ToolStripButton1.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub
    ''' <summary>
    ''' Writing "0" here raises this event again, so a negative entry runs Tut twice: once in the
    ''' nested call and once after it returns.
    ''' </summary>
    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        If Val(TextBox18.Text) < 0 Then TextBox18.Text = "0"
        Tut()
    End Sub


    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If Val(TextBox8.Text) < 0 Then TextBox8.Text = "0"
    End Sub


    Private Sub Label22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label22.TextChanged
        Tut()
    End Sub


    ''' <summary>
    ''' ttr is "1" only while TextBox17_TextChanged is writing TextBox6; exiting then keeps this
    ''' formula, which has no TextBox18 term, from overwriting TextBox17.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If ttr = "1" Then Exit Sub
        If bas653 = "1" Then
            ' Val reads the leading number and gives 0 for empty text. Example: Label22 100,
            ' TextBox40 10, TextBox6 30 gives Label2 40 and TextBox17 60, or 75 when bas653 is "1"
            ' and Label25 is 15.
            Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
            TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox6.Text) + Val(Label25.Text)
        Else
            Label2.Text = Val(TextBox40.Text) + Val(TextBox6.Text.Trim)
            TextBox17.Text = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox6.Text)
        End If
    End Sub


    ''' <summary>
    ''' The inverse of TextBox6_TextChanged: TextBox6 is derived from TextBox17, and the
    ''' RadioButton3 and RadioButton4 modes also take a deduction based on Label33 and TextBox18.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        Try
            Dim sum_total As Decimal
            If RadioButton1.Checked = True Then
                If bas653 = "1" Then
                    sum_total = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text) + Val(Label25.Text)
                Else
                    sum_total = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text)
                End If
                TextBox6.Text = CDbl(sum_total.ToString(countn))
            ElseIf RadioButton3.Checked = True Then
                If Val(TextBox18.Text) > 0 Then
                    If bas653 = "1" Then
                        ' Percentage deduction: Label33 200 with TextBox18 5 takes off 200 * 5 /
                        ' 100 = 10.
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - (Val(Label33.Text) * Val(TextBox18.Text) / 100) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - (Val(Label33.Text) * Val(TextBox18.Text) / 100) - Val(TextBox17.Text)
                    End If

                    ' ttr brackets the write so the TextBox6 handler does not recompute TextBox17
                    ' without the deduction just applied.
                    ttr = "1"
                    TextBox6.Text = CDbl(sum_total.ToString(countn))
                    ttr = "0"
                Else
                    If bas653 = "1" Then
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text)
                    End If

                    TextBox6.Text = CDbl(sum_total.ToString(countn))
                End If
            ElseIf RadioButton4.Checked = True Then
                ' The > 0 test also keeps the division by TextBox18 below from dividing by zero.
                If Val(TextBox18.Text) > 0 Then
                    If bas653 = "1" Then
                        ' Label33 200 with TextBox18 4 takes off 200 - 200 / 4 = 150.
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - (Val(Label33.Text) - (Val(Label33.Text) / Val(TextBox18.Text))) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - (Val(Label33.Text) - (Val(Label33.Text) / Val(TextBox18.Text))) - Val(TextBox17.Text)
                    End If
                    ttr = "1"
                    TextBox6.Text = CDbl(sum_total.ToString(countn))
                    ttr = "0"
                Else
                    ' Resetting TextBox18 raises its handler, which calls Tut before the sum below
                    ' is computed.
                    TextBox18.Text = "0"
                    If bas653 = "1" Then
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text) + Val(Label25.Text)
                    Else
                        sum_total = Val(Label22.Text) - Val(TextBox40.Text) - Val(TextBox17.Text)
                    End If
                    TextBox6.Text = CDbl(sum_total.ToString(countn))

                End If
            End If

            ' Moving the caret to the end keeps typing appending after the handlers have rewritten
            ' the boxes.
            TextBox17.SelectionStart = TextBox17.Text.Length
            TextBox17.SelectionLength = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2551")
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the grid and selects the first row whose Column1 or Column2 text contains the
    ''' search text. Contains is case-sensitive, and empty text matches row 0. i_kode and i_name end
    ''' up holding the matched row, or the last row scanned.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Try
            Lap_datagridveiw1()
            DataGridView1.ClearSelection()

            ' cr11 is the last row index the scan uses; a cell whose Value is Nothing makes
            ' ToString throw, which the Catch reports.
            For ii As Integer = 0 To cr11
                i_kode = DataGridView1.Rows(ii).Cells("Column1").Value.ToString
                i_name = DataGridView1.Rows(ii).Cells("Column2").Value.ToString
                If i_kode.Trim.Contains(TextBox5.Text.Trim) = True Then
                    DataGridView1.Rows(ii).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = ii
                    ' mtgg records the hit so Button5 can continue from the row after it.
                    mtgg = ii
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) = True Then
                    DataGridView1.Rows(ii).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = ii
                    mtgg = ii
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub


    ''' <summary>
    ''' Find-next: the same match test, applied only to rows after mtgg. Example: with cr11 9 and
    ''' mtgg 3, a hit at row 6 sets mtgg to 6.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Lap_datagridveiw1()
            For ii As Integer = 0 To cr11
                ' A hit on the last row exits the loop before the reset below, so that reset
                ' happens on the following click instead.
                If ii > mtgg Then
                    i_kode = DataGridView1.Rows(ii).Cells("Column1").Value.ToString
                    i_name = DataGridView1.Rows(ii).Cells("Column2").Value.ToString
                    If i_kode.Trim.Contains(TextBox5.Text.Trim) = True Then
                        DataGridView1.Rows(ii).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = ii
                        mtgg = ii
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) = True Then
                        DataGridView1.Rows(ii).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = ii
                        mtgg = ii
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' When the scan reaches the last row without a hit, mtgg returns to -1 and the grid
                ' scrolls to the top, so the next click starts over.
                If ii = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = "0"
                    mtgg = "-1"
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new, independent Form107 on each click.
    ''' </summary>
    Private Sub Button51_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        Dim FRM76 As New Form107
        FRM76.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the bill now_number_bill after a demo check, a permission check (ureselld) and an
    ''' OK/Cancel confirmation. A Cancel or a missing permission exits before anything is removed.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        Try

            If demo1 = "1" Then
                c_dem("bill3")
                ' After c_dem runs, tajw "d" shows GroupBox23 and disables the save, delete and
                ' two menu items instead of deleting.
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If
            If ureselld = "1" Then
                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub

                ' The wait cursor is set only after confirmation; Finally restores it on every
                ' exit from the Try, Exit Sub included.
                Me.Cursor = Cursors.WaitCursor
                strSQL89 = "select * from bill3 where bnumber = @bnumber "
                data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                Dim cust_acc, the_acc1, opp_aco1, disc2, tran2, vat2 As String
                Dim kkh, kind2 As String
                Dim sum12 As String
                ' The account table names are read from the last bill3 row, kk89, and each passes
                ' three times through Modify_table. With no rows they stay unassigned and the item
                ' loop below does not run.
                If kk89 >= 0 Then
                    data_row89 = data_set89.Tables(0).Rows(kk89)
                    cust_acc = Modify_table(data_row89("m_center"))
                    cust_acc = Modify_table(cust_acc)
                    cust_acc = Modify_table(cust_acc)
                    ACC_VAT = Modify_table(data_row89("bill61"))
                    ACC_VAT = Modify_table(ACC_VAT)
                    ACC_VAT = Modify_table(ACC_VAT)
                    the_acc1 = Modify_table(data_row89("acount"))
                    the_acc1 = Modify_table(the_acc1)
                    the_acc1 = Modify_table(the_acc1)
                    opp_aco1 = Modify_table(data_row89("opp_aco"))
                    opp_aco1 = Modify_table(opp_aco1)
                    opp_aco1 = Modify_table(opp_aco1)


                    disc2 = Modify_table(data_row89("m_discount"))
                    disc2 = Modify_table(disc2)
                    disc2 = Modify_table(disc2)
                    tran2 = Modify_table(data_row89("m_tran"))
                    tran2 = Modify_table(tran2)
                    tran2 = Modify_table(tran2)

                    vat2 = Modify_table(data_row89("bill9"))
                    vat2 = Modify_table(vat2)
                    vat2 = Modify_table(vat2)


                End If
                ' Sppr turns the position ty of kk89 into ppr, which drives the progress bar.
                For ty = 0 To kk89
                    data_row89 = data_set89.Tables(0).Rows(ty)
                    kkh = Get_t(data_row89("material"), 3)
                    sum12 = data_row89("sum6")
                    kind2 = data_row89("kind")
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr
                    ' sum6 selects which tables hold this line's movements. Codes 1 and 6 use only
                    ' the material table from Get_t(material, 3); other codes remove nothing per
                    ' line.
                    If sum12 = "1" Or sum12 = 6 Then

                        ' Each table is cleared with the same three codes, i4, i3 and i19, as are
                        ' the account tables below.
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i4")
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i3")
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i19")

                    ElseIf sum12 = 4 Then
                        ' For code 4, movements are also removed from the table of every drarador009
                        ' row whose taa01 is this material, and then from the material's own
                        ' table.
                        query3 = "select * from drarador009 where taa01 = @material"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@material", data_row89("material").ToString())
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = (data_set3.Tables(0).Rows.Count - 1)
                        Dim ff1 As String
                        For ii = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(ii)
                            ff1 = data_row3("taa05")
                            ff1 = Get_t(ff1, 2)
                            delet_record89(ff1, "bnumber", now_number_bill, "mat11", "i4")
                            delet_record89(ff1, "bnumber", now_number_bill, "mat11", "i3")
                            delet_record89(ff1, "bnumber", now_number_bill, "mat11", "i19")
                        Next
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i4")
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i3")
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i19")

                    ElseIf sum12 = 5 Then
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i4")
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i3")
                        delet_record89(kkh, "bnumber", now_number_bill, "mat11", "i19")
                        kind2 = Modify_table(data_row89("kind"))
                        kind2 = Modify_table(kind2)
                        kind2 = Modify_table(kind2)
                        delet_record89(kind2, "bnumber", now_number_bill, "acunt7", "i4")
                        delet_record89(kind2, "bnumber", now_number_bill, "acunt7", "i3")
                        delet_record89(kind2, "bnumber", now_number_bill, "acunt7", "i19")

                    End If

                Next


                ' The customer account is cleared for every bill, whatever its lines were.
                delet_record89(cust_acc, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(cust_acc, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(cust_acc, "bnumber", now_number_bill, "acunt7", "i19")

                ' The VAT account ACC_VAT is touched only when bas653 is "1", the same flag that
                ' adds Label25 in the amount handlers.
                If bas653 = "1" Then
                    delet_record89(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i3")
                    delet_record89(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i4")
                    delet_record89(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i19")


                End If



                ' The daily call puts the arguments in another order: the codes go in third place
                ' and the bill number in fifth.
                delet_record89("daily", "daily7", "i3", "daily8", now_number_bill)
                delet_record89("daily", "daily7", "i4", "daily8", now_number_bill)
                delet_record89("daily", "daily7", "i19", "daily8", now_number_bill)


                delet_record89(disc2, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(disc2, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(disc2, "bnumber", now_number_bill, "acunt7", "i19")


                delet_record89(tran2, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(tran2, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(tran2, "bnumber", now_number_bill, "acunt7", "i19")

                ' A credit return keeps the rate box's "1" as opp_aco (ComboBox4 = TextBox1), which is no account.
                If data_row89("opp_aco") <> "1" Then
                    delet_record89(opp_aco1, "bnumber", now_number_bill, "acunt7", "i3")
                    delet_record89(opp_aco1, "bnumber", now_number_bill, "acunt7", "i4")
                    delet_record89(opp_aco1, "bnumber", now_number_bill, "acunt7", "i19")
                End If


                delet_record89(vat2, "bnumber", now_number_bill, "acunt7", "i3")
                delet_record89(vat2, "bnumber", now_number_bill, "acunt7", "i4")
                delet_record89(vat2, "bnumber", now_number_bill, "acunt7", "i19")
                ' The account from the acount column is cleared only when TextBox2 holds text.
                If TextBox2.Text <> "" Then
                    delet_record89(the_acc1, "bnumber", now_number_bill, "acunt7", "i3")
                    delet_record89(the_acc1, "bnumber", now_number_bill, "acunt7", "i4")
                    delet_record89(the_acc1, "bnumber", now_number_bill, "acunt7", "i19")

                End If


                ' The bill3 rows go last, so an exception in any earlier delete leaves the bill
                ' itself in place and reported by the Catch.
                delet_record89("bill3", "bnumber", Modify_num(now_number_bill), "bill16", "i3")
                delet_record89("bill3", "bnumber", Modify_num(now_number_bill), "bill16", "i4")
                delet_record89("bill3", "bnumber", Modify_num(now_number_bill), "bill16", "i19")


            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' Resets the form to a new empty bill, using bas42 and bas377 as the combo defaults
            ' and the current user as the label.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            DateTimePicker1.Value = Now()
            ComboBox3.Text = bas42
            ComboBox11.Text = bas377
            TextBox1.Text = "1"
            TextBox2.Text = ""
            Label29.Text = "0"
            TextBox7.Text = ""
            TextBox3.Text = ""
            TextBox15.Text = ""
            ComboBox19.Text = ""
            ToolStripLabel3.Text = user_name
            Label22.Text = "0"
            Label2.Text = "0"
            Label47.Text = "0"
            TextBox17.Text = "0"
            TextBox8.Text = "0"
            TextBox18.Text = "0"
            DomainUpDown1.Text = "1"
            Cler_datagrid()


            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' MsgBox is modal, so the bar keeps its last value until the message is closed.
            ProgressBar1.Value = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub



End Class
