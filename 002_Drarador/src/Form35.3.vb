' Inserts one row of fifty text values into a named SQL Server table, and routes a toolbar click
' to the process-exit handler. The insert stores a fresh connection built from CSUD in the
' class-level oCmd. The statement itself runs on a second SqlCommand that shares that connection.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class Form35
    Inherits Form


    Sub insert_record_rep(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim my_str As String
        ' Puts the fifty arguments in order so position n maps to placeholder @tn. The statement
        ' names no columns, so the table's column order must match.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        ' The table name goes into the SQL text as given, not as a parameter.
        my_str = "insert into " & table_name & " values ( "
        For n As Integer = 1 To values.Length
            ' With three values the text would read "values ( @t1,@t2,@t3"; here it always runs to
            ' @t50.
            If n > 1 Then my_str &= ","
            my_str &= "@t" & n
        Next
        my_str &= ")"
        Dim objCmd As New SqlCommand(my_str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' Nothing is sent as an empty string rather than left without a value.
            objCmd.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            Dim i As Integer = objCmd.ExecuteNonQuery
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so callers get no sign that the row
            ' was not written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2208")
        Finally
            ' Runs on success and on failure, so each call closes its own connection.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        ' Passes the click's sender and arguments straight on to the process-exit handler.
        Process1_Exited(sender, e)
    End Sub

End Class
