' Reads the currency table once at load into data_table1, fills both combo boxes with the currency
' names, and recomputes Label5 whenever the amount or either currency changes. The result is
' amount × source rate ÷ target rate, with each rate looked up in the cached table.
Imports System.Data.SqlClient
''' <summary>
''' Currency conversion beside the currencies definition Form52: an amount in one currency is turned
''' into another through their equivalence rates (cnumber in the currency table).
''' </summary>
Public Class Form97
    Dim data_table1 As New DataTable

    Private Sub Form97_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim data_adapter1 As New SqlDataAdapter("select * from currency order by cname", CSUD)
            data_adapter1.Fill(data_table1)
            For Each r As DataRow In data_table1.Rows
                ComboBox1.Items.Add(r("cname"))
                ComboBox2.Items.Add(r("cname"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7351")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the cnumber of the first row whose cname equals the text exactly, or 0 if no row
    ''' matches; Val reads an empty cnumber as 0.
    ''' </summary>
    Function rate(ByVal cname As String) As Decimal
        For Each r As DataRow In data_table1.Rows
            If r("cname") & "" = cname Then Return Val(r("cnumber") & "")
        Next
        Return 0
    End Function

    Private Sub Convert_Changed(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        Dim r2 As Decimal = rate(ComboBox2.Text)
        If ComboBox1.Text = "" Or r2 = 0 Then
            Label5.Text = ""
            Exit Sub
        End If
        ' Amount 100, source rate 3.75 and target rate 1 give "375.00"; an unknown source currency
        ' gives "0.00".
        Label5.Text = Format(Val(TextBox1.Text) * rate(ComboBox1.Text) / r2, "0.00")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
