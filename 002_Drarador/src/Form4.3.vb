' Saves a multi-row voucher from the grid and keeps the grid consistent while it is edited. saave
' numbers the voucher from drarador018 and history and writes one history header. For each grid
' row it writes one drarador018 row and two mirrored ledger entries. On the last row it adds three
' summary entries and a pair of stock rows priced from the material's running average. The
' CellEndEdit handler recomputes each row's amount and the Label14 total, resolves the typed
' account against treetable, and falls back to a picker filled by TextBox7_TextChanged; both saave
' and the handler call lap_datagridveiw1 first. Query state passes through shared fields such as
' strSQL2, data_set2 and kk2, and bnFailed carries insert failures from insert_record_bn back to
' saave.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.Management
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.Sql
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports a failed stock insert to saave: saave clears it just before its two insert_record_bn
    ''' calls, the Catch in insert_record_bn sets it, and saave checks it only after both calls have
    ''' run, so a failure in the first still lets the second execute.
    ''' </summary>
    Private bnFailed As Boolean

    ''' <summary>
    ''' Runs top to bottom with no enclosing transaction, so when an exception reaches the Catch the
    ''' rows already written stay and the rest are skipped. Grid rows 0 to cr11 are posted, and the
    ''' totals in Label10, Label14 and Label15 are used as they currently stand on the form.
    ''' </summary>
    Sub saave()
        Try
            lap_datagridveiw1()
            Dim cuur3 As String = Get_t(TextBox1.Text.Trim, 3)
            ' Comparing a String to Nothing with = also matches an empty string in VB, so an empty
            ' lookup result also stops the save before anything is written.
            If cuur3 = Nothing Then
                MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' The next voucher number is the taa01 of the last row in taa01 order plus one, so a
            ' last value of 41 gives 42 and an empty table gives 1; Val turns a non-numeric value
            ' into 0.
            strSQL2 = "select * from drarador018 order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)

                nnb = Val(data_row2("taa01"))
                nnb = nnb + 1
            Else
                nnb = 1
            End If

            Dim emar As Decimal
            Dim anwar As Decimal
            Dim ikbal As Decimal

            Dim ds8 As New DataSet
            ' orderz follows the same rule on history.bar, taking the highest and adding one, and
            ' is shared by the history row and every drarador018 and ledger row of this save.
            Dim sad8 As String = "select top 1 * from history order by bar DESC"
            Dim myAdapter8 As New SqlClient.SqlDataAdapter(sad8, CSUD)
            ds8 = New DataSet
            myAdapter8.Fill(ds8)
            Dim cr8 As Integer = ds8.Tables(0).Rows.Count - 1
            If cr8 >= 0 Then
                orderz = ds8.Tables(0).Rows(cr8).Item("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If

            Dim nk01 As String = "فاتورة تكليف"
            namze = "Mandated"
            kind_m = "i14"
            Dim nk02 As Integer = nnb
            Dim nk03 As String = ToolStripLabel3.Text
            Dim nk04 As String = dtt1
            Dim nk05 As String = new_date

            ' The header is written before any line, so it remains even if a later row fails.
            Insert_record69("history", orderz, nk01, nk02, nk03, nk04, nk05, namze, kind_m, "", "")
            ''invoice---------------
            For xc As Integer = 0 To cr11
                ' The DateTimePicker only carries the converted date; CDate throws on a cell it
                ' cannot read as a date, which aborts the loop after earlier rows have been
                ' written.
                Dim tdate As String = Format(New DateTimePicker() With {.Value = CDate(DataGridView1.Item(0, xc).Value)}.Value, "yyyy/MM/dd")
                ' One drarador018 row per grid row repeats the header fields and copies grid
                ' columns 1 to 5 beside them.
                insert_record003("drarador018", nnb, orderz, ToolStripLabel3.Text, TextBox1.Text.Trim, ComboBox5.Text, DomainUpDown1.Text, TextBox8.Text.Trim, TextBox9.Text.Trim, TextBox3.Text.Trim, ComboBox19.Text.Trim, ComboBox1.Text, ComboBox2.Text, dtt1, _
                                         tdate, DataGridView1.Item(1, xc).Value, DataGridView1.Item(2, xc).Value, DataGridView1.Item(3, xc).Value, DataGridView1.Item(4, xc).Value, DataGridView1.Item(5, xc).Value, ComboBox7.Text, ComboBox4.Text, ComboBox3.Text, Label15.Text, Label14.Text, Label10.Text, "i14", bas245, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ''tafseel -------------------- Moftaaheen
                cuur3 = Modify_table(ComboBox4.Text)
                ' Each Modify_table result is fed back in, three passes in all, and the final
                ' value names the table that receives the entry.
                cuur3 = Modify_table(cuur3)
                cuur3 = Modify_table(cuur3)
                ' The ComboBox4 account gets the row amount from column 4 in the first amount
                ' position, with the row's column-1 account as counterpart; the next entry mirrors
                ' it, putting the same amount in the second position on the column-1 account.
                insert_record_a(cuur3, DataGridView1.Item(4, xc).Value, 0, DataGridView1.Item(1, xc).Value, DataGridView1.Item(5, xc).Value, tdate, nnb, "تكليف", "", "", orderz, 0, 0, 0, ComboBox19.Text.Trim, DataGridView1.Item(4, xc).Value, 0, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")
                ''tafseel -------------------- Haaseel
                cuur3 = Modify_table(DataGridView1.Item(1, xc).Value)
                cuur3 = Modify_table(cuur3)
                cuur3 = Modify_table(cuur3)
                insert_record_a(cuur3, 0, DataGridView1.Item(4, xc).Value, ComboBox4.Text, DataGridView1.Item(5, xc).Value, tdate, nnb, "تكليف", "", "", orderz, 0, 0, 0, ComboBox19.Text.Trim, 0, DataGridView1.Item(4, xc).Value, bas42, 1, "Mandated", "i14", "", "", "", bas245, "", "", "", "", "", "", "", "", "")


                ' Summary entries and the stock pair are written once, on the last row, using that
                ' row's tdate. When Label14 holds the sum of column 4, the ComboBox4 entry here
                ' offsets the per-row entries: rows of 30 and 20 post 30 and 20 in the first
                ' position and 50 in the second.
                If xc = cr11 Then
                    cuur3 = Modify_table(ComboBox7.Text)
                    cuur3 = Modify_table(cuur3)
                    cuur3 = Modify_table(cuur3)
                    ' ComboBox7 receives Label15 in the second amount position, while ComboBox3
                    ' further down receives Label10 in the first.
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
                    ' Rows up to tdate, in bdate then orderz order, give the material's state at
                    ' the posting date: the last row's mmed becomes emar and the sum of a_in minus
                    ' a_out becomes anwar.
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
                    ' Formatting with n4 and parsing back rounds emar to four decimals; ikbal is
                    ' rounded the same way below.
                    emar = CDbl(emar.ToString("n4"))
                    anwar = 0
                    ' With no rows kk2 is -1, so the loop does not run and anwar stays 0.
                    For i As Integer = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        anwar = anwar + data_row2("a_in") - data_row2("a_out")
                    Next

                    ' The incoming cost blends the posted amount with the prior average, weighted
                    ' by the prior balance: with Label10 = 50, emar = 10 and anwar = 4 it gives (50
                    ' + 40) / 5 = 18. A balance of exactly -1 makes the divisor zero, and the
                    ' Decimal division throws after the ledger entries are already written.
                    ikbal = (CDec(Val(Label10.Text) * 1) + (emar * anwar)) / (anwar + 1)
                    bnFailed = False
                    ikbal = CDbl(ikbal.ToString("n4"))
                    ' The outgoing row is priced at emar and carries 1 in the 23rd value and 0 in
                    ' the 24th; the incoming row below is priced at ikbal with those flags
                    ' reversed, against ComboBox3 and Label10 instead of ComboBox7 and Label15.
                    insert_record_bn(cuur3, nnb, ComboBox7.Text, TextBox1.Text.Trim, "", "", bas42, 1, "", "", "", 0, Label15.Text, "", "", "", "", "", "", 0, 0, "", "", 1, 0, Label15.Text, ComboBox1.Text, 0, 0, dtt1, "آجل", "تكليف إخراج", Label10.Text, emar, TextBox3.Text.Trim, TextBox8.Text.Trim, 0, 0, Label15.Text, 0, 0, ComboBox1.Text, 1, ComboBox5.Text, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, Label15.Text, 0, 0, "", 0, 0, orderz, Label10.Text, "", 0, 0, 0, 0, ComboBox19.Text.Trim, "", 0, "Mandated", "i14", 0, 0, 0, 0, 0, 0, 0, bas245, 0)
                    insert_record_bn(cuur3, nnb, ComboBox3.Text, TextBox1.Text.Trim, "", "", bas42, 1, "", "", "", 0, Label10.Text, "", "", "", "", "", "", 0, 0, "", "", 0, 1, Label10.Text, ComboBox2.Text, 0, 0, dtt1, "آجل", "تكليف إدخال", Label10.Text, ikbal, TextBox3.Text.Trim, TextBox8.Text.Trim, 0, 0, Label10.Text, 0, 0, ComboBox2.Text, 1, ComboBox5.Text, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, Label10.Text, 0, "", 0, 0, orderz, Label10.Text, "", 0, 0, 0, 0, ComboBox19.Text.Trim, "", 0, "Mandated", "i14", 0, 0, 0, 0, 0, 0, 0, bas245, 0)

                    ' Both rows have been attempted by now; on failure the material refresh and
                    ' the success message are skipped, while every earlier row stays written.
                    If bnFailed Then Exit Sub
                    ' update_mat and Up_date_mat run only after both stock rows are in.
                    update_mat(TextBox1.Text.Trim)
                    Up_date_mat(TextBox1.Text.Trim, 2)
                End If

            Next
            ' This message appears only when both stock inserts succeeded; insert_record_bn shows
            ' its own errors.
            MsgBox("لقد تم إضافة الفاتورة بنجاح ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            ' Any exception not handled inside the called inserts ends the save here, including
            ' one from a later grid row.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2844")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 74 values by position, so the target table must have exactly 74 columns
    ''' in this order. Every value is bound as a string parameter and Nothing becomes an empty
    ''' string; numbers passed by saave arrive already converted to text. Errors are shown and
    ''' recorded in bnFailed instead of being thrown, so the caller learns of them only through that
    ''' flag.
    ''' </summary>
    Sub insert_record_bn(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sSQL As String = "insert into " & QuoteTableName(table_name) & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60,@t61,@t62,@t63,@t64,@t65,@t66,@t67,@t68,@t69,@t70,@t71,@t72,@t73,@t74)"
        Dim oCommand As New SqlClient.SqlCommand(sSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        For p As Integer = 0 To values.Length - 1
            ' Array index p is bound as @t(p+1), so index 0 binds @t1 and index 73 binds @t74,
            ' matching the placeholders in sSQL.
            oCommand.Parameters.AddWithValue("@t" & (p + 1).ToString(), If(values(p), ""))
        Next

        Try
            ' A new connection is made for each call and closed in Finally whether or not the
            ' insert succeeded.
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2858")
            bnFailed = True
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with six positional values; the two Integer arguments are bound as text, and a
    ''' failure is shown but not recorded in bnFailed, so callers cannot detect it.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim ssQL As String = "insert into " & QuoteTableName(table_name) & " values (@t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oCommand As New SqlClient.SqlCommand(ssQL, oCmd.Connection)
        oCommand.Parameters.AddWithValue("@t1", t1.ToString())
        oCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        oCommand.Parameters.AddWithValue("@t3", t3.ToString())
        oCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        oCommand.Parameters.AddWithValue("@t5", If(t5, ""))
        oCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2845")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Produces a single bracketed identifier: it trims, strips one existing pair of brackets and
    ''' un-doubles their ]], then doubles every ] and wraps the result. stock gives [stock], [a]]b]
    ''' gives a]b and then [a]]b] again, and Nothing gives []. A dotted name such as x.y becomes the
    ''' single name [x.y].
    ''' </summary>
    Private Function QuoteTableName(ByVal name As String) As String
        Dim n As String = If(name, "").Trim()
        If n.StartsWith("[") AndAlso n.EndsWith("]") AndAlso n.Length >= 2 Then
            n = n.Substring(1, n.Length - 2).Replace("]]", "]")
        End If
        Return "[" & n.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' After each edit this recomputes column 4 as column 2 times column 3, resolves an account
    ''' typed in column 1, and refreshes the Label14 total that saave posts.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim kkcor As Integer
        Dim r As Integer
        Dim emar As Decimal
        Try
            lap_datagridveiw1()
            Dim atr As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim Rr2 As Integer = DataGridView1.CurrentRow.Index
            kkcor = Rr2.ToString()
            ' Clamping runs only when column 1 was edited: column 2 below 0 becomes 0 and column 3
            ' below 1 becomes 1, so a row with 12.5 and 0 gets 12.5 times 1 = 12.5 in column 4.
            ' Edits to other columns only recompute the product, so a negative column 2 typed
            ' there is kept. Val gives 0 for non-numeric text.
            If atr = 1 Then
                If Val(DataGridView1.Item(2, kkcor).Value) < 0 Then
                    DataGridView1.Item(2, kkcor).Value = 0
                Else
                    DataGridView1.Item(2, kkcor).Value = Val(DataGridView1.Item(2, kkcor).Value)
                End If
                If Val(DataGridView1.Item(3, kkcor).Value) < 1 Then
                    DataGridView1.Item(3, kkcor).Value = 1
                Else
                    DataGridView1.Item(3, kkcor).Value = Val(DataGridView1.Item(3, kkcor).Value)
                End If
                emar = Val(DataGridView1.Item(2, kkcor).Value) * Val(DataGridView1.Item(3, kkcor).Value)
                ' countn is the format used to round the product before it is stored as a Double.
                DataGridView1.Item(4, kkcor).Value = CDbl(emar.ToString(countn))
            Else
                emar = Val(DataGridView1.Item(2, kkcor).Value) * Val(DataGridView1.Item(3, kkcor).Value)
                DataGridView1.Item(4, kkcor).Value = CDbl(emar.ToString(countn))
            End If
            Dim fk As String = DataGridView1.Item(1, kkcor).Value
            ' Account lookup tries three progressively looser searches in treetable, skipping rows
            ' with cchek = 2; each step accepts only a single match (kk1 = 0), and zero or several
            ' matches fall through to the next step.
            If atr = 1 Then

                strSQL1 = "select * from treetable where cchek <> 2 and acom = @fk "

                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@fk", If(fk, ""))
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)

                    DataGridView1.Item(1, kkcor).Value = data_row1("acom")

                    DataGridView1.Focus()

                Else
                    ' AND binds tighter than OR in SQL, so the cchek filter is repeated on each
                    ' side to apply to both the aname and the anumber match.
                    strSQL1 = "select * from treetable where cchek <> 2 AND aname = @fk or cchek <> 2 AND anumber = @fk "

                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@fk", If(fk, ""))
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)

                        DataGridView1.Item(1, kkcor).Value = data_row1("acom")

                    Else
                        ' The last attempt matches acom containing the text; if that too yields
                        ' zero or several rows, the picker opens.
                        strSQL1 = "select * from treetable where cchek <> 2 and acom like '%' + @fk + '%' order by fraction "

                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@fk", If(fk, ""))
                        data_set1 = New DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            DataGridView1.Item(1, kkcor).Value = data_row1("acom")
                        Else

                            ' GroupBox2 is centred on the form and the grid disabled while the
                            ' user picks; setting TextBox7 to the typed text raises TextChanged,
                            ' which fills ListBox6 with the candidates, and the cursor is placed
                            ' at the end.
                            GroupBox2.Top = Me.Height / 2 - GroupBox2.Height / 2
                            GroupBox2.Left = Me.Width / 2 - GroupBox2.Width / 2

                            DataGridView1.Enabled = False
                            GroupBox2.Visible = True

                            ComboBox2.BringToFront()
                            GroupBox2.Focus()
                            GroupBox2.Select()
                            TextBox7.Text = fk
                            TextBox7.Select()
                            TextBox7.Focus()
                            TextBox7.SelectionStart = TextBox7.Text.Length
                            TextBox7.SelectionLength = 0

                        End If

                    End If
                End If
            End If

11:
            ' The total runs after every edit, even when the picker has just been opened, summing
            ' column 4 of rows 0 to cr11 into Label14; a cell whose Value is Nothing counts as 0.
            Dim t1 As Decimal = 0
            Dim t2 As Decimal = 0
            For r = 0 To cr11
                t2 = DataGridView1.Rows(r).Cells(4).Value
                t1 = t1 + t2

            Next
            Label14.Text = CDbl(t1.ToString(countn))

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2853")
        End Try
    End Sub


    ''' <summary>
    ''' Refills ListBox6 on every change with acom values containing the trimmed text, excluding
    ''' cchek = 2, in aname order; an empty text matches every row. It reuses data_adapter2,
    ''' data_set2 and kk2, the same fields saave uses.
    ''' </summary>
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        Try


            Dim fk As String = TextBox7.Text.Trim
            ListBox6.Items.Clear()
            strSQL1 = "select * from treetable where acom like '%' + @fk + '%' AND cchek <> 2 order by aname asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@fk", fk)

            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' The single-row branch and the loop add the same column, so any count from one up
            ' lists every match, and no rows leaves the list empty.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox6.Items.Add(data_row2("acom"))

            ElseIf kk2 > 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox6.Items.Add(data_row2("acom"))

                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A2854")
        End Try
    End Sub
    End Class
