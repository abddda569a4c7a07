' Part of form253 covering three jobs. One toggles the first cell of every DataGridView2 row from
' CheckBox2. Another finds a table name through treetable1 and reads the last lpay value for the
' account in TextBox2 into sa12. The third splits search text into words and expands Arabic
' spelling variants across three list boxes. Jardd1 and go_research share no state; each rebuilds
' its own fields or list boxes on every call.
Imports System.Data.SqlClient
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents ListBox7 As ListBox

    Dim strSQL30 As String
    Dim data_adapter30 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter


    Dim data_row30 As DataRow
    Dim data_row3 As DataRow

    Dim kk30 As Integer
    Dim query3 As String
    Dim da3 As Integer
    Dim name2 As String
    Dim sa12 As Decimal
    Dim dr12 As Integer
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Lap_datagridveiw2()
        ' The upper bound dr12 is inclusive, so it must hold the last row index rather than the
        ' row count, or Rows(i12) runs past the grid.
        For i12 = 0 To dr12
            If CheckBox2.Checked = True Then

                DataGridView2.Rows(i12).Cells(0).Value = True
            Else

                DataGridView2.Rows(i12).Cells(0).Value = False


            End If
        Next

    End Sub
    Sub Jardd1(t1 As String)
        Try
            strSQL30 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter30 = New SqlDataAdapter(strSQL30, CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mnumber", t1)
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            ' Continues only when exactly one treetable1 row matches. Zero rows give -1 and
            ' several give a higher index, and both leave sa12 unchanged.
            If kk30 = "0" Then

                data_row30 = data_set30.Tables(0).Rows(kk30)
                name2 = data_row30.Item("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' name2 names the table to read, so it is built into the text while acount stays a
                ' parameter.
                query3 = "select * from " & name2 & " where acount = @acount order by bdate,orderz "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", TextBox2.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    ' Rows are ordered by bdate then orderz, so the last index holds the latest
                    ' entry's lpay.
                    data_row3 = data_set3.Tables(0).Rows(da3)


                    sa12 = data_row3.Item("lpay")

                Else
                    sa12 = "0"

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A4124")
        End Try
    End Sub
    Private Sub go_research(ByVal t1 As String)
        Dim t2 As String
        Dim t22 As String
        Dim t23 As String
        Dim t3 As Integer
        Dim a1 As Integer
        Try
            t3 = 1
            a1 = 0

            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The trailing space makes the last word end on a space like the others, so it is
            ' captured too.
            t1 = t1 & " "
            For i1 = 0 To t1.Length - 1


                t2 = t1.Substring(i1, 1)
                If t2 = " " Then
                    If t3 = 1 Then
                        ' For "ab cd " the first space at 2 yields "ab" and sets a1 to 3, and the
                        ' next space at 5 yields Substring(3, 3), "cd".
                        t22 = t1.Substring(0, i1 + 1)
                        If t22.Trim = "" Then

                        Else
                            ListBox5.Items.Add(t22.Trim)
                            t3 = t3 + 1
                            a1 = i1 + 1
                        End If
                    Else
                        t22 = t1.Substring(a1, (i1 + 1) - a1)
                        ' Consecutive spaces give a blank piece that is skipped without moving a1,
                        ' so the next piece carries leading spaces that Trim removes.
                        If t22.Trim = "" Then

                        Else
                            ListBox5.Items.Add(t22.Trim)
                            t3 = t3 + 1
                            a1 = i1 + 1
                        End If


                    End If
                End If
            Next
            For i1 = 0 To ListBox5.Items.Count - 1
                t2 = ListBox5.Items(i1)
                t22 = t2.Substring(0, 1)
                ' A word starting with any of the four alef forms is entered once per form, so
                ' each spelling is covered.
                If t22 = "ا" Or t22 = "أ" Or t22 = "إ" Or t22 = "آ" Then

                    t23 = t2.Substring(1, t2.Length - 1)

                    ListBox6.Items.Add("ا" & t23)
                    ListBox6.Items.Add("أ" & t23)
                    ListBox6.Items.Add("إ" & t23)
                    ListBox6.Items.Add("آ" & t23)
                Else
                    ListBox6.Items.Add(t2.Trim)
                End If

            Next


            For i1 = 0 To ListBox6.Items.Count - 1
                t2 = ListBox6.Items(i1)
                t22 = t2.Substring(t2.Length - 1, 1)
                ' Final ha and ta marbuta, and final ya and alef maksura, are each doubled. A word
                ' with both an alef start and such an ending yields eight entries in ListBox7.
                If t22 = "ه" Or t22 = "ة" Then

                    t23 = t2.Substring(0, t2.Length - 1)
                    ListBox7.Items.Add(t23 & "ة")
                    ListBox7.Items.Add(t23 & "ه")
                ElseIf t22 = "ي" Or t22 = "ى" Then

                    t23 = t2.Substring(0, t2.Length - 1)
                    ListBox7.Items.Add(t23 & "ي")
                    ListBox7.Items.Add(t23 & "ى")
                Else
                    ListBox7.Items.Add(t2.Trim)
                End If

            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, title:="DorroRio - A5458")
        End Try
    End Sub

End Class
