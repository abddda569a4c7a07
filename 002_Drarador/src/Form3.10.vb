Imports System.Data.SqlClient

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the query parts the grid loaders read (m_FromClause, m_JoinClause, m_GroupBy,
    ''' m_OrderBy) and the connection, as the other vouchers' InitializeForm does.
    ''' </summary>
    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, ByVal from_clause As String, Optional ByVal join_clause As String = "", Optional ByVal group_by_clause As String = "", Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        m_ConnectString = CSUD.Trim()
        m_FromClause = from_clause
        If join_clause Is Nothing Then join_clause = ""
        m_JoinClause = join_clause.Trim()
        If group_by_clause Is Nothing Then group_by_clause = ""
        m_GroupBy = group_by_clause.Trim()
        If order_by_clause Is Nothing Then order_by_clause = ""
        m_OrderBy = order_by_clause.Trim()
    End Sub

    ''' <summary>
    ''' Prints the entry voucher shown, as the daily voucher prints (Form9's Label48): its bond1
    ''' lines go into tbill, the header and the totals into tbill1, and Form18 shows them with the
    ''' journal voucher layout ("bond4"; Form18 has no layout of its own for bond1). The voucher
    ''' number is printed when bond_num is 1.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        Try
            Dim rscoll As New DataSet
            Dim dater2 As New SqlDataAdapter("select * from bond1 where bnumber = @bnumber", CSUD)
            dater2.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(TextBox1.Text))
            dater2.Fill(rscoll)
            If rscoll.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim r As DataRow = Nothing
            For Each r In rscoll.Tables(0).Rows
                Dim f2 As String = r.Item("debt").ToString
                Dim s2 As String = r.Item("credit").ToString
                If Val(f2) = 0 Then f2 = " "
                If Val(s2) = 0 Then s2 = " "
                print_row("tbill", f2, s2, r.Item("acount").ToString.Trim, r.Item("declaration").ToString, r.Item("dedate").ToString)
            Next
            Dim gacount As String = ""
            If r.Table.Columns.Contains("gacount") Then gacount = r.Item("gacount").ToString
            print_row("tbill1", r.Item("bnote").ToString, r.Item("dedate").ToString, If(bond_num = 1, r.Item("bnumber").ToString.Trim, ""), r.Item("bkind").ToString, gacount,
                      bond_nam, "", Label11.Text, Label12.Text, Label9.Text, Label10.Text, Label9.Text, Label10.Text)
            Dim ff As New Form18
            bond_kind = "bond4"
            ff.Text = "معاينة سند قيد"
            ff.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1954")
        End Try
    End Sub

    ''' <summary>
    ''' One row of a print table in the print database (CSQD), values in column order.
    ''' </summary>
    Private Sub print_row(table_name As String, ParamArray vals() As String)
        Dim cn As New SqlConnection(CSQD)
        Dim names(vals.Length - 1) As String
        For n As Integer = 0 To vals.Length - 1
            names(n) = "@p" & n
        Next
        Dim cmd As New SqlCommand("insert into " & table_name & " values ( " & String.Join(",", names) & ")", cn)
        For n As Integer = 0 To vals.Length - 1
            cmd.Parameters.AddWithValue(names(n), If(vals(n), ""))
        Next
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub
End Class
