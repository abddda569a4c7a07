Imports System.Data.SqlClient

Partial Public Class Form146
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the lists of ComboBox4 (accounts, cchek 0 or 1), ComboBox3 (currencies), ComboBox1
    ''' (stores), ComboBox2 (branches) and ComboBox19 (cost centres), as the invoice screens (Form130,
    ''' Form148) fill theirs.
    ''' </summary>
    Public Sub lod_c4_3_2_19_1()
        Try
            ComboBox4.Items.Clear()
            fill_list(ComboBox4.Items, "select * from treetable where cchek = 0 or cchek = 1 order by fraction asc", "acom")
            ComboBox3.Items.Clear()
            fill_list(ComboBox3.Items, "select * from currency ", "cname")
            ComboBox2.Items.Clear()
            ComboBox1.Items.Clear()
            fill_list(ComboBox1.Items, "select * from stores1 order by sdef asc", "sname")
            ' ComboBox2 holds the invoice's branch (bill40): the branches' names as the invoices store
            ' them (taa01, as Form263 lists its ToolStripComboBox2), in either interface.
            fill_list(ComboBox2.Items, "select * from drarador026 ", "taa01")
            ComboBox19.Items.Clear()
            Dim ds As New DataSet
            Dim da19 As New SqlDataAdapter("select * from mklfa where mklfa8 =1 order by mklfa2 asc", CSUD)
            da19.Fill(ds)
            For ii As Integer = 0 To ds.Tables(0).Rows.Count - 1
                If ii = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(ds.Tables(0).Rows(ii)("mklfa2"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2515")
        End Try
    End Sub

    ''' <summary>
    ''' Empties the order grid before an order is shown; the loaders add the rows they need.
    ''' </summary>
    Sub cler_datagrid()
        DataGridView1.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Sets column t1 to t2 on the rows whose t3 equals t4 and t5 equals t6.
    ''' </summary>
    Public Sub update_mn(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4 and " & t5 & " = @t6"
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4175")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
