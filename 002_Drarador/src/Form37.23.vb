' Handles the Label36 click that deletes the current invoice for the current branch, plus the
' entries stored under its number in other tables. The handler passes a chain of gates: Stattt,
' the demo check, the uc4 permission and a confirmation box. It then loads the invoice lines from
' bill2 and builds per-account and per-item table names from their columns. Each name goes to
' delet_record90 with the invoice number and branch, once for each of the i1, i2 and i18 kinds.
' The three delet_record helpers below build a DELETE from a table name and column/value pairs,
' each on its own connection, and show failures in a message box instead of throwing.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Management
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Sub Label36_Click(sender As Object, e As EventArgs) Handles Label36.Click
        Try
            ' A Stattt value of "N" ends the click silently, before any prompt or query.
            If Stattt = "N" Then
                Exit Sub
            End If

            ' With demo1 = 1, c_dem is called with bill2 first. If that leaves tajw at "d",
            ' GroupBox23 is shown on top, Label34, Label36 and two menu items are disabled, and
            ' the handler stops.
            If demo1 = 1 Then
                c_dem("bill2")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    Label36.Enabled = False
                    Label34.Enabled = False
                    ToolStripMenuItem3.Enabled = False
                    ToolStripMenuItem2.Enabled = False
                    Exit Sub
                End If
            End If

            ' Only a uc4 of exactly 1 may continue; any other value gets the permission message
            ' and nothing is touched.
            If uc4 <> 1 Then
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' Anything other than OK on the right-aligned confirmation box cancels the deletion.
            If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information _
            , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If

            ' The wait cursor is always restored by the Finally block, including on the early Exit
            ' Sub when no lines match.
            Cursor = Cursors.WaitCursor
            'delet
            strSQL89 = "select * from bill2 where bnumber = @bnumber and bill40=@bill40 and bill31='2'  "
            data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill67), ""))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bill40", If(lod_branch_ar, ""))
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)
            ' kk89 is the index of the last row, so -1 means the invoice has no lines and the
            ' handler ends without any delete call.
            kk89 = data_set89.Tables(0).Rows.Count - 1
            If kk89 < 0 Then
                Exit Sub
            End If
            ' mat, samt and qa hold account table names read once from header columns; they are
            ' used only after the per-line loop.
            Dim mat, samt, qa As String
            If kk89 >= 0 Then
                ' Header-level columns come from the last line; e.g. with three lines kk89 = 2,
                ' and Rows(2) supplies bill16, the account columns and the branch.
                data_row89 = data_set89.Tables(0).Rows(kk89)
                ' Only when bill16 is i18 are the six optional account columns below checked; each
                ' empty one is skipped.
                If data_row89("bill16") = "i18" Then
                    Dim Purchases_Acc As String
                    If data_row89("bill23") <> "" Then
                        ' Each account code is passed through Modify_table three times and the
                        ' result is used as a table name; the same triple pass is applied to every
                        ' account column in this handler.
                        Purchases_Acc = Modify_table(data_row89("bill23"))
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        ' Every account table gets three calls, with acunt7 set to i1, i2 and i18
                        ' in turn, the bill number in bnumber, acunt15 = 1 and the invoice branch
                        ' in acunt11.
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                    End If
                    If data_row89("bill79") <> "" Then
                        Purchases_Acc = Modify_table(data_row89("bill79"))
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                    End If
                    If data_row89("bill88") <> "" Then
                        Purchases_Acc = Modify_table(data_row89("bill88"))
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                    End If
                    If data_row89("bill24") <> "" Then
                        Purchases_Acc = Modify_table(data_row89("bill24"))
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                    End If
                    If data_row89("bill86") <> "" Then
                        Purchases_Acc = Modify_table(data_row89("bill86"))
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                    End If
                    If data_row89("bill89") <> "" Then
                        Purchases_Acc = Modify_table(data_row89("bill89"))
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        Purchases_Acc = Modify_table(Purchases_Acc)
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                        delet_record90(Purchases_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                    End If
                End If
                ' When bill84 holds this Arabic word, the accounts in bill119 and bill121 are
                ' handled too; these two columns are not tested for empty first. App_Acc and
                ' App_com are form-level fields, so they keep these values after the handler ends.
                If data_row89("bill84") = "تطبيقات" Then
                    App_Acc = Modify_table(data_row89("bill119"))
                    App_Acc = Modify_table(App_Acc)
                    App_Acc = Modify_table(App_Acc)
                    delet_record90(App_Acc, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(App_Acc, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(App_Acc, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

                    App_com = Modify_table(data_row89("bill121"))
                    App_com = Modify_table(App_com)
                    App_com = Modify_table(App_com)
                    delet_record90(App_com, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(App_com, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(App_com, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                End If

                mat = Modify_table(data_row89("m_center"))
                mat = Modify_table(mat)
                mat = Modify_table(mat)

                ' Acc_VAT is also form-level, not a local; below it is used only if non-empty.
                Acc_VAT = Modify_table(data_row89("bill97"))
                Acc_VAT = Modify_table(Acc_VAT)
                Acc_VAT = Modify_table(Acc_VAT)

                samt = Modify_table(data_row89("opp_aco"))
                samt = Modify_table(samt)
                samt = Modify_table(samt)

                qa = Modify_table(data_row89("m_discount"))
                qa = Modify_table(qa)
                qa = Modify_table(qa)

            End If
            ' Per-line pass, where sum6 decides which item tables a line touches. Values 1 and 5
            ' use the line's own item table, and 4 also walks its components in drarador009. Value
            ' 5 additionally clears the account named in kind, and any other value touches none. A
            ' non-numeric sum6 fails the numeric comparison and lands in the Catch after earlier
            ' calls have already run.
            For i As Integer = 0 To kk89
                data_row89 = data_set89.Tables(0).Rows(i)
                ' The item table name is Get_t of the material column with 3; component tables
                ' below use Get_t with 2.
                Dim mat2 As String = Get_t(data_row89("material"), 3)
                Dim samt2 As String = data_row89("sum6")
                Dim qa2 As String = data_row89("kind")
                If samt2 = 1 Then
                    ' Item tables use mat11 for the kind, fdiscount = 3 and mat19 for the branch,
                    ' with calls in i2, i1, i18 order.
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40"))
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40"))
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                ElseIf samt2 = 4 Then
                    ' Finds the components of this line's material by taa01; an empty result
                    ' leaves kk3 at -1, so the inner loop does nothing and only the material's own
                    ' table is handled.
                    query3 = "select * from drarador009 where taa01 = @taa01"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material").ToString())
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    For y As Integer = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y)
                        Dim mat3 As String = data_row3("taa05")
                        mat3 = Get_t(mat3, 2)
                        delet_record90(mat3, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40"))
                        delet_record90(mat3, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40"))
                        delet_record90(mat3, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                    Next
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40"))
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40"))
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                ElseIf samt2 = 5 Then
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "3", "mat19", data_row89("bill40"))
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "3", "mat19", data_row89("bill40"))
                    delet_record90(mat2, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "3", "mat19", data_row89("bill40"))
                    ' kind is read again and turned into an account table by the triple
                    ' Modify_table pass; for other sum6 values qa2 keeps the raw kind and goes
                    ' unused.
                    qa2 = Modify_table(data_row89("kind"))
                    qa2 = Modify_table(qa2)
                    qa2 = Modify_table(qa2)
                    delet_record90(qa2, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(qa2, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                    delet_record90(qa2, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
                End If
            Next

            ' After the loop data_row89 is Rows(kk89) again, the same last line used for the
            ' header, so every branch passed from here on is that line's bill40.
            delet_record90(mat, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(mat, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(mat, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            If Acc_VAT <> "" Then
                delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
            End If

            ' smok_VAT is not read from the invoice; its entries are addressed only when bas618 is
            ' "1".
            If bas618 = "1" Then
                delet_record90(smok_VAT, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
                delet_record90(smok_VAT, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
                delet_record90(smok_VAT, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))
            End If

            ' daily uses a different layout: daily7 carries the kind and daily8 the bill number,
            ' for daily13 = 1 and then 2, six calls in all.
            delet_record90("daily", "daily7", "i1", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89("bill40"))
            delet_record90("daily", "daily7", "i2", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89("bill40"))
            delet_record90("daily", "daily7", "i18", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89("bill40"))

            delet_record90("daily", "daily7", "i1", "daily8", now_number_bill67, "daily13", "2", "daily10", data_row89("bill40"))
            delet_record90("daily", "daily7", "i2", "daily8", now_number_bill67, "daily13", "2", "daily10", data_row89("bill40"))
            delet_record90("daily", "daily7", "i18", "daily8", now_number_bill67, "daily13", "2", "daily10", data_row89("bill40"))

            delet_record90(qa, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(qa, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(qa, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            delet_record90(samt, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(samt, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89("bill40"))
            delet_record90(samt, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89("bill40"))

            ' The bill2 lines themselves come last, with the same number, bill31 = 2 and branch as
            ' the initial select, after every column read from them has been used.
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i1", "bill31", "2", "bill40", data_row89("bill40"))
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i2", "bill31", "2", "bill40", data_row89("bill40"))
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i18", "bill31", "2", "bill40", data_row89("bill40"))
            MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
            ' After the success message, control passes to Label61_Click with the same sender and
            ' arguments.
            Label61_Click(sender, e)

            Exit Sub
        Catch ex As Exception
            ' Any exception stops the sequence where it happened and is only shown; calls already
            ' made stay done.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Builds a DELETE with two equality conditions. Table and column names go into the SQL text as
    ''' given, while t2 and t4 are parameters, with Nothing becoming an empty string. A new
    ''' connection is opened per call and closed in Finally. Errors show code A2563 and are not
    ''' rethrown, so the caller carries on.
    ''' </summary>
    Sub delet_record89(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        ' oCmd is a form-level field replaced on every call; it only carries the connection, and
        ' the statement runs through cod.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str_com7 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " _
        & t3 & " = @v2 "
        Dim cod As New SqlCommand(str_com7, oCmd.Connection)
        cod.Parameters.AddWithValue("@v1", If(t2, ""))
        cod.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cod.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2563")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same two-condition delete as delet_record89; it differs only in the code A5005 shown on
    ''' failure.
    ''' </summary>
    Sub delet_record91(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str_com7 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " _
        & t3 & " = @v2 "
        Dim cod As New SqlCommand(str_com7, oCmd.Connection)
        cod.Parameters.AddWithValue("@v1", If(t2, ""))
        cod.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cod.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5005")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Single-condition variant: removes every row of table_name whose t1 column equals t2, with
    ''' the same connection handling and code A5335 on failure.
    ''' </summary>
    Sub delet_record92(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str_com7 As String = "delete from " & table_name & " where " & t1 & " = @v1 "
        Dim cod As New SqlCommand(str_com7, oCmd.Connection)
        cod.Parameters.AddWithValue("@v1", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cod.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5335")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
