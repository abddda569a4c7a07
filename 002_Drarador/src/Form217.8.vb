' Saves an output invoice and its ledger postings. sa logs the action, takes the next history
' sequence number and writes one history row. Then, for every grid row that has an item code, it
' looks up the item and writes a detail row and a second per-item row. It ends with four posting
' rows. The insert and delete helpers build parameterized statements with bracket-quoted names,
' open and close their own connection per call, and report failures in a message box instead of
' throwing, so sa keeps going after a failed write. Get_number is called before new_number is
' first read, and orderz is set before any row that carries it.
Imports System.Data.SqlClient

Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    ' Variables

    Sub sa()

        ' Variables
        Dim query As String
        Dim kk As Integer
        Dim col As Integer
        Dim d As Object
        Dim title As String
        Dim unite3 As String
        Dim data_set As DataSet
        Dim uprice_t As String
        Dim kind22 As String
        Try
            data_set = New DataSet
            Call Lap_datagridveiw1()
            Call Get_number("drarador39")

            ' Logs the save for the new number, with the date as yyyy/MM/dd and the time in
            ' 12-hour and 24-hour forms. For example, 14:05 gives "02:05 PM" (the AM/PM text
            ' follows the current culture) and "14:05".
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "Save", "فاتورة اخراج", "Output invoice", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ToolStripTextBox1.Text = new_number

            ' Only the row with the highest bar is fetched; its value plus one becomes this
            ' invoice's sequence number.
            query = "select top 1 * from history order by bar DESC"

            Dim data_adapter As New SqlDataAdapter(query, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            ' kk is the index of the last returned row, so an empty history table gives -1.
            kk = data_set.Tables(0).Rows.Count - 1

            ' A highest bar of 41 gives orderz 42; with no rows, numbering starts at 1.
            If kk >= 0 Then
                orderz = CInt(data_set.Tables(0).Rows(kk).Item("bar"))

                orderz = orderz + 1
            Else
                orderz = 1
            End If

            kind22 = KIND_A
            namze = KIND_E
            kind_m = KIND_R

            ' One history row is written per invoice before any detail row; every detail and
            ' posting row written below repeats the same orderz.
            Call Insert_record69("history", orderz, kind22, new_number, ToolStripLabel3.Text.Trim(), datese, new_date, namze, kind_m, "", "")


            scub = TextBox7.Text.Trim()

            ' The loop runs from 0 to cr11 inclusive, so cr11 must be the last valid row index of
            ' DataGridView1.
            For i = 0 To cr11

                n_0 = DataGridView1.Rows(i).Cells("Column1").Value

                ' Rows with an empty item code write nothing and do not advance the progress bar.
                If Not n_0 = "" Then
                    ' The same code is matched against mnumber, trem10 and trem11 through one
                    ' parameter, so several items can match.
                    query3 = "select * from treetable1 where mnumber = @n_0 or trem10 = @n_0 or trem11 = @n_0"

                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@n_0", n_0)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)

                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    ' Item fields are read from the last matching item. With no match the item
                    ' name uprice_t is emptied, so the previous line's name is not reused.
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)


                        Dim lunit As Integer = CInt(data_row3.Item("mchek"))

                        uprice_t = CStr(data_row3.Item("mcom"))

                        Dim lval1 As Decimal = CDec(data_row3.Item("sub1"))

                        Dim lsb1 As Decimal = CDec(data_row3.Item("sub2"))

                        Dim lloc1 As String = CStr(data_row3.Item("unite1"))

                        Dim lloc2 As String = CStr(data_row3.Item("unite2"))

                        sub2 = CDec(data_row3.Item("sub1"))

                        unite3 = CStr(data_row3.Item("unite3"))

                        sub3 = CDec(data_row3.Item("sub2"))

                        Dim llow As String = CStr(data_row3.Item("trem9"))

                        ' Val parses only a leading number, so "12.5abc" gives 12.5 and
                        ' non-numeric text gives 0, where CDec alone would throw.
                        uprice = CDec(Val(data_row3.Item("trem35")))

                    Else
                        uprice_t = ""
                    End If

                    ' ppr is read right after Sppr is called with the current and last row index.
                    Sppr(i, cr11)

                    ProgressBar1.Value = ppr

                    ' name2 is later passed as the table name for this row's insert_record call.
                    name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                    ' If get_mmed returns something CDec cannot convert, the exception jumps to
                    ' the outer Catch and the remaining rows are skipped; rows already inserted
                    ' stay written, because no transaction spans the loop.
                    Dim tt_muid As Decimal = CDec(get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2))

                    ' The statement has no column list, so these 100 arguments must follow the
                    ' column order of drarador39 exactly. Grid cells are converted implicitly to
                    ' String, and an empty (Nothing) cell ends up stored as "".
                    Call insert_record11("drarador39", Modify_num(new_number), uprice_t, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column15").Value, DataGridView1.Rows(i).Cells("Column7").Value, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column17").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column18").Value, "", "", "", DataGridView1.Rows(i).Cells("Column26").Value, TextBox7.Text.Trim(), TextBox3.Text.Trim(), TextBox5.Text.Trim(), ComboBox2.Text, datese, tt_time1, ToolStripComboBox2.Text.Trim(), ToolStripComboBox4.Text, ToolStripLabel3.Text.Trim(), DomainUpDown1.Text, Label2.Text.Trim(), Label47.Text.Trim(), orderz, "i26", "", TextBox2.Text.Trim(), ComboBox10.Text.Trim(), ComboBox19.Text.Trim(), Val(DataGridView1.Rows(i).Cells("Column8").Value), "", DataGridView1.Rows(i).Cells("Column32").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    ' This 74-value row goes to the table named by name2, again matched by
                    ' position only. Numeric arguments such as the Val results are converted to
                    ' strings before binding.
                    Call insert_record(name2, new_number, TextBox2.Text.Trim(), uprice_t, "", "", bas42, 1, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column32").Value, 0, 0, 0, 0, 0, 0, 0, 0, 0, Val(DataGridView1.Rows(i).Cells("Column3").Value), 0, Val(DataGridView1.Rows(i).Cells("Column7").Value), ComboBox2.Text, 0, 0, datese, "", "فاتورة اخراج", 0, tt_muid, TextBox3.Text, TextBox7.Text, 0, 0, Val(DataGridView1.Rows(i).Cells("Column8").Value), 0, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, 0, 0, 0, 0, 0, "", 0, DataGridView1.Rows(i).Cells("Column17").Value, orderz, 0, 0, 0, 0, "", "", "", DataGridView1.Rows(i).Cells("Column1").Value, "", "", "i26", "", DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, "", DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim(), 0)

                    ' Up_date_mat is called for each item only after both of that item's rows have
                    ' been written.
                    Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                End If
7894:
            Next

            ' Each Modify_table pass takes the previous pass's output, and the third result
            ' becomes the first argument of insert_record1.
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            m_count1 = Modify_table(ComboBox10.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)

            ' The postings come in two mirrored pairs. For TextBox2's party, Val(Label3.Text) goes
            ' in the second amount position with "0" in the third; for ComboBox10's party the two
            ' are swapped. A Label3 text of "1500" gives 1500, and empty text gives 0.
            Call insert_record1(name1, Val(Label3.Text), "0", ComboBox10.Text, TextBox3.Text.Trim(), datese, CStr(new_number), KIND_A, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, d_mklfa, Val(Label3.Text), 0, bas42, 1, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "0", "", ToolStripLabel3.Text, "", "", "", "")

            ' Each pair adds the same entry to "daily", described as KIND_A, a space and the
            ' invoice number.
            Call insert_record9("daily", Val(Label3.Text), "0", TextBox2.Text.Trim(), TextBox3.Text.Trim(), datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, d_mklfa, Val(Label3.Text), 0, bas42, 1, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            Call insert_record1(m_count1, "0", Val(Label3.Text), TextBox2.Text.Trim(), TextBox3.Text.Trim(), datese, CStr(new_number), KIND_A, TextBox7.Text.Trim(), 0, orderz, 0, "", 0, C_mklfa, Val(Label3.Text), 0, bas42, 1, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "0", "", ToolStripLabel3.Text, "", "", "", "")

            Call insert_record9("daily", "0", Val(Label3.Text), ComboBox10.Text, TextBox3.Text.Trim(), datese, KIND_A & " " & new_number, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, 0, orderz, 0, 0, 0, C_mklfa, Val(Label3.Text), 0, bas42, 1, KIND_E, KIND_R, new_number, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

        Catch ex As Exception

            ' Only exceptions raised in sa itself land here and end the save. The insert helpers
            ' handle their own errors, so a failed insert shows its own message and the loop
            ' continues.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1253")

        End Try

    End Sub


    Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        ' A fresh SqlCommand and connection are assigned to the shared oCmd on each call; only its
        ' Connection is used, and the statement itself runs on cmd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            ' Parameter names are 1-based: index 0 becomes "@t1" and index 99 becomes "@t100".
            names(n) = "@t" & (n + 1)
        Next
        ' For "drarador39" this produces "insert into [drarador39] values ( @t1,@t2,...,@t100)",
        ' so the table must have exactly 100 columns in matching order.
        str = "insert into " & Quote_identifier(table_name) & " values ( " & String.Join(",", names) & ")"
        Dim cmd As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            ' Nothing is replaced by "", so every parameter carries a value. AddWithValue binds
            ' each value as a string, leaving SQL Server to convert it to the column's type, and a
            ' failed conversion surfaces in the Catch below.
            cmd.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()

            ' On failure the message box is shown and the method returns normally, so callers
            ' cannot tell that the insert failed.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2556")
        Finally
            ' The connection is closed on both success and failure; closing a connection that
            ' never opened does not raise an error.
            oCmd.Connection.Close()
        End Try
    End Sub


    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            names(n) = "@t" & (n + 1)
        Next
        ' The target table must have exactly 74 columns whose order matches the arguments, since
        ' no column list is given.
        str = "insert into " & Quote_identifier(table_name) & " values ( " & String.Join(",", names) & ")"
        Dim cmd As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Arguments come in (column, value) pairs: t1/t2, t3/t4 and t5/t6. A row is deleted only when
    ''' all three column conditions match.
    ''' </summary>
    Public Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        ' For example, columns "bar", "kind" and "x" give "delete from [bar-table] where [bar] =
        ' @v1 and [kind] = @v2 and [x] = @v3", with only the values bound as parameters.
        str = "delete from " & Quote_identifier(table_name) & " where " & Quote_identifier(t1) & " = @v1 and " & Quote_identifier(t3) & " = @v2 and " & Quote_identifier(t5) & " = @v3 "
        Dim cmd As SqlCommand = New SqlCommand(str, oCmd.Connection)
        ' A Nothing value becomes "", so that condition matches rows holding an empty string.
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))

        Try
            oCmd.Connection.Open()

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4990")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket inside it, so "a]b" becomes
    ''' "[a]]b]" and Nothing becomes "[]".
    ''' </summary>
    Private Shared Function Quote_identifier(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function


End Class
