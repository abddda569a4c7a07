' Handles a form's grid selection, a two-step database lookup and the expansion of search text
' into spelling variants. CheckBox2_CheckedChanged ticks or clears the first cell of a range of
' DataGridView2 rows. Jardd1 finds a treetable1 row, derives a table name from it and stores one
' payment value in sa12. go_research splits text into words and writes each stage to the next list
' box, so ListBox5 must be filled before ListBox6, and ListBox6 before ListBox7.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three boxes hold go_research's stages: words, then first-letter variants, then
    ''' last-letter variants.
    ''' </summary>
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents ListBox5 As ListBox
    Friend WithEvents ListBox7 As ListBox

    Dim strSQL30 As String
    Dim data_adapter30 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set30 As DataSet
    Dim data_set3 As DataSet
    Dim data_row30 As DataRow
    Dim data_row3 As DataRow
    Dim kk30 As Integer
    Dim query3 As String
    Dim da3 As Integer
    Dim name2 As String
    ''' <summary>
    ''' Result of Jardd1: lpay of the last matching row, or zero when the account has no rows.
    ''' </summary>
    Dim sa12 As Decimal
    ''' <summary>
    ''' Inclusive last row index used by the CheckBox2 handler.
    ''' </summary>
    Dim dr12 As Integer

    ''' <summary>
    ''' Lap_datagridveiw2 runs first, then rows 0 through dr12 are set to match the checkbox, so
    ''' dr12 = 4 touches five rows.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Lap_datagridveiw2()
        For i As Integer = "0" To dr12
            If CheckBox2.Checked = True Then
                DataGridView2.Rows(i).Cells(0).Value = True
            Else
                DataGridView2.Rows(i).Cells(0).Value = False
            End If
        Next
    End Sub

    Public Sub Jardd1(t1 As String)
        Try

            '================================
            strSQL30 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter30 = New SqlDataAdapter(strSQL30, CSUD)
            ' A Nothing argument is sent as an empty string.
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            ' Last row index, or -1 when nothing matched.
            kk30 = data_set30.Tables(0).Rows.Count - 1
            ' The string "0" converts to the integer 0, so only a single match continues; zero or
            ' several matches leave name2 and sa12 unchanged.
            If kk30 = "0" Then
                data_row30 = data_set30.Tables(0).Rows(kk30)

                ' mcom passes through Modify_table three times, each call taking the previous
                ' output, and the result is used as a table name.
                name2 = data_row30.Item("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                '================================
                Dim nn1 As String = TextBox2.Text.Trim
                ' A table name cannot be a SQL parameter, so it is joined into the text, while the
                ' account value is bound.
                query3 = "select * from " & name2 & " where acount = @acount order by bdate,orderz "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", nn1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' With the bdate, orderz ordering, the last index is the row that sorts last.
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    sa12 = data_row3.Item("lpay")
                Else
                    sa12 = "0"
                End If
            End If
        Catch ex As Exception
            ' On any error sa12 keeps its previous value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4124")
        End Try
    End Sub

    Private Sub go_research(t1 As String)

        Try
            '------------------------------استخراج كل كلمة لوحدها------------------------------
            Dim i, r1, r4 As Integer
            Dim wchar2, wchar3, wchar4 As String
            r1 = 1
            r4 = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The appended space ends the final word; "ab cd" yields "ab" at index 2 and "cd" at
            ' index 5.
            t1 = t1 & " "
            For i = 0 To t1.Length - 1
                wchar2 = t1.Substring(i, 1)
                If wchar2 = " " Then
                    ' r1 = 1 means no word taken yet, so the slice starts at 0; later slices start
                    ' at r4, just past the previous word.
                    If r1 = 1 Then
                        wchar3 = t1.Substring(0, i + 1)
                        ' Blank slices from repeated spaces are skipped without moving r4, so the
                        ' next word's slice carries those spaces and is trimmed.
                        If wchar3.Trim = "" Then
                        Else
                            ListBox5.Items.Add(wchar3.Trim)
                            r1 = r1 + 1
                            r4 = i + 1
                        End If
                    Else
                        wchar3 = t1.Substring(r4, i + 1 - r4)
                        If wchar3.Trim = "" Then
                        Else
                            ListBox5.Items.Add(wchar3.Trim)
                            r1 = r1 + 1
                            r4 = i + 1
                        End If
                    End If
                End If
            Next
            '------------------------------عكس اول حرف من كل كلمة في القائمة------------------------------
            For i = 0 To ListBox5.Items.Count - 1
                wchar2 = ListBox5.Items(i)
                wchar3 = wchar2.Substring(0, 1)
                ' A word starting with any alef form becomes four entries, one per form, while
                ' other words pass through.
                If wchar3 = "ا" Or wchar3 = "أ" Or wchar3 = "إ" Or wchar3 = "آ" Then
                    wchar4 = wchar2.Substring(1, wchar2.Length - 1)
                    ListBox6.Items.Add("ا" & wchar4)
                    ListBox6.Items.Add("أ" & wchar4)
                    ListBox6.Items.Add("إ" & wchar4)
                    ListBox6.Items.Add("آ" & wchar4)
                Else
                    ListBox6.Items.Add(wchar2.Trim)
                End If
            Next
            '------------------------------عكس اخر حرف من كل كلمة في القائمة------------------------------
            For i = 0 To ListBox6.Items.Count - 1
                wchar2 = ListBox6.Items(i)
                wchar3 = wchar2.Substring(wchar2.Length - 1, 1)
                ' Final taa marbuta or haa, and final yaa or alef maqsura, each give both
                ' spellings, so a word also starting with alef ends up as eight entries.
                If wchar3 = "ه" Or wchar3 = "ة" Then
                    wchar4 = wchar2.Substring(0, wchar2.Length - 1)
                    ListBox7.Items.Add(wchar4 & "ة")
                    ListBox7.Items.Add(wchar4 & "ه")
                ElseIf wchar3 = "ي" Or wchar3 = "ى" Then
                    wchar4 = wchar2.Substring(0, wchar2.Length - 1)
                    ListBox7.Items.Add(wchar4 & "ي")
                    ListBox7.Items.Add(wchar4 & "ى")
                Else
                    ListBox7.Items.Add(wchar2.Trim)
                End If
            Next
        Catch ex As Exception
            ' An exception leaves the list boxes partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try

    End Sub


End Class
