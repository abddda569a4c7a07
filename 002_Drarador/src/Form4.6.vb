' Counts the filled lines of the invoice grid and writes one row of up to 50 text values into a
' named table. lap_datagridveiw1 only reads DataGridView1 and sets cr11. insert_record003 opens
' its own connection from CSUD, replaces the oCmd field's command on each call, and closes the
' connection before returning.
Imports System.Data.SqlClient

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts the filled rows of DataGridView1 into cr11 (-1 when none), as the other invoice
    ''' screens (Form74) do before they save or print.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try
            Dim ii As String
            Dim ii1 As String
            cr11 = -1

            ' The loop has no real end. Reading past the last grid row throws, and the empty Catch
            ' stops the count there. For example, rows 0 and 1 filled and row 2 blank leave cr11
            ' at 1.
            For t = 0 To 10000000
                ii = DataGridView1.Rows(t).Cells(0).Value
                ii1 = DataGridView1.Rows(t).Cells(1).Value
                ' A row counts when either of its first two cells has text; an empty cell's
                ' Nothing compares equal to "" in Visual Basic.
                If (ii <> "" Or ii1 <> "") Then
                    cr11 = cr11 + 1
                Else : Exit For
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

    Public Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        Dim insert_cmd As SqlCommand
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        insert_cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names(49) As String
            For p As Integer = 0 To 49
                names(p) = "@t" & (p + 1).ToString
                insert_cmd.Parameters.AddWithValue(names(p), If(values(p), ""))
            Next
            insert_cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            insert_cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2792")
        Finally
            ' Runs whether the insert succeeded or not; a failure is only shown in the message box
            ' and is never passed back to the caller.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
