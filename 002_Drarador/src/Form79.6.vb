' Writes price edits from DataGridView1 back into treetable1 once the user confirms. The save
' handler walks the grid rows from the top. For each row it looks up treetable1 by the key column
' chosen with RadioButton1, 2 or 3, then passes the row's values to one of five update helpers.
' Each helper builds a parameterized UPDATE, binds its values as @p0, @p1 and so on in argument
' order through add_text_parameters, and runs it on a connection of its own. The shared
' save_failed flag is cleared before the loop, set by any helper that fails, and read afterwards
' to decide whether the success message appears.
Imports System.Data.SqlClient

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the update helpers and read only after the whole loop, so one failed row hides the
    ''' final success message even though the other rows still get saved.
    ''' </summary>
    Private save_failed As Boolean

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If MessageBox.Show("هل تريد حفظ الاسعار بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                ' Commits the cell that is still being edited, so its typed value is what gets
                ' saved.
                DataGridView1.EndEdit()

                Dim kk1 As Integer
                Dim noo, name1, pro1, pro2, pro3, pro4, chk1, chk2, chk3, chk4, mnum, kil As String
                kk1 = DataGridView1.RowCount
                Dim intValue1 As Integer = kk1.ToString
                save_failed = False
                For i = 0 To intValue1 - 1

                    noo = DataGridView1.Rows(i).Cells("Column1").Value
                    ' In VB both Nothing and "" compare equal to vbNullString, so the first row
                    ' with a blank Column1 ends the save and no row below it is written.
                    If noo = vbNullString Then
                        Exit For
                    End If
                    name1 = DataGridView1.Rows(i).Cells("Column2").Value
                    mnum = DataGridView1.Rows(i).Cells("Column3").Value
                    chk1 = DataGridView1.Rows(i).Cells("Column13").Value

                    ' Val keeps only the leading number, so "12.5 kg" becomes 12.5 and "abc"
                    ' becomes 0, and the Double is then stored back as text. Columns 11, 12 and 13
                    ' skip Val and are passed through as typed.
                    kil = Val(DataGridView1.Rows(i).Cells("Column5").Value)
                    pro1 = Val(DataGridView1.Rows(i).Cells("Column6").Value)
                    pro2 = Val(DataGridView1.Rows(i).Cells("Column7").Value)
                    pro3 = Val(DataGridView1.Rows(i).Cells("Column8").Value)
                    pro4 = Val(DataGridView1.Rows(i).Cells("Column9").Value)
                    chk2 = Val(DataGridView1.Rows(i).Cells("Column10").Value)
                    chk3 = DataGridView1.Rows(i).Cells("Column11").Value
                    chk4 = DataGridView1.Rows(i).Cells("Column12").Value

                    '========================= treetable1 name ================================
                    If RadioButton1.Checked = True Then
                        '-------------------------------------- search about mnumber
                        strSQL2 = "select * from treetable1 where mnumber = @noo "

                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@noo", noo)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)

                        ' Count - 1 is 0 only when exactly one treetable1 row matches. With no
                        ' match, or with several, this mode updates nothing and shows no message
                        ' for that row.
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 = 0 Then

                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            ' Arguments map in order to @p0..@p9. Column13 goes to trem40, Column5
                            ' to pro1, Columns 6 to 9 to pro2..pro5, Column10 to pro6, Column11 to
                            ' discount and Column12 to trem7. The grid key matches mnumber.
                            update_record1("treetable1", chk1, kil, pro1, pro2, pro3, pro4, chk2, chk3, chk4, noo)

                        End If
                    End If

                    If RadioButton2.Checked = True Then
                        '-------------------------------------- search about trem10
                        strSQL2 = "select * from treetable1 where trem10 = @noo "

                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@noo", noo)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)

                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        ' Exactly one row with this trem10 means the update can be keyed on trem10
                        ' itself.
                        If kk2 = 0 Then

                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            update_record2("treetable1", chk1, kil, pro1, pro2, pro3, pro4, chk2, noo)

                            '---------- to another chick that switch number maybe in another place ------------------
                        Else

                            ' With zero or several trem10 matches, the same grid value is tried as
                            ' an mnumber instead, writing the same trem12..trem17 columns.
                            update_record2_1("treetable1", chk1, kil, pro1, pro2, pro3, pro4, chk2, noo)

                        End If
                    End If

                    If RadioButton3.Checked = True Then
                        '-------------------------------------- search about trem11
                        strSQL2 = "select * from treetable1 where trem11 = @noo "

                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@noo", noo)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)

                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 = 0 Then

                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            update_record3("treetable1", chk1, kil, pro1, pro2, pro3, pro4, chk2, noo)

                        Else

                            ' Same fallback as in the trem10 mode. When the trem11 match is not
                            ' unique, the grid value is used as an mnumber.
                            update_record3_1("treetable1", chk1, kil, pro1, pro2, pro3, pro4, chk2, noo)

                        End If
                    End If

                    ' The fourth option looks nothing up and writes nothing, yet the success
                    ' message still appears.
                    If RadioButton4.Checked = True Then
                    End If

                Next

                If Not save_failed Then
                    MsgBox("لقد تمت عملية حفظ الاسعار الجديدة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

            End If
        Catch myerror As Exception
            ' A failure during a lookup aborts the remaining rows. Rows already updated stay
            ' changed, because each update runs and finishes on its own connection.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2175")
        End Try
    End Sub

    Private Sub add_text_parameters(ByVal command As SqlCommand, ByVal ParamArray values() As String)
        For n As Integer = 0 To values.Length - 1
            command.Parameters.AddWithValue("@p" & n, If(values(n), ""))
        Next
    End Sub

    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                  ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        ' oCmd only carries the new connection. The statement itself runs through RUNsTR.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        ' A table name cannot be a SQL parameter, so it is concatenated into the text. Every
        ' caller here passes the literal "treetable1".
        Dim strSQL As String = "update " & table_name & _
                               " set trem40 = @p0, pro1 = @p1, pro2 = @p2, pro3 = @p3, pro4 = @p4, pro5 = @p5, pro6 = @p6, discount = @p7 , trem7 = @p8 where mnumber = @p9"
        Dim RUNsTR As New SqlCommand(strSQL, oCmd.Connection)
        add_text_parameters(RUNsTR, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
        Try
            oCmd.Connection.Open()
            RUNsTR.ExecuteNonQuery()
        Catch myerror As Exception
            ' The error is shown and recorded here, so the caller moves on to the next row and
            ' does not show its success message at the end.
            save_failed = True
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2176")
        Finally
            ' Runs on success and on failure, so a failed row does not leave its connection open
            ' while the loop continues.
            oCmd.Connection.Close()
        End Try

    End Sub

    Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                  ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        ' Writes Column13 to trem40, Column5 to trem12, Columns 6 to 9 to trem13..trem16 and
        ' Column10 to trem17, for every row whose trem10 equals the grid key.
        Dim strSQL As String = "update " & table_name & _
                               " set trem40 = @p0, trem12 = @p1, trem13 = @p2, trem14 = @p3, trem15 = @p4, trem16 = @p5, trem17 = @p6 where trem10 = @p7"
        Dim RUNsTR As New SqlCommand(strSQL, oCmd.Connection)
        add_text_parameters(RUNsTR, t1, t2, t3, t4, t5, t6, t7, t8)
        Try
            oCmd.Connection.Open()
            RUNsTR.ExecuteNonQuery()
        Catch myerror As Exception
            save_failed = True
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2177")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Sub update_record2_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                  ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        ' Same columns as update_record2 but matched on mnumber. It may update no rows, and then
        ' it reports no error.
        Dim strSQL As String = "update " & table_name & _
                               " set trem40 = @p0, trem12 = @p1, trem13 = @p2, trem14 = @p3, trem15 = @p4, trem16 = @p5, trem17 = @p6 where mnumber = @p7"
        Dim RUNsTR As New SqlCommand(strSQL, oCmd.Connection)
        add_text_parameters(RUNsTR, t1, t2, t3, t4, t5, t6, t7, t8)
        Try
            oCmd.Connection.Open()
            RUNsTR.ExecuteNonQuery()
        Catch myerror As Exception
            save_failed = True
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2177")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                  ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        ' Same layout as the trem10 helpers, shifted to trem18..trem23 and matched on trem11.
        Dim strSQL As String = "update " & table_name & _
                               " set trem40 = @p0, trem18 = @p1, trem19 = @p2, trem20 = @p3, trem21 = @p4, trem22 = @p5, trem23 = @p6 where trem11 = @p7"
        Dim RUNsTR As New SqlCommand(strSQL, oCmd.Connection)
        add_text_parameters(RUNsTR, t1, t2, t3, t4, t5, t6, t7, t8)
        Try
            oCmd.Connection.Open()
            RUNsTR.ExecuteNonQuery()
        Catch myerror As Exception
            save_failed = True
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2178")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Sub update_record3_1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String,
                  ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String = "update " & table_name & _
                               " set trem40 = @p0, trem18 = @p1, trem19 = @p2, trem20 = @p3, trem21 = @p4, trem22 = @p5, trem23 = @p6 where mnumber = @p7"
        Dim RUNsTR As New SqlCommand(strSQL, oCmd.Connection)
        add_text_parameters(RUNsTR, t1, t2, t3, t4, t5, t6, t7, t8)
        Try
            oCmd.Connection.Open()
            RUNsTR.ExecuteNonQuery()
        Catch myerror As Exception
            save_failed = True
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2178")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs only when RadioButton1 gains or loses its check. It then records 1, 2 or 3 in chr1
    ''' according to which of the first three options is checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            chr1 = 1
        ElseIf RadioButton2.Checked = True Then
            chr1 = 2
        ElseIf RadioButton3.Checked = True Then
            chr1 = 3
        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub


    ''' <summary>
    ''' Sorting reorders the rows, so the row colouring and numbering helpers are applied again
    ''' afterwards.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As System.Object, e As System.EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

End Class
