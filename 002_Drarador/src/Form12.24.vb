Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets date_ss to the earliest expiry date (v_end) of item t1 (its code or its second or third
    ''' barcode) that still has stock, as Form143's chek_date_ex finds it; it stays ffdate when no
    ''' single item has that code or no date has stock left.
    ''' </summary>
    Sub Date_v(ByVal t1 As String)
        Try
            date_ss = ffdate
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            da.Fill(ds)
            If ds.Tables(0).Rows.Count <> 1 Then Exit Sub
            Dim ss As String = Modify_table(Modify_table(Modify_table(ds.Tables(0).Rows(0).Item("mcom"))))
            ds = New DataSet
            da = New SqlDataAdapter("select * from " & QuoteTableName(ss) & " order by v_end", CSUD)
            da.Fill(ds)
            Dim r1_n1, r1_n2 As String
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                r1_n1 = ds.Tables(0).Rows(i).Item("v_end").ToString
                ' A repeated date was already summed, so it is passed over.
                If i = 0 Or r1_n1 <> r1_n2 Then
                    Dim s1 As Decimal = 0
                    For Each dr As DataRow In ds.Tables(0).Rows
                        If dr.Item("v_end").ToString <= r1_n1 Then s1 += Val(dr.Item("a_in").ToString) - Val(dr.Item("a_out").ToString)
                    Next
                    If s1 > 0 Then
                        date_ss = r1_n1
                        Exit For
                    End If
                    r1_n2 = r1_n1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3010")
        End Try
    End Sub
End Class
