' Validates and posts a manufacturing entry. The click handler checks that the TextBox1 and
' TextBox2 account codes each match a treetable row whose aend equals 3. It then recalculates
' totals through refdata and requires Label16 to equal Label17. Only while ToolStripLabel6 shows
' that exact status text does it call sa and update the ComboBox3/Label34 record in drarador36 and
' bshow2 through update_record15. Any exception ends the handler with a message box, so a failed
' check or query leaves the later steps unrun.
Imports System.Data.SqlClient
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Each account is checked in turn, and an empty or unmatched code stops the handler
            ' before any totals are computed or any rows are written.
            If TextBox1.Text.Trim = "" Then
                MsgBox("عذراً يجب إدخال حساب إخراج للمواد الأولية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            Else

                Me.Name = TextBox1.Text.Trim
                strSQL1 = "select * from treetable where acom = @acom "
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", Me.Name)

                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' kk1 is the index of the last returned row, so -1 means no account matched. When
                ' codes are duplicated, only the last row is checked.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then
                    MsgBox("عذراً الرجاء التأكد من حساب إخراج المواد الأولية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                Else
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' VB converts the string to compare it with the integer 3, so "3" passes and
                    ' other numbers fail. A non-numeric value throws and lands in the Catch.
                    If data_row1("aend").ToString <> 3 Then
                        MsgBox("عذراً حساب إخراج المواد الأولية غير عائد للمتاجرة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If

            End If
            If TextBox2.Text.Trim = "" Then
                MsgBox("عذراً يجب إدخال حساب إدخال للمواد المصنعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            Else

                Me.Name = TextBox2.Text.Trim
                strSQL1 = "select * from treetable where acom = @acom "
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", Me.Name)

                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then
                    MsgBox("عذراً الرجاء التأكد من حساب إدخال المواد المصنعة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                Else
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    If data_row1("aend").ToString <> 3 Then
                        MsgBox("عذراً حساب إدخال المواد المصنعة غير عائد للمتاجرة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If


            End If

            ' EndEdit commits cells still being edited, so the totals from refdata include values
            ' the user has not yet left.
            DataGridView1.EndEdit()
            DataGridView3.EndEdit()
            DataGridView4.EndEdit()
            refdata()
            ' The totals are compared as displayed text, so they must be formatted identically to
            ' pass.
            If Label16.Text <> Label17.Text Then
                MsgBox("عذراً الرجاء التحقق من قيمة المواد المصنعة لأنها لاتساوي مجموع كلفة المواد الأولية مع الكلف والمخصصات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' In a custom format string, "/" is replaced by the current culture's date separator.
            dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")


            If ToolStripLabel6.Text = "غير مصنعة" Then
                sa()

                ' The two updates use the same key values but run as separate statements with no
                ' transaction. If the second fails, the first stays applied.
                update_record15("drarador36", "taa47", "3", "taa07", ComboBox3.Text, "taa01", Label34.Text)
                update_record15("bshow2", "bshow15", "2", "bshow3", ComboBox3.Text, "bshow4", Label34.Text)
            End If

            ProgressBar1.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2074")

        End Try
    End Sub

    Public Sub update_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)

            ' Table and column names are concatenated into the text because SQL parameters can
            ' carry only values. For example, ("t","a","1","b","x","c","9") gives "update t set a
            ' = @v2,b = @v4 where c = @v6" with the values 1, x and 9.
            Dim sSql As String = "update " & table_name & " set " & t1 & " = @v2," & t3 & " = @v4 where " & t5 & " = @v6"

            Dim ocmdS As New SqlClient.SqlCommand(sSql, oCmd.Connection)
            ocmdS.Parameters.AddWithValue("@v2", t2)
            ocmdS.Parameters.AddWithValue("@v4", t4)
            ocmdS.Parameters.AddWithValue("@v6", t6)
            oCmd.Connection.Open()
            ocmdS.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3188")

        Finally
            ' Runs after both success and failure, closing the connection opened for this single
            ' statement.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
