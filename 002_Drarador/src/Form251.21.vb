' Computes one account's balance up to a date and shows it in Label29. Prev picks a table name
' from the account code, either directly or through a treetable lookup when close_lan is "2", and
' passes it through Modify_table. It then loads rows dated on or before strtdate, sums converted
' debits and credits, and displays debit minus credit. The fields data_adapter35, data_row35, kk35
' and query35 are overwritten by each query.
Imports System.Data.SqlClient
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Dim data_adapter35 As SqlDataAdapter
    Dim data_row35 As DataRow
    Dim kk35 As Integer
    Dim query35 As String
    Public Sub Prev(aco As String, strtdate As String, t3 As String, t4 As String)
        Try
            ' When Lode_inv is "L" the method returns without touching Label29.
            If Lode_inv = "L" Then Exit Sub
            ' An empty account code shows a zero balance and moves focus to TextBox7.
            If aco = "" Then
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            End If
            ' An empty t3 defaults to bas42, so rows in bas42 then take the unconverted branch
            ' below.
            If t3 = "" Then t3 = bas42
            Dim acom7 As String
            If close_lan = "1" Or close_lan = "3" Then
                acom7 = aco
            ElseIf close_lan = "2" Then
                query35 = "select * from treetable where trea13 = @aco "
                data_adapter35 = New SqlDataAdapter(query35, CSUD)
                data_adapter35.SelectCommand.Parameters.AddWithValue("@aco", aco)
                data_set35 = New DataSet
                data_adapter35.Fill(data_set35)
                ' If several treetable rows match, the last one's acom is used; with no match the
                ' code itself is used.
                kk35 = data_set35.Tables(0).Rows.Count - 1
                If kk35 >= 0 Then
                    data_row35 = data_set35.Tables(0).Rows(kk35)
                    acom7 = data_row35("acom")
                Else
                    acom7 = aco
                End If
            End If
            acom7 = Modify_table(acom7)
            acom7 = Modify_table(acom7)
            acom7 = Modify_table(acom7)
            Dim data_set36 As New DataSet
            If t4 = "1000000" Then
                query35 = "select * from " & acom7 & " where dedate <= @strtdate order by dedate,orderz "
            Else
                query35 = "select * from " & acom7 & " where dedate <= @strtdate and orderz < @t4 order by dedate,orderz "
            End If
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            ' A Nothing strtdate is sent as an empty string.
            data_adapter35.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            If t4 <> "1000000" Then data_adapter35.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            Dim u1 As String
            Dim debt1, credit1, debt11, credit11, nm, bal_ As Decimal
            debt11 = 0
            credit11 = 0
            debt1 = 0
            credit1 = 0
            bal_ = 0
            ' With no rows the balance shows as 0.
            If kk35 < 0 Then
                Label29.Text = "0"
                TextBox7.Focus()
                Exit Sub
            End If
            For i = 0 To kk35
                data_row35 = data_set35.Tables(0).Rows(i)
                u1 = data_row35("acunt4")
                If u1 = "" Then u1 = bas42
                ' An empty or "0" acunt5 gives a factor of 1, so amounts are not multiplied by
                ' zero.
                If data_row35("acunt5") = "" Or data_row35("acunt5") = "0" Then
                    nm = 1
                ElseIf data_row35("acunt5") <> "" Then
                    nm = data_row35("acunt5")
                End If
                ' Rows whose acunt4 is bas42 read debt and credit, and all other rows read acunt2
                ' and acunt3, with empty values taken as 0.
                If u1 = t3 And u1 = bas42 Then
                    debt1 = data_row35("debt").ToString
                    credit1 = data_row35("credit").ToString
                ElseIf u1 = t3 And u1 <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        debt1 = 0
                    ElseIf data_row35("acunt2") <> "" Then
                        debt1 = data_row35("acunt2").ToString
                    End If
                    If data_row35("acunt3") = "" Then
                        credit1 = 0
                    ElseIf data_row35("acunt3") <> "" Then
                        credit1 = data_row35("acunt3").ToString
                    End If
                ElseIf u1 <> t3 And u1 <> bas42 Then
                    If data_row35("acunt2") = "" Then
                        debt1 = 0
                    ElseIf data_row35("acunt2") <> "" Then
                        debt1 = data_row35("acunt2").ToString
                    End If
                    If data_row35("acunt3") = "" Then
                        credit1 = 0
                    ElseIf data_row35("acunt3") <> "" Then
                        credit1 = data_row35("acunt3").ToString
                    End If
                ElseIf u1 <> t3 And u1 = bas42 Then
                    debt1 = data_row35("debt").ToString
                    credit1 = data_row35("credit").ToString
                End If
                ' Conversion applies only when the row's acunt4 differs from t3, and only to
                ' positive amounts. For example, acunt2 = 50, nm = 2 and TextBox1 = 4 give debt1 =
                ' 50*2/4 = 25, while a bas42 row with debt 100 gives 100/4 = 25.
                If u1 <> t3 And u1 = bas42 Then
                    If debt1 > 0 Then debt1 = debt1 / Val(TextBox1.Text)
                    If credit1 > 0 Then credit1 = credit1 / Val(TextBox1.Text)
                ElseIf u1 <> t3 And u1 <> bas42 Then
                    If debt1 > 0 Then debt1 = (debt1 * nm) / Val(TextBox1.Text)
                    If credit1 > 0 Then credit1 = (credit1 * nm) / Val(TextBox1.Text)
                End If
                debt11 = debt11 + debt1
                credit11 = credit11 + credit1
            Next
            ' With debits 25 and credits 10, the balance is 15.
            bal_ = debt11 - credit11
            ' The value is formatted with countn and converted back to Double, so trailing zeros
            ' from the format are dropped.
            Label29.Text = CDbl(bal_.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2586")
        End Try
    End Sub
End Class
