' Writes single columns of material rows in two SQL Server databases, rewrites whole rows by
' serial number, empties tables, loads a material's kind and six prices, and copies negative
' quantities from a grid into another form. Each update and delete method builds its own
' SqlConnection from CSUD or CSQD and assigns it to the shared oCmd field, which serves only to
' hold that connection. It then runs a separate SqlCommand on the connection and closes it in
' Finally. The update_recordN methods differ only in database and target column: 15 and 1 to 6 use
' CSUD, 7 to 14 use CSQD. Errors raised inside each Try are shown in a message box and not
' rethrown, so callers carry on whether or not the statement ran.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Net.Mail
Imports CrystalDecisions.ReportSource

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kind code read from the mchek column by mat_kind; it stays 0 until mat_kind runs and then
    ''' holds the last value loaded.
    ''' </summary>
    Dim matkin1 As Integer
    ''' <summary>
    ''' Six prices taken from pro1 to pro6 of the last treetable1 row matched by mat_kind, converted
    ''' to Decimal on assignment.
    ''' </summary>
    Dim pri1, pri2, pri3, pri4, pri5, pri6 As Decimal
    Dim mat_name As String

    ''' <summary>
    ''' Sets place7 through CSUD on every row whose material equals t2. A table name cannot be a SQL
    ''' parameter, so table_name is spliced into the text and must name a table that has place7 and
    ''' material. A row count of zero is not reported, so an unknown material silently changes
    ''' nothing.
    ''' </summary>
    Sub update_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim str As String = "update " & table_name & " set place7 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        ' If turns Nothing into an empty string, so a missing value stores '' rather than NULL,
        ' and a missing material matches only rows whose material is ''.
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller cannot tell that the update failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            ' Close is allowed on a connection that never opened, so this also runs when Open
            ' itself threw.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as update_record15 against CSUD, writing place2; update_record2 to
    ''' update_record5 follow with place3 to place6.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim str As String = "update " & table_name & " set place2 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim str As String = "update " & table_name & " set place3 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim str As String = "update " & table_name & " set place4 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim str As String = "update " & table_name & " set place5 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim str As String = "update " & table_name & " set place6 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' CSUD variant writing amo; the value is still sent as a string parameter, so any conversion
    ''' to the column's type happens in SQL Server.
    ''' </summary>
    Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim str As String = "update " & table_name & " set amo = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Starts the CSQD set of single-column updates. Methods 7 to 12 write place1 to place6, 14
    ''' writes place7 and 13 writes amo, all keyed on material like the CSUD set.
    ''' </summary>
    Sub update_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        Dim str As String = "update " & table_name & " set place1 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set place2 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set place3 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set place4 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set place5 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record12(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set place6 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record14(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set place7 = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' CSQD counterpart of update_record6, writing amo.
    ''' </summary>
    Sub update_record13(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set amo = @t1 " & _
        "where material = @t2"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites 22 columns of the row whose serial equals t23 in the CSQD database. t1 to t22 map
    ''' in order to material, amo, unite, place, place1 to place15 and then place17 to place19.
    ''' place16 is not in the list, so it keeps its old value. Because material itself is
    ''' overwritten, the row is found by serial, not by material.
    ''' </summary>
    Sub update_record_i(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, _
                        ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, _
                        ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                        ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, _
                        ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, _
                        ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, _
                        ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String,
                        ByVal t22 As String, ByVal t23 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)


        Dim str As String = "update " & table_name & " set material = @t1, amo = @t2" & _
        ", unite = @t3, place = @t4 , place1 = @t5, place2 = @t6" & _
         ", place3 = @t7 , place4 = @t8 , place5 = @t9 , place6 = @t10" & _
          " , place7 = @t11 , place8 = @t12 , place9 = @t13 , place10 = @t14" & _
            " , place11 = @t15, place12 = @t16, place13 = @t17, place14 = @t18" & _
             ", place15 = @t19, place17 = @t20, place18 = @t21, place19 = @t22" & _
            " where serial = @t23"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        ' Array order must match the placeholder numbers, since the loop names each parameter by
        ' its position.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, _
                                  t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23}
        For n As Integer = 0 To values.Length - 1
            ' Index n binds @t(n+1): n = 0 gives @t1 = t1 (material), and n = 22 gives @t23 = t23,
            ' the serial in the WHERE clause. Nothing values become ''.
            cmd.Parameters.AddWithValue("@t" & (n + 1).ToString(), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2215")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name in the CSUD database.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Open runs before the Try, so a connection failure is not caught here and propagates to
        ' the caller; only errors from the delete itself reach the message box.
        oCmd.Connection.Open()

        Dim str As String = "delete from " & table_name
        Dim cmd As New SqlCommand(str, oCmd.Connection)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the CSQD rows whose place24 equals tarkhname.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        oCmd.Connection.Open()

        Dim str As String = "delete from " & table_name & " where place24 = @place24 "
        Dim cmd As New SqlCommand(str, oCmd.Connection)
        ' Concatenating with "" turns Nothing into an empty string, so an unset tarkhname deletes
        ' the rows whose place24 is ''.
        cmd.Parameters.AddWithValue("@place24", tarkhname & "")

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1868")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every row of table_name in the CSQD database; as in delet_record, an Open failure
    ''' reaches the caller.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)

        oCmd.Connection.Open()

        Dim str As String = "delete from " & table_name & " "
        Dim cmd As New SqlCommand(str, oCmd.Connection)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4683")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the kind code and six prices of a material from treetable1 in CSUD. The parameter
    ''' hides the mat_name field, so the query uses the argument and the field is left untouched.
    ''' </summary>
    Sub mat_kind(ByVal mat_name As String)

        Dim data_set As New DataSet
        Dim str As String = "select * from treetable1 where mcom = @mcom"
        Dim sql_da As New SqlDataAdapter(str, CSUD)
        sql_da.SelectCommand.Parameters.AddWithValue("@mcom", If(mat_name, ""))
        data_set = New DataSet
        ' Fill opens and closes its own connection from the connection string given to the
        ' adapter, so no Close is needed here.
        sql_da.Fill(data_set)

        ' When several rows share the mcom value, the last one returned wins; for example, 3 rows
        ' give _rows = 2. With no rows _rows is -1 and Rows(-1) throws. There is no Try here, so
        ' the exception goes to the caller and the fields keep their previous values.
        Dim _rows As Integer = data_set.Tables(0).Rows.Count - 1
        data_row = data_set.Tables(0).Rows(_rows)

        ' Items are converted implicitly, so a DBNull in mchek or any pro column throws, and
        ' fields assigned before that point keep their new values.
        matkin1 = data_row.Item("mchek")
        pri1 = data_row.Item("pro1")
        pri2 = data_row.Item("pro2")
        pri3 = data_row.Item("pro3")
        pri4 = data_row.Item("pro4")
        pri5 = data_row.Item("pro5")
        pri6 = data_row.Item("pro6")

    End Sub

    ''' <summary>
    ''' Opens a Form177 and fills its grid with the rows of DataGrid1 whose column 2 is negative,
    ''' writing column 2 times column 4 into Column7 for each of them.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        Try
            Me.Cursor = Cursors.WaitCursor


            Dim i As Integer
            Dim i1 As String
            Dim i2 As String
            Dim i3 As Decimal

            Dim form28 As New Form177
            form28.Show()
            ' Both calls run before the loop reads DataGrid1 and Module1.cr_h; form28's grid is
            ' cleared at i = 0, so anything the toolbar click put there is discarded.
            lap_datagrid_h()
            form28.ToolStripButton1.PerformClick()

            ' The loop bound is inclusive, so rows 0 to cr_h are visited.
            For i = 0 To Module1.cr_h
                If i = 0 Then
                    form28.DataGridView1.Rows.Clear()

                    ' Adds cr_h + 10 blank rows so every index from 0 to cr_h exists; for example,
                    ' cr_h = 5 gives 15 rows. Target rows are addressed by i, so a skipped source
                    ' row leaves a blank row at that index.
                    form28.DataGridView1.Rows.Add(Module1.cr_h + 10)
                End If

                ' The cell text is compared with 0 as a number through late-bound conversion. "-3"
                ' passes and "4" is skipped, while non-numeric text throws, which ends the whole
                ' copy in the Catch and keeps the rows copied so far.
                If (DataGrid1.Item(i, 2).ToString < 0) Then
                    i1 = DataGrid1.Item(i, 0).ToString
                    i2 = DataGrid1.Item(i, 2).ToString
                    ' The text of column 4 is converted to Decimal on assignment and throws there
                    ' if it is not numeric.
                    i3 = DataGrid1.Item(i, 4).ToString
                    DataGrid1.Item(i, 3).ToString()

                    form28.DataGridView1.Rows.Item(i).Cells("Column1").Value = i1

                    form28.DataGridView1.RefreshEdit()
                    form28.DataGridView1.Rows.Item(i).Cells("Column3").Value = i2
                    form28.DataGridView1.Rows.Item(i).Cells("Column4").Value = DataGrid1.Item(i, 3).ToString
                    form28.DataGridView1.Rows.Item(i).Cells("Column7").Value = i3

                    ' Overwrites the value set just above with the product; for example, i2 = "-3"
                    ' and i3 = 2.5 give -7.5.
                    form28.DataGridView1.Rows.Item(i).Cells("Column7").Value = (i2 * i3)
                    form28.DataGridView1.EndEdit()

                End If
            Next

            form28.DataGridView1.EndEdit()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5728")
        Finally
            ' Finally restores the default cursor on the error path as well.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
