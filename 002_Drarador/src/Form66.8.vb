' Handles the SQL Server reads and writes behind Form66 through System.Data.SqlClient, and opens
' every connection with the connection string CSUD. A 74-value positional insert writes one row
' into a table the caller names. A lookup fills the form-level fields pri2 and pri3 from the
' latest row of a table derived from an account code. Typing a bill number into ToolStripTextBox1
' and then pressing Enter or leaving the box loads that bill's strmov rows into the header
' controls and DataGridView1, or clears the form for a new bill when no rows exist. The data
' methods catch their own failures and show them in a message box tagged with a distinct code,
' instead of passing them to the caller.
Imports System.Data.SqlClient

Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one row with exactly 74 values in table column order, because the statement names no
    ''' columns; the table must have that many columns, or the insert fails and only a message box
    ''' reports it.
    ''' </summary>
    Sub insert_record15(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String,
                        t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String,
                        t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String,
                        t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String,
                        t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String,
                        t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String,
                        t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String,
                        t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String,
                        t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String,
                        t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String,
                        t71 As String, t72 As String, t73 As String, t74 As String)

        ' oCmd is a form-level field that is replaced on every call; its new connection is shared
        ' with scmd11 below, and that connection is the one opened and closed here.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        Dim strq As String = "insert into " & table_name & " values ( "
        ' Builds the placeholders @t1 to @t74 with a comma before each one except the first; for
        ' example n = 0 gives "@t1" and n = 1 then appends ",@t2".
        For n As Integer = 0 To vals.Length - 1
            If n > 0 Then strq &= ","
            strq &= "@t" & (n + 1)
        Next
        strq &= ")"
        Dim scmd11 As New SqlCommand(strq, oCmd.Connection)
        For n As Integer = 0 To vals.Length - 1
            ' A Nothing argument is sent as an empty string, so every parameter carries a value.
            scmd11.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
        Next

        Try
            oCmd.Connection.Open()
            scmd11.ExecuteNonQuery()

        Catch expt As Exception
            MsgBox(expt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1051")
        Finally
            ' Finally closes the connection whether the insert succeeded or failed.
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Sets pri2 and pri3 from the mmed and c_amount columns of the last row returned in bdate,
    ''' bkind, orderz order, or sets both to 0 when no row matches.
    ''' </summary>
    Sub new_mat1(acount As String, dat As String, t1 As String, t2 As String, t3 As String)
        Try
            Dim dadapter As SqlDataAdapter
            Dim dataset As DataSet
            dataset = New DataSet
            Dim datarow As DataRow
            Dim mcount, strsql As String

            ' The table name is acount passed through Modify_table three times in a row, with each
            ' pass taking the previous result.
            mcount = Modify_table(acount)
            mcount = Modify_table(mcount)
            mcount = Modify_table(mcount)

            ' t1 picks the filter: "1" keeps rows dated on or before dat, and "7" keeps rows whose
            ' mat19 equals t3 and whose mat20 equals t2.
            If t1 = "1" Then
                strsql = "select * from " + mcount + " where bdate <= @dat order by bdate,bkind,orderz"
            Else
                If t1 = "7" Then
                    strsql = "select * from " + mcount + " where mat19 = @t3 and mat20 = @t2 order by bdate,bkind,orderz"
                End If
            End If

            dadapter = New SqlDataAdapter(strsql, CSUD)
            ' All three parameters are added whichever query was chosen, with Nothing turned into
            ' an empty string.
            dadapter.SelectCommand.Parameters.AddWithValue("@dat", If(dat, ""))
            dadapter.SelectCommand.Parameters.AddWithValue("@t3", If(t3, ""))
            dadapter.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))

            dataset = New DataSet
            dadapter.Fill(dataset)

            Dim k As Integer
            ' k indexes the last row; for example 3 rows give k = 2, and an empty result gives -1,
            ' which resets both values to 0.
            k = dataset.Tables(0).Rows.Count - 1

            If k < 0 Then
                pri2 = 0
                pri3 = 0
                Exit Sub
            End If

            datarow = dataset.Tables(0).Rows(k)
            pri2 = datarow.Item("mmed")
            pri3 = datarow.Item("c_amount")

            ' Nonzero values are formatted with the counts format, and zero is stored as a plain
            ' 0.
            If pri2 <> 0 Then
                pri2 = Format(pri2, counts)
            Else
                pri2 = 0
            End If

            If pri3 <> 0 Then
                pri3 = Format(pri3, counts)
            Else
                pri3 = 0
            End If

        Catch expt As Exception
            MsgBox(expt.Message, MsgBoxStyle.Exclamation, "DorroRio - A1058")
        End Try

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter (character 13) runs the same load as leaving the box.
        If e.KeyChar = ChrW(13) Then
            ToolStripTextBox1_Leave(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Loads the bill whose number is typed in ToolStripTextBox1, and runs only while dao is 0.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave

        Try
            If dao = 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' Numbers below 1, or text that Val reads as 0, end the load before the grid is
                ' cleared; the Finally block still restores the cursor.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If
                DataGridView1.Rows.Clear()

                now_number_bill66 = Val(ToolStripTextBox1.Text.Trim)


                dd = now_number_bill66
                dd = Modify_num(dd)
                ' Only checks whether strmov holds any row at all; when it is empty the form calls
                ' ToolStripButton1_Click instead of loading a bill.
                strSQL18 = "select top 2 * from strmov order by strmov1 DESC"
                data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then

                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = now_number_bill66

                    ' Reads every strmov row for the bill number dd produced by Modify_num; each
                    ' row is one line of the bill.
                    strSQL15 = "select * from strmov where strmov1 = '" & dd & "' "
                    data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows means a new bill: the header controls are cleared, the date is set
                    ' to now, and the current user is shown.
                    If kk15 < 0 Then
                        ToolStripButton4.Enabled = False
                        ToolStripLabel5.Visible = True
                        DateTimePicker1.Value = Now

                        TextBox3.Text = ""
                        TextBox4.Text = ""
                        ToolStripLabel4.Text = user_name
                        Label4.Text = ""
                        Label7.Text = ""
                        ComboBox3.Text = ""
                        ComboBox4.Text = ""
                        TextBox1.Text = ""

                        DataGridView1.Enabled = True
                        ListView1.Items.Clear()
                        cler_datagrid()

                    ElseIf kk15 >= 0 Then
                        ' The header values are taken from the last row of the bill.
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripButton4.Enabled = True

                        now_number_bill66 = Val(data_row15.Item("strmov1"))

                        old_orderz = Val(data_row15.Item("strmov10"))
                        now_orderz = Val(data_row15.Item("strmov10"))

                        TextBox3.Text = data_row15.Item("strmov2")
                        TextBox4.Text = data_row15.Item("strmov3")
                        ComboBox2.Text = data_row15.Item("strmov4")
                        ToolStripLabel4.Text = data_row15.Item("strmov11")


                        Label4.Text = ""
                        Label7.Text = ""

                        DateTimePicker1.Value = data_row15.Item("strmov9")

                        ComboBox3.Text = data_row15.Item("strmov15")
                        ComboBox4.Text = data_row15.Item("strmov16")
                        ' A stored "0" in strmov17 shows as an empty TextBox1.
                        If data_row15.Item("strmov17").ToString = "0" Then
                            TextBox1.Text = ""
                        Else
                            TextBox1.Text = data_row15.Item("strmov17")
                        End If

                        ' When ttranim is "rr", a bill with a value in TextBox1 has its grid
                        ' disabled, so its lines cannot be edited.
                        If ttranim = "rr" Then
                            If TextBox1.Text.Trim <> "" Then
                                DataGridView1.Enabled = False
                            Else
                                DataGridView1.Enabled = True
                            End If
                        End If

                        ' Adds kk15 + 25 rows, which is the line count plus 24; for example 3
                        ' stored lines give 27 rows, 24 of them empty.
                        DataGridView1.Rows.Add(kk15 + 25)
                        Call coloring_rows_DataGridView(DataGridView1)
                        AutoNumberDataGridRows(DataGridView1)

                        For i = 0 To kk15
                            Dim combo7 As DataGridViewComboBoxCell

                            data_row15 = data_set15.Tables(0).Rows(i)
                            DataGridView1.Item(0, i).Value = data_row15.Item("strmov12")
                            DataGridView1.Item(1, i).Value = data_row15.Item("strmov14")
                            DataGridView1.Item(2, i).Value = data_row15.Item("strmov13")
                            DataGridView1.Item(3, i).Value = data_row15.Item("strmov6")
                            combo7 = DataGridView1.Rows(i).Cells("Column4")

                            ' Looks up the item code from strmov12 against mnumber, trem10 or
                            ' trem11, uses the last match's three unit names as the choices of the
                            ' Column4 combo cell, and then selects the stored unit from strmov7;
                            ' with no match the combo is left unfilled.
                            strsql11 = "select * from treetable1 where mnumber = @mnum or trem10 = @mnum or trem11 = @mnum "
                            data_adapter11 = New SqlDataAdapter((strsql11), CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnum", data_row15.Item("strmov12").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)

                                combo7.Dispose()
                                combo7.Items.Add(data_row11.Item("unite1"))
                                combo7.Items.Add(data_row11.Item("unite2"))
                                combo7.Items.Add(data_row11.Item("unite3"))

                                combo7.Value = data_row15.Item("strmov7")

                            End If

                            DataGridView1.Item(5, i).Value = data_row15.Item("strmov8")
                        Next

                    End If

                    ' Runs after both the new-bill branch and the existing-bill branch.
                    lap_datagridveiw1()
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton4.Enabled = True

                Else
                    ToolStripButton1_Click(sender, e)

                End If

                ' dao is 1 while focus moves to TextBox3, so a Leave raised by that move returns
                ' at once instead of reloading the bill.
                dao = 1
                TextBox3.Select()
                TextBox3.Focus()
                dao = 0
            End If

        Catch expt As Exception
            MsgBox(expt.Message, MsgBoxStyle.Exclamation, "DorroRio - R1123")

        Finally
            Me.Cursor = Cursors.Default
            ' n_n is set to "p" after every attempt, whether or not a bill loaded.
            n_n = "p"
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking ListView2 does the same as clicking Button1.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Button1_Click(sender, e)
    End Sub

End Class
