' Keeps card records and their payment schedules in step with the form, and offers account-name
' lookup while an account is typed into TextBox4. saave takes the next card number, pads it to six
' digits and writes the card to drarador004. It then writes a first-payment row and one row per
' schedule line to drarador003. updatee finds an existing card by its padded number, rewrites the
' card by serial, and replaces its payment rows. The writes go through parameterised helpers that
' each open and close their own connection from CSUD. All methods share form-level fields such as
' nnb, snnb, kk2, data_set2 and oCmd, and overwrite them on every call.
Imports System
Imports System.Data
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports System.Management
Imports QRCoder
Imports ZXing

Partial Public Class Form89
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rewrites the card whose number is t1, then rebuilds its payment schedule from the current
    ''' form. The steps run in a fixed order: look up the card, update it, delete its old payment
    ''' rows, then insert the new rows.
    ''' </summary>
    Public Sub updatee(t1 As String)
        Try

            ' Val reads the leading digits of the text and ignores anything after them, so text
            ' with no leading digits gives 0. That 0 is then padded to "000000".
            nnb = Val(t1)
            ' Pads the number with zeros to six characters. For example, 42 takes the "<= 99"
            ' branch and becomes "0000" & 42 = "000042". A number of 100000 or more is used as it
            ' is.
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb
            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb
            Else
                snnb = nnb
            End If

            ' The padded form matches what saave stores in taa01. Unpadded input such as "42"
            ' still finds card "000042".
            strSQL3 = "select * from drarador004 where taa01 = '" & snnb & "' "

            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' If several rows share the number, the last one returned is the one updated. With no
            ' match neither table is written and the method returns before pr_photo and the
            ' success message below.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The card is updated by its serial rather than by its number. Because of this,
                ' update_record1 never rewrites taa01.
                sere = data_row3.Item("serial")
                ' CDbl raises an error for empty or non-numeric TextBox20 text. Arguments are
                ' evaluated before the call, so in that case nothing is written. Errors inside
                ' update_record1 are shown there and not rethrown, so the delete and re-insert
                ' below still run after a failed update.
                update_record1("drarador004", sere, TextBox4.Text.Trim, ComboBox11.Text.Trim, mtg, TextBox14.Text, CDbl(TextBox20.Text.Trim), TextBox13.Text.Trim, TextBox22.Text.Trim, TextBox23.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox5.Text.Trim, TextBox52.Text.Trim, TextBox6.Text.Trim, TextBox12.Text.Trim, TextBox11.Text.Trim, TextBox10.Text.Trim, TextBox9.Text.Trim, TextBox8.Text.Trim, TextBox7.Text.Trim, TextBox1.Text.Trim, TextBox15.Text.Trim, TextBox16.Text.Trim, TextBox17.Text.Trim, TextBox18.Text.Trim, TextBox19.Text.Trim, TextBox21.Text.Trim, TextBox24.Text.Trim, TextBox31.Text.Trim, TextBox25.Text.Trim, TextBox26.Text.Trim, TextBox9.Text.Trim, TextBox27.Text.Trim, TextBox29.Text.Trim, TextBox28.Text.Trim, TextBox30.Text.Trim, TextBox32.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, TextBox33.Text.Trim, TextBox37.Text.Trim, dtt2, TextBox69.Text.Trim, TextBox70.Text.Trim, TextBox71.Text.Trim, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox40.Text.Trim, TextBox41.Text.Trim, TextBox42.Text.Trim, TextBox44.Text.Trim, TextBox50.Text.Trim, TextBox48.Text.Trim, TextBox49.Text.Trim, TextBox47.Text.Trim, TextBox46.Text.Trim, TextBox56.Text.Trim, TextBox53.Text.Trim, TextBox54.Text.Trim, TextBox55.Text.Trim, TextBox43.Text.Trim, TextBox45.Text.Trim, TextBox51.Text.Trim, TextBox63.Text.Trim, TextBox61.Text.Trim, TextBox62.Text.Trim, TextBox60.Text.Trim, TextBox59.Text.Trim, TextBox68.Text.Trim, TextBox65.Text.Trim, TextBox66.Text.Trim, TextBox67.Text.Trim, TextBox57.Text.Trim, TextBox58.Text.Trim, TextBox64.Text.Trim, TextBox72.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' Removes every payment row whose taa07 equals t1, so the schedule written below
                ' replaces the old one instead of adding to it.
                delet_record4("drarador003", "taa07", t1)
                ' When delet_failed is set, the method returns before any payment row is inserted
                ' and before the success message.
                If delet_failed Then Exit Sub
                ' The first-payment row has an empty key and the fixed description "first
                ' payment". It carries nnb unpadded, so card 42 is written here as "42", not
                ' "000042".
                insert_record003("drarador003", "", mtg, TextBox20.Text.Trim, 0, TextBox4.Text.Trim, TextBox12.Text.Trim, nnb, 0, 0, "الدفعة الأولى", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                ' The last ListView1 item is never written. With zero or one item, only the
                ' first-payment row exists.
                For y = 0 To ListView1.Items.Count - 1
                    If y = ListView1.Items.Count - 1 Then
                        Exit For
                    End If
                    tkd = ListView1.Items(y).SubItems(0).Text.Trim
                    ntkd = ListView1.Items(y).SubItems(1).Text.Trim
                    ntkd3 = ListView1.Items(y).SubItems(2).Text.Trim
                    ' Each schedule row stores its key, the two following sub-item texts and a
                    ' description "installment " followed by the key.
                    insert_record003("drarador003", tkd, ntkd, ntkd3, 0, TextBox4.Text.Trim, TextBox12.Text.Trim, nnb, 0, 0, "القسط " & tkd, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Next

            Else
                Exit Sub
            End If

            ' Reached only when the card lookup matched and no write raised an error.
            pr_photo()
            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            ' An insert failure reaches this handler after insert_record003 has already shown its
            ' own message, so the user sees two messages. Rows written before the failure stay in
            ' the table.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2329")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of exactly 50 values into table_name without a column list. The values
    ''' therefore have to match the table's insertable columns in count and order. Every value is
    ''' sent as a parameter, so a comma or quote inside a value needs no escaping.
    ''' </summary>
    Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str_insert As New SqlClient.SqlCommand("", oCmd.Connection)
        Dim sql As String
        Try
            oCmd.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            sql = "insert into " & table_name & " values ( "
            ' Builds "insert into T values ( @p1,@p2,...,@p50)". Each placeholder k is paired with
            ' vals(k - 1).
            For k As Integer = 1 To vals.Length
                If k > 1 Then sql &= ","
                sql &= "@p" & k
                ' A Nothing argument is sent as an empty string. Otherwise the parameter would
                ' carry no value and the insert would fail.
                str_insert.Parameters.AddWithValue("@p" & k, If(vals(k - 1), ""))
            Next
            sql &= ")"
            str_insert.CommandText = sql
            str_insert.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown and then rethrown, so the caller can tell that the row was not
            ' written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3192")
            ' The rethrow lets saave and updatee stop before writing the rows that follow.
            Throw
        Finally
            ' The connection is closed even when the error is rethrown, because each call opens a
            ' fresh connection of its own.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a new card numbered one past the highest existing number, then writes its first payment
    ''' and its schedule rows.
    ''' </summary>
    Public Sub saave()
        Try
            ' Reading the last row of this ordering gives the highest taa01. The six-digit padding
            ' keeps text order and numeric order the same up to 999999.
            strSQL2 = "select * from drarador004 order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' For example, a highest stored "000041" gives Val = 41, so the new card gets 42,
                ' padded below to "000042".
                nnb = Val(data_row2.Item("taa01"))
                nnb = nnb + 1
            Else
                ' An empty table starts numbering at 1, which is stored as "000001".
                nnb = 1
            End If

            ' Uses the same six-digit padding as updatee, so the two methods agree on the form of
            ' taa01.
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb
            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb
            Else
                snnb = nnb
            End If

            ' The card row is written first, then the first payment, then the installments. Each
            ' helper reports its own errors and rethrows them, so a failed card insert stops the
            ' payment rows below.
            insert_record0031("drarador004", snnb, TextBox4.Text.Trim, ComboBox11.Text.Trim, mtg, TextBox14.Text, CDbl(TextBox20.Text.Trim), TextBox13.Text.Trim, TextBox22.Text.Trim, TextBox23.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox5.Text.Trim, TextBox52.Text.Trim, TextBox6.Text.Trim, TextBox12.Text.Trim, TextBox11.Text.Trim, TextBox10.Text.Trim, TextBox9.Text.Trim, TextBox8.Text.Trim, TextBox7.Text.Trim, TextBox1.Text.Trim, TextBox15.Text.Trim, TextBox16.Text.Trim, TextBox17.Text.Trim, TextBox18.Text.Trim, TextBox19.Text.Trim, TextBox21.Text.Trim, TextBox24.Text.Trim, TextBox31.Text.Trim, TextBox25.Text.Trim, TextBox26.Text.Trim, TextBox9.Text.Trim, TextBox27.Text.Trim, TextBox29.Text.Trim, TextBox28.Text.Trim, TextBox30.Text.Trim, TextBox32.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, TextBox33.Text.Trim, TextBox37.Text.Trim, dtt2, TextBox69.Text.Trim, TextBox70.Text.Trim, TextBox71.Text.Trim, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox40.Text.Trim, TextBox41.Text.Trim, TextBox42.Text.Trim, TextBox44.Text.Trim, TextBox50.Text.Trim, TextBox48.Text.Trim, TextBox49.Text.Trim, TextBox47.Text.Trim, TextBox46.Text.Trim, TextBox56.Text.Trim, TextBox53.Text.Trim, TextBox54.Text.Trim, TextBox55.Text.Trim, TextBox43.Text.Trim, TextBox45.Text.Trim, TextBox51.Text.Trim, TextBox63.Text.Trim, TextBox61.Text.Trim, TextBox62.Text.Trim, TextBox60.Text.Trim, TextBox59.Text.Trim, TextBox68.Text.Trim, TextBox65.Text.Trim, TextBox66.Text.Trim, TextBox67.Text.Trim, TextBox57.Text.Trim, TextBox58.Text.Trim, TextBox64.Text.Trim, TextBox72.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' Written only after the card insert succeeded, since insert_record0031 rethrows on
            ' failure. It carries the unpadded nnb in the same position as in updatee.
            insert_record003("drarador003", "", mtg, TextBox20.Text.Trim, 0, TextBox4.Text.Trim, TextBox12.Text.Trim, nnb, 0, 0, "الدفعة الأولى", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' The same rule as in updatee applies: the last ListView1 item is left out.
            For y = 0 To ListView1.Items.Count - 1
                If y = ListView1.Items.Count - 1 Then
                    Exit For
                End If
                tkd = ListView1.Items(y).SubItems(0).Text.Trim
                ntkd = ListView1.Items(y).SubItems(1).Text.Trim
                ntkd3 = ListView1.Items(y).SubItems(2).Text.Trim
                insert_record003("drarador003", tkd, ntkd, ntkd3, 0, TextBox4.Text.Trim, TextBox12.Text.Trim, nnb, 0, 0, "القسط " & tkd, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next

            pr_photo()
            MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


        Catch ex As Exception
            ' There is no rollback, so a failure here can leave a card without some or all of its
            ' payment rows.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2333")
        End Try
    End Sub
    ''' <summary>
    ''' Updates the row whose serial equals t1, setting columns taa02 to taa100 from t2 to t100 in
    ''' order.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        Dim st1 As String
        st1 = "update " & table_name & " set "
        ' k.ToString("00") gives "02" for k = 2 and "100" for k = 100. The clause therefore runs
        ' from "taa02 = @p2" to "taa100 = @p100".
        For k As Integer = 2 To vals.Length
            If k > 2 Then st1 &= ", "
            st1 &= "taa" & k.ToString("00") & " = @p" & k
        Next
        ' @p1 is used only to select the row, so t1 never changes a column value.
        st1 &= " where serial = @p1"
        Try
            Dim cmd2 As New SqlClient.SqlCommand(st1, oCmd.Connection)
            For k As Integer = 1 To vals.Length
                ' Nothing values become empty strings, as in the insert helpers.
                cmd2.Parameters.AddWithValue("@p" & k, If(vals(k - 1), ""))
            Next
            oCmd.Connection.Open()
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' Unlike the two insert helpers, this one shows the error and does not rethrow it, so
            ' its caller carries on.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2334")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 100 values into table_name without a column list. t1 takes the
    ''' first position, which saave fills with the padded card number.
    ''' </summary>
    Sub insert_record0031(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        Dim sql As String
        sql = "insert into " & table_name & " values ( "
        ' Builds "insert into T values ( @p1,...,@p100)". It uses the same placeholder and
        ' Nothing-to-empty rules as insert_record003.
        For k As Integer = 1 To vals.Length
            If k > 1 Then sql &= ","
            sql &= "@p" & k
        Next
        sql &= ")"
        Dim cmd3 As New SqlClient.SqlCommand(sql, oCmd.Connection)
        For k As Integer = 1 To vals.Length
            cmd3.Parameters.AddWithValue("@p" & k, If(vals(k - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2321")
            ' The rethrow stops saave before any payment row is written for a card that was not
            ' stored.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Suggests matching accounts from treetable as the user types into TextBox4. Matches are shown
    ''' in ListBox3.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

        Try
            Dim t As String
            t = TextBox4.Text.Trim

            ' The list is emptied on every keystroke, even when the method exits early below.
            ListBox3.Items.Clear()

            If Not t = "" Then
                ' AND binds tighter than OR, so this is acom = @t AND aend = '1' with cchek being
                ' 0 or 1. The same filter is repeated in each query of this method and of
                ' TextBox4_Leave.
                strSQL2 = "select * from treetable where acom = @t AND aend = '1' AND cchek = 0 OR acom = @t AND aend = '1' AND cchek = 1 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Only a single exact match stops here, leaving the cleared list as it was. With
                ' no exact match, or with several, the substring search below runs.
                If kk2 = 0 Then
                    Exit Sub
                End If

                ' Finds every qualifying account whose acom contains the typed text. For example,
                ' "ab" matches "cab" and "abc". LIKE wildcard characters in the typed text keep
                ' their wildcard meaning.
                strSQL2 = "select * from treetable where acom like '%' + @t + '%' AND aend = '1' AND cchek = 0 OR acom like '%' + @t + '%' AND aend = '1' AND cchek = 1 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' With nothing found, the list is hidden and the caret is put at the end of the
                ' text, so typing can continue.
                If kk2 < 0 Then
                    TextBox4.Focus()
                    TextBox4.SelectionStart = TextBox4.Text.Length
                    TextBox4.SelectionLength = 0
                    ListBox3.Visible = False
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox3.Items.Add(data_row2.Item("acom"))
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox3.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                End If
            Else
                ' Clearing the box hides the suggestions.
                ListBox3.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2322")
        End Try

    End Sub

    ''' <summary>
    ''' When TextBox4 loses focus, settles which account was meant and passes it to rsdd. When the
    ''' choice is still open, focus moves to ListBox3.
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave

        Try
            Dim t As String
            t = TextBox4.Text.Trim
            ListBox3.Items.Clear()
            ' With empty text and the list still showing, the method continues. The substring
            ' query then becomes LIKE '%%', so every qualifying account is listed.
            If t = "" And ListBox3.Visible = False Then
                Exit Sub
            End If
            strSQL2 = "select * from treetable where acom = @t AND aend = '1' AND cchek = 0 OR acom = @t AND aend = '1' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' A single exact match is accepted as typed, and its balance is read as a pick does.
            If kk2 = 0 Then
                rsdd(t)
                ListBox3.Visible = False
                Exit Sub
            End If

            ' Runs when there is no exact match or more than one.
            strSQL2 = "select * from treetable where acom like '%' + @t + '%' AND aend = '1' AND cchek = 0 OR acom like '%' + @t + '%' AND aend = '1' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Nothing matched, so the text is selected whole for retyping.
            If kk2 < 0 Then
                ListBox3.Visible = False
                TextBox4.Select()
                TextBox4.Focus()
                TextBox4.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Replaces the partial text with the one full name found. Setting Text raises
                ' TextChanged, which normally finds that name as a single exact match and returns
                ' early.
                TextBox4.Text = data_row2.Item("acom")
                rsdd(data_row2.Item("acom"))
                ListBox3.Visible = False
            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2.Item("acom"))
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()
                ' Focus moves into the list so a candidate can be chosen with the keyboard.
                ListBox3.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2323")
        End Try

    End Sub


End Class
