' Form code that reads an account's latest running balance and expands a search phrase into Arabic
' spelling variants. Jardd1 finds one treetable1 row, uses its mcom value to choose a second
' table, and stores the last lpay of the account typed in TextBox2 in sa12. go_research splits
' text into words in ListBox5, expands leading alef forms into ListBox6, then expands final
' heh/teh marbuta and yeh/alef maqsura into ListBox7. The field state is shared across calls.
Imports System.Data.SqlClient

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim strSQL30 As String
    Dim data_adapter30, data_adapter3 As SqlDataAdapter
    Dim data_row30, data_row3 As DataRow
    Dim kk30 As Integer
    Dim query3 As String
    Dim da3 As Integer
    Dim name2 As String
    Dim sa12 As Decimal
    Dim dr12 As Integer
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The grid is reloaded first, so the check column is set on the freshly filled rows.
        Lap_datagridveiw2()
        ' Indices run 0 through dr12 inclusive, so dr12 must not exceed the grid's last row index.
        For s = 0 To dr12
            If CheckBox2.Checked = True Then
                DataGridView2.Rows(s).Cells(0).Value = True
            Else
                DataGridView2.Rows(s).Cells(0).Value = False
            End If
        Next s
    End Sub
    Sub Jardd1(ByVal t1 As String)
        Try
            'التحقق و ابراز الرصيد الجاري
            strSQL30 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter30 = New SqlClient.SqlDataAdapter(strSQL30, CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mnumber", t1)
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            ' Only exactly one match passes: 1 row gives 0, 0 rows gives -1, 2 rows gives 1.
            ' Otherwise sa12 keeps its previous value.
            If kk30 = "0" Then
                data_row30 = data_set30.Tables(0).Rows(kk30)
                ' The matched row's mcom value is passed through Modify_table three times, and the
                ' result names the table read below.
                name2 = data_row30.Item("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' The account filter comes from TextBox2, not from t1.
                Dim query4 As String = TextBox2.Text.Trim
                query3 = "select * from " & name2 & " where acount = @acount order by bdate,orderz "
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", query4)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' The rows are sorted by bdate then orderz, so the last index holds the latest
                ' entry's lpay.
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    sa12 = data_row3.Item("lpay")
                Else
                    ' When the account has no rows, the balance becomes 0.
                    sa12 = "0"
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4124")
        End Try
    End Sub
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim y8, y9, y10 As String
            Dim x_value4 As Integer = 1
            Dim y11 As Integer = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' A trailing space makes the last word end in a space, so it is captured too. For "ab
            ' cd", "ab" is added at i=2 and "cd" at i=5.
            t1 = t1 & " "
            For i = 0 To t1.Length - 1
                y8 = t1.Substring(i, 1)
                If y8 = " " Then
                    If x_value4 = 1 Then
                        y9 = t1.Substring(0, i + 1)
                        If y9.Trim <> "" Then
                            ListBox5.Items.Add(y9.Trim)
                            x_value4 = x_value4 + 1
                            y11 = i + 1
                        End If
                    Else
                        ' y11 only moves after a non-blank word, so repeated spaces widen the
                        ' slice, and Trim removes them.
                        y9 = t1.Substring(y11, i + 1 - y11)
                        If y9.Trim <> "" Then
                            ListBox5.Items.Add(y9.Trim)
                            x_value4 = x_value4 + 1
                            y11 = i + 1
                        End If
                    End If
                End If
            Next i
            For i = 0 To ListBox5.Items.Count - 1
                y8 = ListBox5.Items(i)
                ' Items are never empty, because only non-blank trimmed slices were added.
                y9 = y8.Substring(0, 1)
                ' A word starting with any alef form is replaced by four copies, one per alef
                ' form, with the rest of the word kept.
                If y9 = "ا" Or y9 = "أ" Or y9 = "إ" Or y9 = "آ" Then
                    y10 = y8.Substring(1, y8.Length - 1)
                    ListBox6.Items.Add("ا" & y10)
                    ListBox6.Items.Add("أ" & y10)
                    ListBox6.Items.Add("إ" & y10)
                    ListBox6.Items.Add("آ" & y10)
                Else
                    ListBox6.Items.Add(y8.Trim)
                End If
            Next i
            For i = 0 To ListBox6.Items.Count - 1
                y8 = ListBox6.Items(i)
                y9 = y8.Substring(y8.Length - 1, 1)
                ' Each ListBox6 entry ending in heh or teh marbuta yields both endings, so "مدرسه"
                ' gives "مدرسة" and "مدرسه". Yeh and alef maqsura are handled the same way.
                If y9 = "ه" Or y9 = "ة" Then
                    y10 = y8.Substring(0, y8.Length - 1)
                    ListBox7.Items.Add(y10 & "ة")
                    ListBox7.Items.Add(y10 & "ه")
                ElseIf y9 = "ي" Or y9 = "ى" Then
                    y10 = y8.Substring(0, y8.Length - 1)
                    ListBox7.Items.Add(y10 & "ي")
                    ListBox7.Items.Add(y10 & "ى")
                Else
                    ListBox7.Items.Add(y8.Trim)
                End If
            Next i
        Catch ex As Exception
            ' On error the list boxes keep whatever was added before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try
    End Sub
End Class
