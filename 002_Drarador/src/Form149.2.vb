' Saves one contract to table drarador012 as several rows sharing one taa01 number, and browses
' saved contracts by that number. The rows are a header marked "رأس" with taa88 set to 2, one
' "شروط" row per DataGridView1 line and one "ملاحظات" row per DataGridView2 line.
' ToolStripButton2_Click validates the form, opens a transaction and stores it in sqlTrans, then
' calls delet_record4 and insert_record_drarador012, which join that transaction while sqlTrans is
' set. The navigation buttons find a number and pass it to lod_card, which falls back to the
' nearest lower header before handing off to lood. The query text, adapters and datasets used here
' are shared fields, overwritten by each call.
Imports System.Data.SqlClient
Partial Public Class Form149
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label

    ''' <summary>
    ''' datese1 to datese4 hold the four DateTimePicker values as "yyyy/MM/dd" text, set by the save
    ''' just before they are inserted; datese5 holds Label24's text as shown.
    ''' </summary>
    Dim datese1 As String
    Dim datese2 As String
    Dim datese3 As String
    Dim datese4 As String
    Dim datese5 As String
    ''' <summary>
    ''' bba is the contract number an update rewrites, copied into snnb; vda is written into the
    ''' header row's value list on both the new and the update path.
    ''' </summary>
    Dim vda, bba As Integer
    Dim snnb As String
    ''' <summary>
    ''' While set, delet_record4 and insert_record_drarador012 run on this transaction's connection
    ''' and hand their errors to the caller.
    ''' </summary>
    Dim sqlTrans As SqlTransaction
    '===============================================================================================================
    Public Sub insert_record_drarador012(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String)
        ' oCmd only supplies a fresh connection here; the statement itself runs through oCom,
        ' built on that connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The 140 arguments become one array so the values and their parameter names are built by
        ' index, giving @t1 for vals(0) up to @t140 for vals(139).
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140}
        ' The insert has no column list, so each @tN fills the Nth column of the table in its
        ' declared order, and the table must have exactly 140 columns. The table name is joined
        ' into the text as given, while every value goes through a parameter.
        Dim nn As String = "insert into " & table_name & " values ( "
        For i As Integer = 0 To vals.Length - 1
            If i > 0 Then nn &= ","
            nn &= "@t" & (i + 1).ToString()
        Next
        nn &= ")"
        Dim oCom As New SqlCommand(nn, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            ' A Nothing argument, such as an empty grid cell, is stored as an empty string rather
            ' than NULL.
            oCom.Parameters.AddWithValue("@t" & (i + 1).ToString(), If(vals(i), ""))
        Next
        ' Inside the save's transaction an error goes to the save, which rolls back. Otherwise
        ' errors are shown but not rethrown, and a caller inserting several rows carries on with
        ' the next one after a failure.
        Try
            ' Commands in a transaction must use the transaction's own connection, so the fresh
            ' connection is left unopened on that path.
            If sqlTrans IsNot Nothing Then
                oCom.Connection = sqlTrans.Connection
                oCom.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            oCom.ExecuteNonQuery()
        Catch exp As Exception
            ' Rethrowing lets the save's Catch roll back every row written so far; showing the
            ' message here would let the save commit a partial contract.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A3196")
        Finally
            ' This closes only the fresh connection; the transaction's connection stays open until
            ' the save's Finally closes it.
            oCmd.Connection.Close()
        End Try
    End Sub
    '=============================================================================================
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Only OK carries on; Cancel or closing the dialog leaves the form unchanged.
            If MessageBox.Show("هل تريد حفظ العقد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If

            ' When demo1 is 1, c_dem1 is run for this table, and a tajw of "d" stops the save,
            ' shows GroupBox23 and disables both save and the other button until the form is
            ' reset.
            If demo1 = 1 Then
                c_dem1("drarador012")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If

            ' Both combo boxes are required. The first empty one turns its label red and takes the
            ' focus, and nothing is written.
            If ComboBox1.Text.Trim = "" Then
                Me.Label9.BackColor = System.Drawing.Color.Red
                Me.ComboBox1.Select()
                Me.ComboBox1.Focus()
                Exit Sub
            End If

            If Me.ComboBox2.Text.Trim = "" Then
                Me.Label1.BackColor = System.Drawing.Color.Red
                Me.ComboBox2.Select()
                Me.ComboBox2.Focus()
                Exit Sub
            End If

            ' Dates are stored as text in year/month/day order, so for example 5 March 2024
            ' becomes "2024/03/05".
            datese1 = (Format(Me.DateTimePicker1.Value, "yyyy/MM/dd"))
            datese2 = (Format(Me.DateTimePicker2.Value, "yyyy/MM/dd"))
            datese3 = (Format(Me.DateTimePicker3.Value, "yyyy/MM/dd"))
            datese4 = (Format(Me.DateTimePicker4.Value, "yyyy/MM/dd"))
            datese5 = Me.Label24.Text

            ' now_count "n" marks a new contract; any other value updates the contract numbered
            ' bba.
            If now_count = "n" Then
                strSQL2 = "select * from drarador012 order by taa01"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' The new number is the last row's taa01 plus one in the query's taa01 order. For
                ' example, if the last row holds 41 the contract gets 42, and an empty table
                ' starts at 1.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    nnb = Val(data_row2("taa01"))
                    nnb = nnb + 1
                Else
                    nnb = 1
                End If

                ' The header, terms and notes are written in one transaction, so a failed insert
                ' leaves no part of the contract and no success message follows.
                Dim cn As New SqlConnection(CSUD)
                cn.Open()
                ' sqlTrans must be set before the first insert, because the helpers only join the
                ' transaction when they find it set.
                sqlTrans = cn.BeginTransaction()
                Try
                ' The 28th value is the row-type marker that lod_card and the deletes filter on as
                ' taa28, and the header also carries 2 in the 88th position, the taa88 value the
                ' browse queries select. Terms and notes rows leave that position empty.
                insert_record_drarador012("drarador012", nnb, Me.ComboBox1.Text.Trim, Me.ComboBox2.Text.Trim, Me.ComboBox3.Text.Trim, Me.TextBox2.Text.Trim, Me.TextBox1.Text.Trim, "", "", "", Me.TextBox5.Text.Trim, "", "", "", datese2, datese1, "", Me.TextBox19.Text.Trim, Me.Label27.Text, 0, "", 0, "", "", "", "", "", Me.ToolStripLabel4.Text, "رأس", datese3, "", "", "", datese4, "", "", "", 0, "", "", "", "", vda, "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "0", "0", Me.ComboBox8.Text.Trim, Me.TextBox4.Text.Trim, "", Me.TextBox8.Text.Trim, datese5, "", "", "", "", "", "", "", "", "", "", 2, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' EndEdit commits a cell still being edited, so its typed text is included in the
                ' rows read below.
                Me.DataGridView1.EndEdit()
                lap_datagridveiw1()
                ' Each terms row carries its two grid cells in positions 23 and 24. The loop runs
                ' to cr11, which is read right after lap_datagridveiw1 runs.
                For a = 0 To cr11 Step 1
                    insert_record_drarador012("drarador012", nnb, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.DataGridView1.Item(0, a).Value, Me.DataGridView1.Item(1, a).Value, "", "", "", "شروط", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Next
                Me.DataGridView2.EndEdit()
                lap_datagridveiw2()
                ' Notes rows carry their two cells in positions 25 and 26 instead, up to the index
                ' in cr12 read after lap_datagridveiw2.
                For a = 0 To cr12 Step 1
                    insert_record_drarador012("drarador012", nnb, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.DataGridView2.Item(0, a).Value, Me.DataGridView2.Item(1, a).Value, "", "ملاحظات", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Next
                ' If anything above threw, the inner Catch rolls back and rethrows, so the success
                ' message and ToolStripButton1_Click are skipped and the outer Catch shows the
                ' error.
                sqlTrans.Commit()
                Catch
                    sqlTrans.Rollback()
                    Throw
                Finally
                    ' Clearing sqlTrans here, even after a failure, makes later helper calls open
                    ' their own connections again.
                    sqlTrans = Nothing
                    cn.Close()
                End Try
                MsgBox("تم اضافة العقد بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                ToolStripButton1_Click(sender, e)
            Else
                ' The Integer is turned into text for the query below and for taa01 in the
                ' rewritten rows.
                snnb = bba
                strSQL3 = "select * from drarador012 where taa01 = '" & snnb & "' "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' Only an existing contract number is rewritten. If no row has it, nothing is
                ' deleted or inserted and no message appears.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Dim kkn As Integer = data_row3("serial")
                    ' An update deletes and re-inserts under the same number instead of editing in
                    ' place. The deletes and inserts run in one transaction, so a failed one brings
                    ' the deleted contract back and no success message follows.
                    Dim cn As New SqlConnection(CSUD)
                    cn.Open()
                    sqlTrans = cn.BeginTransaction()
                    Try
                    ' Deleting by taa88 2 removes the header row, since only headers carry that
                    ' value.
                    delet_record4("drarador012", "taa01", snnb, "taa88", "2")
                    ' Terms and notes rows leave taa88 empty, so they are removed by their taa28
                    ' marker instead.
                    delet_record4("drarador012", "taa01", snnb, "taa28", "شروط")
                    delet_record4("drarador012", "taa01", snnb, "taa28", "ملاحظات")
                    insert_record_drarador012("drarador012", snnb, Me.ComboBox1.Text.Trim, Me.ComboBox2.Text.Trim, Me.ComboBox3.Text.Trim, Me.TextBox2.Text.Trim, Me.TextBox1.Text.Trim, "", "", "", Me.TextBox5.Text.Trim, 0, "", "", datese2, datese1, "", Me.TextBox19.Text.Trim, Me.Label27.Text, 0, "", 0, "", "", "", "", "", Me.ToolStripLabel4.Text, "رأس", datese3, "", "", "", datese4, "", "", "", 0, "", "", "", "", vda, "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.ComboBox5.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "0", "0", Me.ComboBox8.Text.Trim, Me.TextBox4.Text.Trim, "", Me.TextBox8.Text.Trim, datese5, "", "", "", "", "", "", "", "", "", "", 2, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Me.DataGridView1.EndEdit()
                    lap_datagridveiw1()
                    For a = 0 To cr11 Step 1
                        insert_record_drarador012("drarador012", snnb, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.DataGridView1.Item(0, a).Value, Me.DataGridView1.Item(1, a).Value, "", "", "", "شروط", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Next
                    Me.DataGridView2.EndEdit()
                    lap_datagridveiw2()
                    For a = 0 To cr12 Step 1
                        insert_record_drarador012("drarador012", snnb, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", Me.DataGridView2.Item(0, a).Value, Me.DataGridView2.Item(1, a).Value, "", "ملاحظات", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    Next
                    sqlTrans.Commit()
                    Catch
                        sqlTrans.Rollback()
                        Throw
                    Finally
                        sqlTrans = Nothing
                        cn.Close()
                    End Try
                    MsgBox("تم تعديل العقد بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                End If
            End If
        Catch exp As Exception
            ' This also reports errors rethrown after a rollback, so a failed save shows this code
            ' and the form keeps its contents.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - R1028")
        End Try
    End Sub
    '===============================================================================================================================
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Column names and the table name are joined into the text as passed; only the two
        ' compared values are parameters. A row must match both conditions to be deleted.
        Dim nn As String = "delete from " & table_name & " where " & t1 & " = @v2 and " & t3 & " = @v4 "
        Dim oCom As New SqlCommand(nn, oCmd.Connection)
        oCom.Parameters.AddWithValue("@v2", If(t2, ""))
        oCom.Parameters.AddWithValue("@v4", If(t4, ""))
        Try
            ' As in insert_record_drarador012, a set sqlTrans means the delete joins the save's
            ' transaction, and its errors reach the save instead of a message box.
            If sqlTrans IsNot Nothing Then
                oCom.Connection = sqlTrans.Connection
                oCom.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            oCom.ExecuteNonQuery()
        Catch exp As Exception
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A3197")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    '==============================================================================================
    Public Sub cler_datagrid()
        ' Both grids get the same alternating row colours.
        coloring_rows_DataGridView(Me.DataGridView1)
        coloring_rows_DataGridView(Me.DataGridView2)
    End Sub
    '==============================================================================================
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim kik1 As Integer
        Try
            ' kik1 flips on every row, so even indexes get Lavender and odd indexes Ivory. For
            ' example, rows 0, 1 and 2 become Lavender, Ivory, Lavender. An empty grid is left as
            ' it is.
            For ii1 As Integer = 0 To dgv.Rows.Count - 1
                If ii1 = 0 Then
                    dgv.Rows(ii1).DefaultCellStyle.BackColor = Color.Lavender
                    kik1 = 1
                Else
                    If kik1 = 1 Then
                        dgv.Rows(ii1).DefaultCellStyle.BackColor = Color.Ivory
                        kik1 = 0
                    Else
                        dgv.Rows(ii1).DefaultCellStyle.BackColor = Color.Lavender
                        kik1 = 1
                    End If
                End If
            Next
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - R1028")
        End Try
    End Sub
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            ' Only sale headers and anything else with taa88 2 are listed. Row 0 in taa01 order
            ' gives the lowest contract number.
            strSQL2 = "select * from drarador012 where taa88 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(0)
                lod_card(Val(data_row2("taa01")))
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1035")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Dim lfn As Integer
        Try
            ' Val turns empty or non-numeric text into 0, which after the decrement falls under 1
            ' and loads the first contract.
            lfn = Val(Me.ToolStripTextBox1.Text.Trim())
            lfn = lfn - 1
            ' For example, 5 in the box asks for 4. If 4 has no header, lod_card loads the highest
            ' one below it.
            If lfn < 1 Then
                strSQL2 = "select * from drarador012 where taa88 = '2' order by taa01"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    lod_card(Val(data_row2("taa01")))
                End If
            Else
                ' lod_card steps down, never up, from a number that has no header.
                lod_card(lfn)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1034")
        End Try
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Dim lfn, lfn0 As Integer
        Try
            lfn = Val(Me.ToolStripTextBox1.Text.Trim())
            ' The requested number is capped at the highest contract. For example, with 9 in the
            ' box and 9 as the last contract, 10 exceeds it and 9 is reloaded.
            lfn = lfn + 1
            strSQL2 = "select * from drarador012 where taa88 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' With no sale rows, lfn0 keeps its initial 0 after ToolStripButton1_Click runs,
                ' so lod_card is still called below and finds nothing to load.
                lfn0 = data_row2("taa01")
            Else
                ToolStripButton1_Click(sender, e)
            End If
            ' If lfn lands on a missing number below the last, lod_card steps down to the nearest
            ' lower header, which can be the contract already shown.
            If lfn > lfn0 Then
                lod_card(lfn0)
            Else
                lod_card(lfn)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1032")
        End Try
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL2 = "select * from drarador012 where taa88 = '2' order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' The last sale row (taa88 2) in taa01 order holds the highest sale contract number.
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' With no sale rows, ToolStripButton1_Click runs instead of loading a contract.
                lod_card(Val(data_row2("taa01")))
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1033")
        End Try
    End Sub
    Public Sub lod_card(ByVal t1 As String)
        Try
            ' This is a string comparison, so "0" and any text starting with a character that
            ' sorts before "1", such as "-3", become "1". "10" does not, since it sorts after "1".
            If t1 = "" Or t1 < "1" Then
                t1 = "1"
            End If
            Dim tn1 As String = t1
            Dim ty1 As String = "رأس"
            ' The number is a parameter, while the fixed marker "رأس" is joined into the text.
            ' Only a header of a taa88 2 contract matches.
            strSQL3 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & ty1 & "' and taa88 =2"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", tn1)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' An exact header match is loaded by passing the requested number to lood.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                lood(tn1)
            Else
                ' With no exact match, the last row of this ordered list is the highest header
                ' number below the request. If there is none, nothing is loaded and no message is
                ' shown.
                strSQL3 = "select * from drarador012 where taa01 < @taa01 and taa28 = '" & ty1 & "' and taa88 =2 order by taa01"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", tn1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' The number actually found replaces the requested one before lood is called.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    tn1 = data_row3("taa01")
                    lood(tn1)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1036")
        End Try
    End Sub
End Class
