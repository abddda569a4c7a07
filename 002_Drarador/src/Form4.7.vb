' Rewrites a loaded costing invoice in place. updatee reads the invoice's stored drarador018 rows
' to recover its history order, its item table and its ledger accounts. It deletes the i14 entries
' carrying this invoice number from that item table and those ledgers, then deletes the invoice
' rows. It then walks the grid rows counted into cr11, writing an invoice row and two ledger
' entries for each. On the last row it also writes the three summary entries and the two stock
' movements, then updates the item.
Imports System.Data.SqlClient

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the loaded costing invoice t1 over itself: its i14 stock rows and ledger entries and
    ''' its drarador018 rows go as ToolStripButton3 removes them, then the invoice is written again
    ''' the way saave writes it, under the same number and history order.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            Dim zx2 As String
            ' cr11 must be set first: the rewrite loop runs from 0 to cr11, so with no filled grid
            ' rows (-1) the old invoice is deleted and nothing is written back.
            lap_datagridveiw1()
            If Get_t(TextBox1.Text.Trim, 3) = Nothing Then
                MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            strSQL3 = "select * from drarador018 where taa01 = @taa01 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", CStr(t1))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With no stored rows for t1, the sub returns before anything is deleted.
            If kk3 < 0 Then Exit Sub
            data_row3 = data_set3.Tables(0).Rows(kk3)
            ' The last row's taa02 is reused as orderz, so the rewritten entries keep their place
            ' in each table's date-then-orderz order.
            orderz = Val(data_row3.Item("taa02").ToString)
            zx2 = Get_t(data_row3.Item("taa04"), 3)
            ' The item table named by taa04 is cleared first, then the three ledgers named in
            ' taa20 to taa22, then the ledger named in each row's taa15.
            delet_record5(zx2, "mat11", "i14", "bnumber", t1)
            For Each acc As String In {"taa20", "taa21", "taa22"}
                zx2 = Modify_table(Modify_table(Modify_table(data_row3.Item(acc))))
                delet_record5(zx2, "acunt7", "i14", "bnumber", t1)
            Next
            For j As Integer = 0 To kk3
                zx2 = Modify_table(Modify_table(Modify_table(data_set3.Tables(0).Rows(j).Item("taa15"))))
                delet_record5(zx2, "acunt7", "i14", "bnumber", t1)
            Next
            delet_record4("drarador018", "taa01", t1)

            nnb = t1
            Dim cuur3 As String
            Dim emar As Decimal
            Dim anwar As Decimal
            Dim ikbal As Decimal
            ''invoice---------------
            For xc As Integer = 0 To cr11
                ' The grid date passes through a DateTimePicker, whose Value setter rejects dates
                ' outside its MinDate to MaxDate range, and is stored as yyyy/MM/dd text.
                Dim tdate As String = Format(New DateTimePicker() With {.Value = CDate(DataGridView1.Item(0, xc).Value)}.Value, "yyyy/MM/dd")
                insert_record003("drarador018", nnb, orderz, ToolStripLabel3.Text, TextBox1.Text.Trim, ComboBox5.Text, DomainUpDown1.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox3.Text.Trim, ComboBox19.Text.Trim, ComboBox1.Text, ComboBox2.Text, dtt1, _
                                         tdate, DataGridView1.Item(1, xc).Value, DataGridView1.Item(2, xc).Value, DataGridView1.Item(3, xc).Value, DataGridView1.Item(4, xc).Value, DataGridView1.Item(5, xc).Value, ComboBox7.Text, ComboBox4.Text, ComboBox3.Text, Label15.Text, Label14.Text, Label10.Text, "i14", bas245, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ''tafseel -------------------- Moftaaheen
                cuur3 = Modify_table(ComboBox4.Text)
                cuur3 = Modify_table(cuur3)
                cuur3 = Modify_table(cuur3)
                ' Each grid row gives two mirrored entries for the column 4 amount. One goes in
                ' the ComboBox4 account naming the row's account, and the other goes in the column
                ' 1 account naming ComboBox4, with the amount in the opposite position.
                insert_record_a(cuur3, DataGridView1.Item(4, xc).Value, 0, DataGridView1.Item(1, xc).Value, DataGridView1.Item(5, xc).Value, tdate, nnb, "تكليف", "", "", orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGridView1.Item(4, xc).Value, 0, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")
                ''tafseel -------------------- Haaseel
                cuur3 = Modify_table(DataGridView1.Item(1, xc).Value)
                cuur3 = Modify_table(cuur3)
                cuur3 = Modify_table(cuur3)
                insert_record_a(cuur3, 0, DataGridView1.Item(4, xc).Value, ComboBox4.Text, DataGridView1.Item(5, xc).Value, tdate, nnb, "تكليف", "", "", orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, DataGridView1.Item(4, xc).Value, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")


                ' The totals are posted once, on the last filled row, using that row's date.
                If xc = cr11 Then
                    cuur3 = Modify_table(ComboBox7.Text)
                    cuur3 = Modify_table(cuur3)
                    cuur3 = Modify_table(cuur3)
                    insert_record_a(cuur3, "0", Label15.Text, "فاتورة تكليف", TextBox3.Text.Trim, tdate, nnb, "تكليف", "", "", orderz, 0, "", 0, ComboBox19.Text.Trim, 0, Label15.Text, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")

                    cuur3 = Modify_table(ComboBox4.Text)
                    cuur3 = Modify_table(cuur3)
                    cuur3 = Modify_table(cuur3)
                    insert_record_a(cuur3, "0", Label14.Text, "فاتورة تكليف", TextBox3.Text.Trim, tdate, nnb, "تكليف", "", "", orderz, 0, "", 0, ComboBox19.Text.Trim, 0, Label14.Text, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")

                    cuur3 = Modify_table(ComboBox3.Text)
                    cuur3 = Modify_table(cuur3)
                    cuur3 = Modify_table(cuur3)
                    insert_record_a(cuur3, Label10.Text, "0", "فاتورة تكليف", TextBox3.Text.Trim, tdate, nnb, "تكليف", "", "", orderz, 0, "", 0, ComboBox19.Text.Trim, Label10.Text, 0, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")

                    cuur3 = Get_t(TextBox1.Text.Trim, 3)
                    strSQL2 = "select * from " & QuoteTableName(cuur3) & " where bdate <= @bdate order by bdate ,orderz "
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@bdate", tdate)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        emar = data_row2("mmed")
                    Else
                        emar = 0
                    End If
                    emar = CDbl(emar.ToString("n4"))
                    anwar = 0
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        anwar = anwar + data_row2("a_in") - data_row2("a_out")
                    Next

                    ' The incoming cost is the weighted average of one unit at Label10 and the
                    ' existing balance at emar. With emar 10, anwar 4 and Label10 15, it is (15 +
                    ' 40) / 5 = 11.
                    ikbal = (CDec(Val(Label10.Text) * 1) + (emar * anwar)) / (anwar + 1)
                    ' bnFailed is cleared here and tested after both movements are written; if it
                    ' is set by then, the sub returns before the item update and the success
                    ' message.
                    bnFailed = False
                    ikbal = CDbl(ikbal.ToString("n4"))
                    ' The outgoing movement names ComboBox7 and is priced at emar. The incoming
                    ' one names ComboBox3 and is priced at ikbal, and the two differ also in their
                    ' 1/0 flags.
                    insert_record_bn(cuur3, nnb, ComboBox7.Text, TextBox1.Text.Trim, "", "", bas42, 1, "", "", "", 0, Label15.Text, "", "", "", "", "", "", 0, 0, "", "", 1, 0, Label15.Text, ComboBox1.Text, 0, 0, dtt1, "آجل", "تكليف إخراج", Label10.Text, emar, TextBox3.Text.Trim, TextBox8.Text.Trim, 0, 0, Label15.Text, 0, 0, ComboBox1.Text, 1, ComboBox5.Text, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, Label15.Text, 0, 0, "", 0, 0, orderz, Label10.Text, "", 0, 0, 0, 0, ComboBox19.Text.Trim, "", 0, "Mandated", "i14", 0, 0, 0, 0, 0, 0, 0, bas245, 0)
                    insert_record_bn(cuur3, nnb, ComboBox3.Text, TextBox1.Text.Trim, "", "", bas42, 1, "", "", "", 0, Label10.Text, "", "", "", "", "", "", 0, 0, "", "", 0, 1, Label10.Text, ComboBox2.Text, 0, 0, dtt1, "آجل", "تكليف إدخال", Label10.Text, ikbal, TextBox3.Text.Trim, TextBox8.Text.Trim, 0, 0, Label10.Text, 0, 0, ComboBox2.Text, 1, ComboBox5.Text, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, Label10.Text, 0, "", 0, 0, orderz, Label10.Text, "", 0, 0, 0, 0, ComboBox19.Text.Trim, "", 0, "Mandated", "i14", 0, 0, 0, 0, 0, 0, 0, bas245, 0)

                    If bnFailed Then Exit Sub
                    update_mat(TextBox1.Text.Trim)
                    Up_date_mat(TextBox1.Text.Trim, 2)
                End If

            Next
            MsgBox("لقد تم تعديل الفاتورة بنجاح ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            ' An exception ends the rewrite where it occurred, leaving whatever was already
            ' deleted or written as it is.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2844")
        End Try
    End Sub
End Class
