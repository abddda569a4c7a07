' Resolves a member number to a per-member table and reads the latest lpay value for the account
' typed in TextBox2, bulk-sets the first column of DataGridView2, and expands a space-separated
' search phrase into Arabic spelling variants. Jardd1 leaves its result in the sa12 field.
' go_research fills three list boxes in stages, each reading the one before, so ListBox7 holds the
' final variant list.
Imports System.Data.SqlClient

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox

    Dim strSQL30 As String
    Dim data_adapter30, data_adapter3 As SqlDataAdapter
    Dim data_row30, data_row3 As DataRow
    ''' <summary>
    ''' Row count minus one, so 0 means exactly one match and -1 means none.
    ''' </summary>
    Dim kk30 As Integer
    Dim query3 As String
    Dim da3 As Integer
    Dim name2 As String
    ''' <summary>
    ''' Result of Jardd1: lpay from the last ordered row for the account, or 0 when the account has
    ''' no rows.
    ''' </summary>
    Dim sa12 As Decimal
    Dim dr12 As Integer
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' The grid is refilled first, then column 0 of rows 0 through dr12 inclusive is set to
        ' match the checkbox state.
        Lap_datagridveiw2()
        For a As Integer = "0" To dr12
            If CheckBox2.Checked = True Then
                DataGridView2.Rows(a).Cells(0).Value = True
            Else
                DataGridView2.Rows(a).Cells(0).Value = False
            End If
        Next
    End Sub
    Sub Jardd1(ByVal t1 As String)
        Try
            strSQL30 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter30 = New SqlClient.SqlDataAdapter(strSQL30, CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            ' Continues only when exactly one treetable1 row matches; zero or several matches
            ' leave sa12 unchanged.
            If kk30 = "0" Then
                data_row30 = data_set30.Tables(0).Rows(kk30)
                name2 = data_row30.Item("mcom")
                ' The stored mcom value is passed through Modify_table three times in a row, and
                ' that result becomes the table name queried below.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                Dim acC1 As String = TextBox2.Text.Trim
                query3 = "select * from " & name2 & " where acount = @acount order by bdate,orderz "
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", acC1)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                ' After ordering by bdate then orderz, the last row supplies lpay.
                If da3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    sa12 = data_row3.Item("lpay")
                Else
                    sa12 = "0"
                End If
            End If
        Catch ex As Exception
            ' A failure in either query is reported in a message box, and sa12 keeps its earlier
            ' value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4124")
        End Try
    End Sub
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim sa1 As String
            Dim f1 As Integer = 1
            Dim f2 As Integer = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The appended space closes the final word, so "a b" yields tokens "a" and "b". f2
            ' marks where the next word starts. f1 stays 1 until the first nonblank word is taken,
            ' so leading spaces end up in that word and are trimmed away.
            t1 = t1 & " "
            For c1 As Integer = 0 To t1.Length - 1
                sa1 = t1.Substring(c1, 1)
                If sa1 = " " Then
                    If f1 = 1 Then
                        Dim s7 As String = t1.Substring(0, c1 + 1)
                        If s7.Trim <> "" Then
                            ListBox5.Items.Add(s7.Trim)
                            f1 += 1
                            f2 = c1 + 1
                        End If
                    Else
                        Dim s7 As String = t1.Substring(f2, c1 + 1 - f2)
                        If s7.Trim <> "" Then
                            ListBox5.Items.Add(s7.Trim)
                            f1 += 1
                            f2 = c1 + 1
                        End If
                    End If
                End If
            Next
            Dim sa2, sa3 As String
            For c1 As Integer = 0 To ListBox5.Items.Count - 1
                sa1 = ListBox5.Items.Item(c1)
                sa2 = sa1.Substring(0, 1)
                ' A word that begins with any of the four alef forms becomes four entries, one per
                ' form, so "احمد" yields four. Other words pass through once.
                If sa2 = "ا" Or sa2 = "أ" Or sa2 = "إ" Or sa2 = "آ" Then
                    sa3 = sa1.Substring(1, sa1.Length - 1)
                    ListBox6.Items.Add("ا" & sa3)
                    ListBox6.Items.Add("أ" & sa3)
                    ListBox6.Items.Add("إ" & sa3)
                    ListBox6.Items.Add("آ" & sa3)
                Else
                    ListBox6.Items.Add(sa1.Trim)
                End If
            Next
            For c1 As Integer = 0 To ListBox6.Items.Count - 1
                sa1 = ListBox6.Items.Item(c1)
                sa2 = sa1.Substring(sa1.Length - 1, 1)
                ' A final ha or ta marbuta, and likewise a final ya or alef maqsura, produces both
                ' spellings. For example, "علي" becomes "علي" and "على" in ListBox7.
                If sa2 = "ه" Or sa2 = "ة" Then
                    sa3 = sa1.Substring(0, sa1.Length - 1)
                    ListBox7.Items.Add(sa3 & "ة")
                    ListBox7.Items.Add(sa3 & "ه")
                ElseIf sa2 = "ي" Or sa2 = "ى" Then
                    sa3 = sa1.Substring(0, sa1.Length - 1)
                    ListBox7.Items.Add(sa3 & "ي")
                    ListBox7.Items.Add(sa3 & "ى")
                Else
                    ListBox7.Items.Add(sa1.Trim)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try
    End Sub
End Class
