' Drives a purchase-invoice form: searching the item grid, keeping the paid and remaining amounts
' in step, deleting a whole invoice with its ledger rows, and moving through pages. Edits to
' TextBox6 and TextBox17 recompute each other, and the shared flag dooooo stops that pair from
' feeding back into itself. The search handlers keep the last matched row in mtgg so Button5 can
' continue from it. They also leave i_kode holding the code of the last row examined, and
' ToolStripMenuItem20 looks that code up. The delete handler reads the invoice's rows first, then
' removes dependent rows table by table, and removes the bill rows last.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Charts
Imports DevComponents.DotNetBar.Charts.DataManipulation
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports JbsaPrintDataGridView
Imports System.Management

Partial Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when umatmovs is non-zero, and looks up the current i_kode in treetable1. Form35
    ''' is opened only when exactly one row comes back.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim frr As New Form35
            If umatmovs <> 0 Then
                Dim strSQL3 As String = "select * from treetable1 where mnumber = @mnumber "

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                ' A Nothing i_kode is sent as an empty string instead of a null parameter.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", If(i_kode, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' kk3 is the row count minus one, so 1 row gives 0 and opens the form; 0 rows
                ' gives -1 and 2 rows give 1, and neither opens anything.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    frr.Show()
                    frr.Label26.Text = data_row3("mnumber")
                    frr.Label25.Text = data_row3("mname")
                    ' The labels are filled before the button is clicked programmatically, so its
                    ' handler runs with this item's number and name already on the form.
                    frr.ToolStripButton1.PerformClick()
                Else
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5289")
        End Try
    End Sub

    ''' <summary>
    ''' Val("-5") is -5, so the box is reset to 0. That assignment raises TextChanged again and Tut
    ''' runs on the second pass too. Non-numeric text gives Val 0 and is left as typed.
    ''' </summary>
    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        If Val(TextBox18.Text) < 0 Then
            TextBox18.Text = 0
        End If
        Tut()
    End Sub

    ''' <summary>
    ''' Same negative clamp as TextBox18, but no recalculation follows.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        If Val(TextBox8.Text) < 0 Then
            TextBox8.Text = 0
        Else
        End If
    End Sub

    ''' <summary>
    ''' Any change to Label23 or Label22 triggers a recalculation through Tut.
    ''' </summary>
    Private Sub Label23_TextChanged(sender As Object, e As EventArgs) Handles Label23.TextChanged
        Tut()
    End Sub
    Private Sub Label22_TextChanged(sender As Object, e As EventArgs) Handles Label22.TextChanged
        Tut()
    End Sub

    ''' <summary>
    ''' Label2 becomes Label23 plus TextBox6, e.g. 100 + 50 = 150. With Label22 = 0, TextBox17 is
    ''' set to that 150. With Label22 = 200 and Label16 = 0, TextBox17 is set to (200 - 150) + 0 =
    ''' 50.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            Label2.Text = Val(Label23.Text) + Val(TextBox6.Text.Trim)

            Dim nnn1 As Decimal = Val(Label22.Text.Trim)
            Dim nnn2 As Decimal = Val(Label2.Text.Trim)


            If nnn1 = 0 Then
                ' dooooo is set to 2 before TextBox17 is written, so TextBox17's handler returns
                ' at once instead of writing TextBox6 back. If the new text equals the old text,
                ' no TextChanged is raised and the flag stays 2 until TextBox17 next changes.
                dooooo = 2
                TextBox17.Text = nnn2
            Else
                dooooo = 2
                TextBox17.Text = ((nnn1 - nnn2) + Val(Label16.Text))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4614")
        End Try
    End Sub

    ''' <summary>
    ''' Works the reverse direction: derives TextBox6 from TextBox17 according to the checked radio
    ''' button. Writing TextBox6 fires the handler above, which rewrites TextBox17 with dooooo set
    ''' to 2.
    ''' </summary>
    Private Sub TextBox17_TextChanged(sender As Object, e As EventArgs) Handles TextBox17.TextChanged
        Try

            ' Consumes the one-shot flag set by TextBox6's handler and resets it to 1, so the next
            ' user edit is processed normally.
            If dooooo = 2 Then
                dooooo = 1
                Return
            End If

            Dim ooor As Decimal

            If RadioButton1.Checked Then
                ooor = (Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text))
                ' The result is formatted with countn, turned back into a Double, and then
                ' assigned as text.
                TextBox6.Text = CDbl(ooor.ToString(countn))
            ElseIf RadioButton3.Checked Then
                Dim o1 As String = TextBox18.Text.Trim
                o1 = Chek_name(o1)
                If Val(TextBox18.Text.Trim) > 0 Then

                    ooor = (Val(Label22.Text) - Val(Label23.Text))

                    ' Percentage mode: with Label22 = 1000, Label23 = 100, Label33 = 500 and
                    ' TextBox18 = 10, this gives 900 - 50 = 850. Then TextBox17 = 200 leaves 650.
                    ooor = ooor - (((Val(Label33.Text)) * Val(TextBox18.Text)) / 100)

                    ooor = ooor - Val(TextBox17.Text)

                    TextBox6.Text = CDbl(ooor.ToString(countn))

                Else
                    ooor = (Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text))

                    TextBox6.Text = CDbl(ooor.ToString(countn))
                End If
            ElseIf RadioButton4.Checked Then
                ' The positive check keeps the division by TextBox18 below from ever dividing by
                ' zero.
                If Val(TextBox18.Text) > 0 Then

                    ' The deduction is Label33 minus Label33 / TextBox18. With Label33 = 500 and
                    ' TextBox18 = 4, that is 500 - 125 = 375.
                    ooor = (Val(Label22.Text) - Val(Label23.Text) - (Val(Label33.Text) - Val(Label33.Text) / Val(TextBox18.Text)) - Val(TextBox17.Text))
                    TextBox6.Text = CDbl(ooor.ToString(countn))
                Else
                    ' Resetting TextBox18 fires its own handler, which calls Tut.
                    TextBox18.Text = 0
                    ooor = (Val(Label22.Text) - Val(Label23.Text) - Val(TextBox17.Text))
                    TextBox6.Text = CDbl(ooor.ToString(countn))

                End If
            End If

            ' Puts the caret at the end, because the TextBox6 round trip may have replaced
            ' TextBox17's text while the user was typing.
            Me.TextBox17.SelectionStart = Me.TextBox17.Text.Length
            Me.TextBox17.SelectionLength = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1162")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text with every "%" character removed, e.g. "12%" becomes "12". Empty input
    ''' falls through and returns Nothing, and so does text made only of "%", because ch starts as
    ''' Nothing. No return type is declared, so the result is an Object.
    ''' </summary>
    Function Chek_name(ByVal t1 As String)
        Try
            If t1 = "" Then
            Else

                Dim ch1 As String
                Dim ch As String
                Dim i As Integer = 0

                For i = 0 To t1.Length - 1
                    ch1 = t1.Substring(i, 1)
                    If ch1 <> "%" Then
                        ch = ch & ch1
                    End If
                Next
                Return ch
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4615")
        End Try
    End Function
    ''' <summary>
    ''' Reloads the grid and then selects and scrolls to the first row whose Column1 or Column2
    ''' contains the search text. That row index is stored in mtgg for Button5. Contains is
    ''' case-sensitive, and empty search text matches row 0.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try


            Lap_datagridveiw1()

            ' cr11 is used as the last index, so the loop includes row cr11.
            For id7 As Integer = 0 To cr11

                i_kode = DataGridView1.Rows(id7).Cells("Column1").Value
                i_name = DataGridView1.Rows(id7).Cells("Column2").Value

                If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(id7).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = id7
                    mtgg = id7
                    Exit For
                ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                    DataGridView1.Rows(id7).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = id7
                    mtgg = id7
                    Exit For
                Else
                    DataGridView1.Rows(0).Selected = False
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1163")
        End Try
    End Sub


    ''' <summary>
    ''' Find-next: the same match test, but only rows after mtgg are checked. With mtgg = 3 and the
    ''' next hit at row 7, mtgg becomes 7.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try

            Lap_datagridveiw1()

            For id7 As Integer = 0 To cr11


                If id7 > mtgg Then
                    i_kode = DataGridView1.Rows(id7).Cells("Column1").Value
                    i_name = DataGridView1.Rows(id7).Cells("Column2").Value

                    If i_kode.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(id7).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = id7
                        mtgg = id7
                        Exit For
                    ElseIf i_name.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView1.Rows(id7).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = id7
                        mtgg = id7
                        Exit For
                    Else
                        DataGridView1.Rows(0).Selected = False
                    End If
                End If
                ' Reaching the last index without an Exit For means there was no further match.
                ' The grid scrolls to the top and mtgg becomes -1, so the next press starts again
                ' at row 0. A match on row cr11 itself exits first and keeps mtgg at cr11.
                If id7 = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1164")
        End Try
    End Sub

    ''' <summary>
    ''' A new Form107 instance is opened on every click.
    ''' </summary>
    Private Sub Button51_Click_1(sender As Object, e As EventArgs) Handles Button51.Click
        Dim ffff = New Form107
        ffff.Show()
    End Sub

    ''' <summary>
    ''' Hides the panel that the delete handler shows when the demo check stops it.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub
    ''' <summary>
    ''' Deletes the current purchase invoice and every row tied to it, then clears the form.
    ''' prossss1 stays 1 for the whole run and is reset in Finally on every exit, including the
    ''' early Returns.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try


            prossss1 = 1


            ' In demo mode, when c_dem leaves tajw as "d", a panel is shown and the delete and
            ' related commands are disabled before anything is removed.
            If demo1 = 1 Then
                c_dem("bill")
                If tajw = "d" Then

                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()

                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Return

                End If
            End If

            ' Only a ubuyd value of 1 may delete. Any other value shows a message and stops.
            If ubuyd = 1 Then
            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Return
            End If

            If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                Cursor = Cursors.WaitCursor


                ' The delete is logged to libraa21 with the user, machine name, IP address and
                ' both 12- and 24-hour times, before any row is removed.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete",
     "فواتير المشتريات", "Purchase invoice", reselw, rsbar, now_number_bill115, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
                strSQL89 = "select * from bill where bnumber = @bnumber "
                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                ' The invoice number goes through Modify_num for the bill lookup, just as it does
                ' for the final bill deletes.
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill115), ""))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1

                ' With no rows the handler returns, and Finally still restores the cursor.
                ' Otherwise the header fields below are read from the last row, index kk89.
                If kk89 >= 0 Then
                    data_row89 = data_set89.Tables(0).Rows(kk89)
                Else
                    Return
                End If

                ' Each account name read from the header passes through Modify_table three times
                ' in a row. The result is used as a table name for Delet_record89.
                Dim cost_center1 As String = Modify_table(data_row89("m_center"))
                cost_center1 = Modify_table(cost_center1)
                cost_center1 = Modify_table(cost_center1)

                ACC_VAT = Modify_table(data_row89("bill18"))
                ACC_VAT = Modify_table(ACC_VAT)
                ACC_VAT = Modify_table(ACC_VAT)

                Dim ACC_Discount As String = Modify_table(data_row89("bill9"))
                ACC_Discount = Modify_table(ACC_Discount)
                ACC_Discount = Modify_table(ACC_Discount)

                Dim acount As String = Modify_table(data_row89("acount"))
                acount = Modify_table(acount)
                acount = Modify_table(acount)

                Dim opp_aco As String = Modify_table(data_row89("opp_aco"))
                opp_aco = Modify_table(opp_aco)
                opp_aco = Modify_table(opp_aco)

                Dim ACC_DISCOUNT_TABLE As String = Modify_table(data_row89("m_discount"))
                ACC_DISCOUNT_TABLE = Modify_table(ACC_DISCOUNT_TABLE)
                ACC_DISCOUNT_TABLE = Modify_table(ACC_DISCOUNT_TABLE)

                Dim ACC_TRAN As String = Modify_table(data_row89("m_tran"))
                ACC_TRAN = Modify_table(ACC_TRAN)
                ACC_TRAN = Modify_table(ACC_TRAN)

                Dim amo4 As String = Modify_table(data_row89("amo4"))
                amo4 = Modify_table(amo4)
                amo4 = Modify_table(amo4)


                ' Runs once per bill row, from 0 to kk89 inclusive.
                For ty = 0 To kk89
                    Dim tj8 As String
                    data_row89 = data_set89.Tables(0).Rows(ty)

                    ' Get_t on the row's material gives tj8, which serves as the table name in the
                    ' deletes below.
                    tj8 = Get_t(data_row89("material"), 3)

                    ' sum6 is held as a string, so the comparisons with 6 and 5 below rely on VB's
                    ' implicit conversion. Values other than "1", 6 and 5 skip the deletes in this
                    ' block.
                    Dim sum6_89 As String = data_row89("sum6")
                    Dim kind_89 As String = data_row89("kind")


                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr

                    If sum6_89 = "1" Or sum6_89 = 6 Then

                        ' Both the cash and credit kinds are deleted, so it does not matter which
                        ' kind the invoice was.
                        Delet_record89(tj8, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                        Delet_record89(tj8, "bnumber", now_number_bill115, "bkind", "شراء آجل")

                        Delet_record90("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "Purchases")



                    ElseIf sum6_89 = 5 Then

                        Delet_record89(tj8, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                        Delet_record89(tj8, "bnumber", now_number_bill115, "bkind", "شراء آجل")

                        Delet_record90("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "Purchases")


                        ' For sum6 = 5 the row's kind also names a table, after the same triple
                        ' Modify_table pass, and its entries for this invoice are removed too.
                        kind_89 = Modify_table(data_row89("kind"))
                        kind_89 = Modify_table(kind_89)
                        kind_89 = Modify_table(kind_89)

                        Delet_record89(kind_89, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                        Delet_record89(kind_89, "bnumber", now_number_bill115, "bkind", "شراء آجل")

                    End If

                    ' Reads grid row ty, so the grid must hold at least as many rows as the bill,
                    ' in the same order. Otherwise the outer Catch stops the loop partway through.
                    Up_date_mat(DataGridView1.Rows(ty).Cells("Column1").Value, 1)
                    u_name1 = DataGridView1.Rows(ty).Cells("Column1").Value
                    update_mat(u_name1)
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr

                    ' Runs for every row whatever sum6 is, after Up_date_mat and update_mat for
                    ' the grid item.
                    Delet_record90("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "Purchases")
                    Up_date_mat(data_row89("material"), 2)
                Next

                ' The cost-center table is not checked for emptiness. The VAT, discount,
                ' transport, amo4, opposite-account and account tables below are skipped when
                ' their name is empty.
                Delet_record89(cost_center1, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                Delet_record89(cost_center1, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                If ACC_VAT <> "" Then
                    Delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(ACC_VAT, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If

                If ACC_Discount <> "" Then
                    Delet_record89(ACC_Discount, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(ACC_Discount, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If


                ' Daily rows are matched by the kind text with a space and the invoice number
                ' appended, not by bnumber.
                delet_record2("daily", "bkind", "شراء آجل " & now_number_bill115)
                delet_record2("daily", "bkind", "شراء نقدي " & now_number_bill115)


                If ACC_DISCOUNT_TABLE <> "" Then
                    Delet_record89(ACC_DISCOUNT_TABLE, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(ACC_DISCOUNT_TABLE, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If

                If ACC_TRAN <> "" Then
                    Delet_record89(ACC_TRAN, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(ACC_TRAN, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If

                If amo4 <> "" Then
                    Delet_record89(amo4, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(amo4, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If


                If opp_aco <> "" Then
                    Delet_record89(opp_aco, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(opp_aco, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If

                If acount <> "" Then
                    Delet_record89(acount, "bnumber", now_number_bill115, "bkind", "شراء آجل")
                    Delet_record89(acount, "bnumber", now_number_bill115, "bkind", "شراء نقدي")
                End If

                ' The bill rows go last, after every field needed from them has been read.
                Delet_record89("bill", "bnumber", Modify_num(now_number_bill115), "bkind", "شراء آجل")

                Delet_record89("bill", "bnumber", Modify_num(now_number_bill115), "bkind", "شراء نقدي")

            Else
                Return
            End If


            ' Resets the form for a fresh invoice. Several of these assignments fire the
            ' TextChanged handlers above, and they recompute from the zeroed values.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True

            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42
            TextBox1.Text = 1
            TextBox2.Text = ""
            Label29.Text = 0
            TextBox7.Text = ""
            TextBox3.Text = ""
            ComboBox19.Text = ""
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label22.Text = 0
            Label2.Text = 0

            Label47.Text = 0
            TextBox17.Text = 0
            TextBox8.Text = 0
            TextBox18.Text = 0
            DomainUpDown1.Text = 1
            Cler_datagrid()
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1179")
        Finally
            Cursor = Cursors.Default
            prossss1 = 0
        End Try
    End Sub

    ''' <summary>
    ''' Builds a DELETE with the table and the two column names joined in as text, while both values
    ''' are sent as parameters. A null value becomes an empty string.
    ''' </summary>
    Public Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        ' A new connection is made for each call. oCmd only carries it, and cmd1 runs on it.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL771 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 "

        Dim cmd1 As New SqlClient.SqlCommand(strSQL771, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))

        Try
            With oCmd
                .Connection.Open()
                cmd1.ExecuteNonQuery()

            End With
        Catch ex As Exception
            ' Errors are shown and swallowed, so the invoice delete carries on with its next
            ' table.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1187")

        Finally
            ' Closing in Finally releases the connection even when Open or the delete fails.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The same as Delet_record89 but with a third column and value in the WHERE clause, all joined
    ''' with AND.
    ''' </summary>
    Public Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL771 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 "

        Dim cmd1 As New SqlClient.SqlCommand(strSQL771, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v3", If(t6, ""))

        Try
            With oCmd
                .Connection.Open()
                cmd1.ExecuteNonQuery()

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4939")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to page 1 and then calls the leave handler and Process6_Exited directly to reload that
    ''' page. btm is set to 1 first.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1
        btm = 1


        ToolStripTextBox1_Leave(sender, e)
        Process6_Exited(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Steps back one page and never goes below 1: 5 becomes 4, 2 becomes 1, and 1 stays 1
        ' because 1 - 1 is not greater than 0.
        If (Val(ToolStripTextBox1.Text.Trim) - 1) > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = 1
        Else
            ToolStripTextBox1.Text = 1
            btm = 1
        End If
        ToolStripTextBox1_Leave(sender, e)
        Process6_Exited(sender, e)
    End Sub

End Class
