' Holds two form procedures. jardd1 looks up a treetable1 record by mnumber, turns its mcom value
' into a table name, and reads that table's rows for the account in TextBox2 to set sa12 from the
' last row's lpay. go_research splits search text into words in ListBox5. It then widens each word
' into spelling variants of its first letter (ListBox6) and its last letter (ListBox7). Results
' pass through form-level fields and list boxes, and any exception is shown in a message box.
Imports System.Data.SqlClient

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Public Sub jardd1(ByVal t1 As String)
        Try


            strSQL30 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter30 = New SqlDataAdapter(strSQL30, CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            ' kk30 is the index of the last row, so it is 0 only when exactly one record matches;
            ' with zero or several matches nothing below runs and sa12 keeps its previous value.
            kk30 = data_set30.Tables(0).Rows.Count - 1
            If kk30 = 0 Then
                data_row30 = data_set30.Tables(0).Rows(kk30)
                name2 = data_row30.Item("mcom")
                ' The mcom value passes through Modify_table three times in a row, and the result
                ' is used as a table name.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                Dim account As String = TextBox2.Text.Trim
                ' A table name cannot be a SQL parameter, so name2 is joined into the text, while
                ' the account value goes in as @acount.
                query3 = "select * from " & name2 & " where acount = @acount" &
                                                      " " & "order by bdate,orderz "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", account)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    ' Rows are ordered by bdate then orderz, so the last index gives the latest
                    ' entry; with 3 rows da3 is 2.
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    sa12 = CDbl(data_row3.Item("lpay"))
                Else
                    sa12 = 0

                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4124")
        End Try
    End Sub
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim nn As Integer = 1
            Dim ee11, ee12, ee15 As String
            Dim i, n As Integer

            i = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The added trailing space makes the loop below end the final word too.
            t1 = t1 & " "
            For n = 0 To ((t1.Length - 1))
                ee11 = t1.Substring(n, 1)
                If ee11 = " " Then
                    If nn = 1 Then

                        ee12 = t1.Substring(0, n + 1)
                        If ee12.Trim <> "" Then
                            ListBox5.Items.Add(ee12.Trim)
                            nn = nn + 1
                            i = n + 1
                        End If
                    Else

                        ' A run of spaces gives a blank segment that is skipped without moving i,
                        ' so the next word's text includes those spaces and is trimmed away.
                        ee12 = t1.Substring(i, n + 1 - i)
                        If ee12.Trim <> "" Then
                            ListBox5.Items.Add(ee12.Trim)
                            nn = nn + 1
                            i = n + 1
                        End If
                    End If

                End If
            Next n
            For n = 0 To ((ListBox5.Items.Count - 1))
                ee11 = ListBox5.Items.Item(n)
                ee12 = ee11.Substring(0, 1)
                ' Example: "أحمد علي" gives four alef spellings of the first word plus "علي", 5
                ' items in all.
                If ee12 = "ا" Or ee12 = "أ" Or ee12 = "إ" Or ee12 = "آ" Then
                    ee15 = ee11.Substring(1, ee11.Length - 1)
                    ListBox6.Items.Add("ا" & ee15)
                    ListBox6.Items.Add("أ" & ee15)
                    ListBox6.Items.Add("إ" & ee15)
                    ListBox6.Items.Add("آ" & ee15)
                Else
                    ListBox6.Items.Add(ee11.Trim)
                End If
            Next n
            For n = 0 To ((ListBox6.Items.Count - 1))
                ee11 = ListBox6.Items.Item(n)
                ee12 = ee11.Substring(ee11.Length - 1, 1)
                ' Continuing the example, the four "…حمد" items pass through unchanged and "علي"
                ' becomes "علي" and "على", 6 items in all.
                If ee12 = "ه" Or ee12 = "ة" Then
                    ee15 = ee11.Substring(0, ee11.Length - 1)
                    ListBox7.Items.Add(ee15 & "ة")
                    ListBox7.Items.Add(ee15 & "ه")
                ElseIf ee12 = "ي" Or ee12 = "ى" Then
                    ee15 = ee11.Substring(0, ee11.Length - 1)
                    ListBox7.Items.Add(ee15 & "ي")
                    ListBox7.Items.Add(ee15 & "ى")
                Else
                    ListBox7.Items.Add(ee11.Trim)
                End If
            Next n

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5457")
        End Try
    End Sub
End Class
