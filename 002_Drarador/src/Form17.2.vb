' Partial Windows Forms class that shows the first table of data_set5 in DataGrid1 with a fixed
' column layout, and offers routines that delete every row from a named table or insert one row
' into it. The layout is an account column followed by seven value columns, then a second account
' column followed by seven more. Each database routine builds a new SqlConnection from CSQD or
' CSUD and stores it on the shared oCmd field. It runs one statement through a second command
' bound to that connection, shows any exception in a message box with its own code, and closes the
' connection in Finally. Insert values travel as positional parameters @p0, @p1 and so on, made by
' AddValueParameters, while the table name is joined into the SQL text as given.
Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every database routine, and each call replaces it. Only its Connection is read;
    ''' the statements themselves run through a separate command bound to that connection.
    ''' </summary>
    Dim oCmd As System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' Clears the old styles first because the grid's style collection rejects a second style with
    ''' the same MappingName, which would throw on a repeat call.
    ''' </summary>
    Private Sub DisplayResults7()


        DataGrid1.TableStyles.Clear()

        ' data_set5 must already hold at least one table before this runs, or Tables(0) throws.
        DataGrid1.DataSource = data_set5.Tables(0)

        ' Format.
        Dim table_style As New DataGridTableStyle
        ' The grid applies this style only while MappingName equals the bound table's name.
        table_style.MappingName = data_set5.Tables(0).TableName
        table_style.BackColor = Color.White
        table_style.AlternatingBackColor = Color.Lavender
        table_style.ForeColor = Color.Black
        table_style.GridLineColor = Color.Silver
        table_style.GridLineStyle = DataGridLineStyle.Solid
        table_style.HeaderBackColor = Color.WhiteSmoke
        table_style.HeaderForeColor = Color.Black
        table_style.HeaderFont = New Font("Arial", 11, _
            FontStyle.Bold, GraphicsUnit.Point, 0)
        ' With sorting off, rows stay in the order the table already holds them.
        table_style.AllowSorting = False
        table_style.RowHeaderWidth = 15

        ' Add column styles.
        Dim column_style As New DataGridTextBoxColumn
        ' Only columns added to GridColumnStyles are shown, and the order of the Add calls sets
        ' the display order: acount2, cre1 to cre7, acount1, deb1 to deb7.
        column_style.MappingName = "acount2"
        column_style.HeaderText = "مدين"
        ' An empty NullText shows DBNull cells as blank instead of the grid's default null marker.
        column_style.NullText = ""
        column_style.Width = 180
        table_style.GridColumnStyles.Add(column_style)

        Dim column_style2 As New DataGridTextBoxColumn
        column_style2.MappingName = "cre1"
        column_style2.HeaderText = "الأول"
        column_style2.NullText = ""
        column_style2.Width = 120
        table_style.GridColumnStyles.Add(column_style2)

        Dim column_style3 As New DataGridTextBoxColumn
        column_style3.MappingName = "cre2"
        column_style3.HeaderText = "الثاني"
        column_style3.NullText = ""
        column_style3.Width = 120
        table_style.GridColumnStyles.Add(column_style3)

        Dim column_style4 As New DataGridTextBoxColumn
        column_style4.MappingName = "cre3"
        column_style4.HeaderText = "الثالث"
        column_style4.NullText = ""
        column_style4.Width = 120
        table_style.GridColumnStyles.Add(column_style4)

        Dim column_style5 As New DataGridTextBoxColumn
        column_style5.MappingName = "cre4"
        column_style5.HeaderText = "الرابع"
        column_style5.NullText = ""
        column_style5.Width = 120
        table_style.GridColumnStyles.Add(column_style5)

        Dim column_style6 As New DataGridTextBoxColumn
        column_style6.MappingName = "cre5"
        column_style6.HeaderText = "الخامس"
        column_style6.NullText = ""
        column_style6.Width = 120
        table_style.GridColumnStyles.Add(column_style6)

        Dim column_style7 As New DataGridTextBoxColumn
        column_style7.MappingName = "cre6"
        column_style7.HeaderText = "السادس"
        column_style7.NullText = ""
        column_style7.Width = 120
        table_style.GridColumnStyles.Add(column_style7)

        Dim column_style8 As New DataGridTextBoxColumn
        column_style8.MappingName = "cre7"
        column_style8.HeaderText = "السابع"
        column_style8.NullText = ""
        column_style8.Width = 120
        table_style.GridColumnStyles.Add(column_style8)

        Dim column_style9 As New DataGridTextBoxColumn
        column_style9.MappingName = "acount1"
        column_style9.HeaderText = "دائن"
        column_style9.NullText = ""
        column_style9.Width = 180
        table_style.GridColumnStyles.Add(column_style9)

        Dim column_style10 As New DataGridTextBoxColumn
        column_style10.MappingName = "deb1"
        column_style10.HeaderText = "الأول "
        column_style10.NullText = ""
        column_style10.Width = 120
        table_style.GridColumnStyles.Add(column_style10)

        Dim column_style11 As New DataGridTextBoxColumn
        column_style11.MappingName = "deb2"
        column_style11.HeaderText = "الثاني"
        column_style11.NullText = ""
        column_style11.Width = 120
        table_style.GridColumnStyles.Add(column_style11)

        Dim column_style12 As New DataGridTextBoxColumn
        column_style12.MappingName = "deb3"
        column_style12.HeaderText = "الثالث"
        column_style12.NullText = ""
        column_style12.Width = 120
        table_style.GridColumnStyles.Add(column_style12)

        Dim column_style13 As New DataGridTextBoxColumn
        column_style13.MappingName = "deb4"
        column_style13.HeaderText = "الرابع"
        column_style13.NullText = ""
        column_style13.Width = 120
        table_style.GridColumnStyles.Add(column_style13)

        Dim column_style14 As New DataGridTextBoxColumn
        column_style14.MappingName = "deb5"
        column_style14.HeaderText = "الخامس"
        column_style14.NullText = ""
        column_style14.Width = 120
        table_style.GridColumnStyles.Add(column_style14)

        Dim column_style15 As New DataGridTextBoxColumn
        column_style15.MappingName = "deb6"
        column_style15.HeaderText = "السادس"
        column_style15.NullText = ""
        column_style15.Width = 120
        table_style.GridColumnStyles.Add(column_style15)

        Dim column_style16 As New DataGridTextBoxColumn
        column_style16.MappingName = "deb7"
        column_style16.HeaderText = "السابع"
        column_style16.NullText = ""
        column_style16.Width = 120
        table_style.GridColumnStyles.Add(column_style16)


        ' The style is added after all its columns are set up, so the grid picks up the full
        ' layout when it takes the style.
        DataGrid1.TableStyles.Add(table_style)
    End Sub


    ''' <summary>
    ''' The statement has no WHERE clause, so every row of the named table on the CSQD database is
    ''' removed. Errors are shown and swallowed, so the caller gets no sign of failure.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        Dim sSqlString As String = "delete from " & table_name
        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
                   New System.Data.SqlClient.SqlCommand(sSqlString, _
                                                   oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2049")
        Finally
            ' This runs even when Open fails; closing a SqlConnection that never opened does
            ' nothing.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same as delet_record, except it targets the CSUD connection string and uses message code
    ''' A2020.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSUD)
        Dim sSqlString As String = "delete from " & table_name
        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
                   New System.Data.SqlClient.SqlCommand(sSqlString, _
                                                   oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2020")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Private Shared Function AddValueParameters(ByVal cmd As System.Data.SqlClient.SqlCommand, ByVal ParamArray values() As Object) As String
        Dim names As New List(Of String)
        For i As Integer = 0 To values.Length - 1
            Dim name As String = "@p" & i
            ' A Nothing value is replaced with an empty string, so it is stored as '' rather than
            ' NULL. AddWithValue infers the SQL type from the runtime type: String, Decimal or
            ' Integer.
            cmd.Parameters.AddWithValue(name, If(values(i), CObj("")))
            names.Add(name)
        Next
        Return String.Join(",", names)
    End Function

    ''' <summary>
    ''' Opens the connection before the Try, so a failure to connect propagates to the caller
    ''' instead of reaching the A1730 message box.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                            ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                             ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
            New System.Data.SqlClient.SqlCommand("", oCmd.Connection)
        Try

            ' The INSERT has no column list, so the table must accept exactly nine values in its
            ' own column order. For example, the text becomes "insert into T values (
            ' @p0,@p1,...,@p8)".
            cmdToExecute.CommandText = "insert into " & table_name & " values ( " & AddValueParameters(cmdToExecute, t1, t2, t3, t4, t5, t6, t7, t8, t9) & ")"
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1730")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Behaves the same as insert_record1 on the same CSQD connection; only the message code,
    ''' A1729, differs.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                             ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                             ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
            New System.Data.SqlClient.SqlCommand("", oCmd.Connection)
        Try

            ' The parameters must be attached before ExecuteNonQuery, which is why
            ' AddValueParameters runs inside the string build on this same command.
            cmdToExecute.CommandText = "insert into " & table_name & " values ( " & AddValueParameters(cmdToExecute, t1, t2, t3, t4, t5, t6, t7, t8, t9) & ")"
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1729")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The first value is sent as a string parameter and the other eight as decimal parameters, so
    ''' the target columns receive numeric values without text conversion.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Decimal, ByVal t3 As Decimal, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, _
                             ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
            New System.Data.SqlClient.SqlCommand("", oCmd.Connection)
        Try

            ' Same nine-placeholder shape as insert_record1, but the boxed Decimal values are
            ' never Nothing, so only t1 can fall back to an empty string.
            cmdToExecute.CommandText = "insert into " & table_name & " values ( " & AddValueParameters(cmdToExecute, t1, t2, t3, t4, t5, t6, t7, t8, t9) & ")"
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1732")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Targets CSUD and, unlike the CSQD inserts, opens the connection inside the Try. A connection
    ''' failure therefore shows the A1731 message instead of propagating.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, _
                             ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSUD)

        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
                   New System.Data.SqlClient.SqlCommand("", _
                                                   oCmd.Connection)
        ' Six values produce "@p0,@p1,@p2,@p3,@p4,@p5". t1 and t3 go as integer parameters and the
        ' rest as strings.
        Dim sSqlString As String = "insert into " & table_name & " values ( " & AddValueParameters(cmdToExecute, t1, t2, t3, t4, t5, t6) & ")"
        cmdToExecute.CommandText = sSqlString
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1731")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one eighteen-value row on CSQD, with every value sent as a string parameter.
    ''' </summary>
    Public Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                             ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                             ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, _
                             ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String)

        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        ' As in the other CSQD inserts, Open sits outside the Try, so its exceptions reach the
        ' caller.
        oCmd.Connection.Open()
        Dim cmdToExecute As System.Data.SqlClient.SqlCommand = _
            New System.Data.SqlClient.SqlCommand("", oCmd.Connection)
        Try

            ' Eighteen values give placeholders @p0 through @p17. The target table must take
            ' exactly eighteen values in column order, or the server error appears in the A1733
            ' message box.
            cmdToExecute.CommandText = "insert into " & table_name & " values ( " & AddValueParameters(cmdToExecute, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18) & ")"
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1733")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


End Class
