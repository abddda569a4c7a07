Imports System.Data.SqlClient

''' <summary>
''' The table adapters of the drugs and prices tables that Form143's Excel import fills (ToolStripMenuItem23).
''' No data set of theirs is in the files: AddNew inserts one row into the company database, the values in the
''' table's column order.
''' </summary>
Public MustInherit Class AddNewTableAdapter
    Inherits System.ComponentModel.Component

    Protected MustOverride ReadOnly Property TableName As String

    Public Sub AddNew(ParamArray values() As Object)
        Using oCmd As New SqlCommand("insert into " & TableName & " values (" &
                String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@t" & n)) & ")", New SqlConnection(CSUD))
            For n As Integer = 0 To values.Length - 1
                oCmd.Parameters.AddWithValue("@t" & (n + 1), values(n))
            Next
            oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
            oCmd.Connection.Close()
        End Using
    End Sub
End Class

Public Class drugsTableAdapter
    Inherits AddNewTableAdapter
    Protected Overrides ReadOnly Property TableName As String = "drugs"
End Class

Public Class pricesTableAdapter
    Inherits AddNewTableAdapter
    Protected Overrides ReadOnly Property TableName As String = "prices"
End Class
