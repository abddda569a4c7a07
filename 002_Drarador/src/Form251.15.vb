' Adds data-access helpers and one lookup-and-add routine to the Form251 window. Each
' Insert_record method builds a positional INSERT with a fixed count of numbered placeholders,
' puts a fresh connection built from CSUD into oCmd, runs the statement once and closes the
' connection. The Update_record methods build an UPDATE from column names and values passed in
' pairs, and they reuse the connection already held in oCmd. Every helper reports a database error
' only in a message box and never rethrows, so a caller carries on as if the write worked. Mklfa
' reads text from one of two combo boxes chosen by close_lan, adds a new mklfa row through
' Insert_record101 when no active row matches, and then refills both combo boxes from the table.
Imports System.Data.SqlClient

Partial Public Class Form251

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter used by Mklfa; it is replaced twice in one run, first for the existence check and
    ''' then for the reload that refills the combo boxes.
    ''' </summary>
    Dim data_adapter20 As SqlDataAdapter
    ''' <summary>
    ''' Row being read while Mklfa copies the mklfa2 and mklfa10 values into the two combo boxes.
    ''' </summary>
    Dim data_row20 As DataRow
    ''' <summary>
    ''' Index of the last row in the first table of data_set20, which is the row count minus one; -1
    ''' means the query returned no rows.
    ''' </summary>
    Dim kk20 As Integer
    ''' <summary>
    ''' On leaving the text box, Lode_inv is set to "L" first, so Process3_Exited already sees that
    ''' value when it runs; the sender and event arguments are passed through unchanged.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Lode_inv = "L"
        Process3_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly ten values into table_name; t1 to t10 fill the table's columns in
    ''' the order the table defines them.
    ''' </summary>
    Public Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        ' A new command and connection replace whatever oCmd held before, so each insert works on
        ' its own connection and the Update_record methods later find this one in oCmd.
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' No column list is given, so the table must have exactly ten columns and each value lands
        ' in the column at the same position; table_name is copied into the SQL text as given, and
        ' only the values go through parameters. For table "T" the text reads "insert into T
        ' values ( @p1,@p2,...,@p10)".
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' The values are handed over in the same order as the placeholders are numbered, so t1
        ' goes with @p1 and t10 with @p10; reordering either list would put data in the wrong
        ' columns.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
        Try
            ' Opening happens inside the Try, so a failed connection is reported by the same
            ' message box as a failed insert.
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' The error is only shown to the user and not rethrown, so the caller cannot tell a
            ' failed insert from a successful one.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4941")
        Finally
            ' Runs after success or failure alike; closing a SqlConnection that never opened
            ' raises no error.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Updates rows of table_name using three name-and-value pairs: t1 and t3 are column names set
    ''' to the values t2 and t4, and t5 is the column compared with t6 to choose the rows. For
    ''' example, ("mklfa", "mklfa2", "A", "mklfa10", "B", "mklfa1", "5") sets mklfa2 to A and
    ''' mklfa10 to B on every row whose mklfa1 is 5.
    ''' </summary>
    Public Sub Update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                             ByVal t5 As String, ByVal t6 As String)
        ' Column names are copied into the SQL text as given and only the values become
        ' parameters; the example above yields "update mklfa set mklfa2 = @p1,mklfa10 = @p2 where
        ' mklfa1 = @p3".
        Dim c_strInsertString As String = "update " + _
table_name + " set " + t1 + " = @p1," + t3 + " = @p2 where " + t5 + " = @p3"

        ' Unlike the insert helpers, no new command or connection is made here, so oCmd must
        ' already hold a connection, for example the one left by an earlier Insert_record call on
        ' this form.
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Only the even arguments are values, and their order t2, t4, t6 matches @p1, @p2, @p3 in
        ' the text above.
        add_parameters(c_sqlInsertCmd, t2, t4, t6)
        Try
            oCmd.Connection.Open()     ' Open the connection
            ' Every row matching the where clause is changed; if none matches, nothing changes and
            ' no error is raised.
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' Failures are shown to the user and not rethrown, so the caller continues either way.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2588")
        Finally
            oCmd.Connection.Close() ' Close the connection
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 33 values into table_name, placed by column position like
    ''' Insert_record3.
    ''' </summary>
    Public Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        Me.oCmd = New SqlCommand
        ' Fresh connection for this insert; it also becomes the connection the Update_record
        ' methods reuse.
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Positional insert text with placeholders @p1 to @p33; the table must have exactly 33
        ' columns in this order.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + "," + _
"@p11" + "," + _
"@p12" + "," + _
"@p13" + "," + _
"@p14" + "," + _
"@p15" + "," + _
"@p16" + "," + _
"@p17" + "," + _
"@p18" + "," + _
"@p19" + "," + _
"@p20" + "," + _
"@p21" + "," + _
"@p22" + "," + _
"@p23" + "," + _
"@p24" + "," + _
"@p25" + "," + _
"@p26" + "," + _
"@p27" + "," + _
"@p28" + "," + _
"@p29" + "," + _
"@p30" + "," + _
"@p31" + "," + _
"@p32" + "," + _
"@p33" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Values go over in placeholder order, t1 for @p1 through t33 for @p33.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' Error shown only, not rethrown; the connection is still closed in Finally.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2558")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 30 values into table_name, placed by column position.
    ''' </summary>
    Public Sub Insert_record30(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Placeholders @p1 to @p30; the target table must have exactly 30 columns.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + "," + _
"@p11" + "," + _
"@p12" + "," + _
"@p13" + "," + _
"@p14" + "," + _
"@p15" + "," + _
"@p16" + "," + _
"@p17" + "," + _
"@p18" + "," + _
"@p19" + "," + _
"@p20" + "," + _
"@p21" + "," + _
"@p22" + "," + _
"@p23" + "," + _
"@p24" + "," + _
"@p25" + "," + _
"@p26" + "," + _
"@p27" + "," + _
"@p28" + "," + _
"@p29" + "," + _
"@p30" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Values go over in placeholder order, t1 for @p1 through t30 for @p30.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' Error shown only, not rethrown; the caller carries on.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4140")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub Update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, _
                           ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        ' Column names are placed in the text as given; only the four values are parameters.
        Dim c_strInsertString As String = "update " + _
table_name + " set " + t1 + " = @p1," + t3 + " = @p2," + t5 + " = @p3 where " + t7 + " = @p4"

        ' Reuses the connection already in oCmd and makes no new one, so oCmd must hold a
        ' connection before this is called.
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' The order t2, t4, t6, t8 matches @p1 to @p4.
        add_parameters(c_sqlInsertCmd, t2, t4, t6, t8)
        Try
            oCmd.Connection.Open()     ' Open the connection
            ' Changes every row whose t7 column equals t8; zero matches is not an error.
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5296")
        Finally
            oCmd.Connection.Close() ' Close the connection

        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 26 values into table_name, placed by column position.
    ''' </summary>
    Public Sub Insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Placeholders @p1 to @p26; the target table must have exactly 26 columns.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + "," + _
"@p11" + "," + _
"@p12" + "," + _
"@p13" + "," + _
"@p14" + "," + _
"@p15" + "," + _
"@p16" + "," + _
"@p17" + "," + _
"@p18" + "," + _
"@p19" + "," + _
"@p20" + "," + _
"@p21" + "," + _
"@p22" + "," + _
"@p23" + "," + _
"@p24" + "," + _
"@p25" + "," + _
"@p26" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Values go over in placeholder order, t1 for @p1 through t26 for @p26.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row of exactly 34 values into table_name, placed by column position.
    ''' </summary>
    Public Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Placeholders @p1 to @p34; the target table must have exactly 34 columns.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + "," + _
"@p11" + "," + _
"@p12" + "," + _
"@p13" + "," + _
"@p14" + "," + _
"@p15" + "," + _
"@p16" + "," + _
"@p17" + "," + _
"@p18" + "," + _
"@p19" + "," + _
"@p20" + "," + _
"@p21" + "," + _
"@p22" + "," + _
"@p23" + "," + _
"@p24" + "," + _
"@p25" + "," + _
"@p26" + "," + _
"@p27" + "," + _
"@p28" + "," + _
"@p29" + "," + _
"@p30" + "," + _
"@p31" + "," + _
"@p32" + "," + _
"@p33" + "," + _
"@p34" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Values go over in placeholder order, t1 for @p1 through t34 for @p34.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 74 values into table_name, placed by column position.
    ''' </summary>
    Public Sub Insert_record(ByVal table_name As String, _
                          ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
                          ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
                          ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                          ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
                           ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, _
                           ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
                            ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, _
                            ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Placeholders @p1 to @p74; the target table must have exactly 74 columns in this order.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + "," + _
"@p11" + "," + _
"@p12" + "," + _
"@p13" + "," + _
"@p14" + "," + _
"@p15" + "," + _
"@p16" + "," + _
"@p17" + "," + _
"@p18" + "," + _
"@p19" + "," + _
"@p20" + "," + _
"@p21" + "," + _
"@p22" + "," + _
"@p23" + "," + _
"@p24" + "," + _
"@p25" + "," + _
"@p26" + "," + _
"@p27" + "," + _
"@p28" + "," + _
"@p29" + "," + _
"@p30" + "," + _
"@p31" + "," + _
"@p32" + "," + _
"@p33" + "," + _
"@p34" + "," + _
"@p35" + "," + _
"@p36" + "," + _
"@p37" + "," + _
"@p38" + "," + _
"@p39" + "," + _
"@p40" + "," + _
"@p41" + "," + _
"@p42" + "," + _
"@p43" + "," + _
"@p44" + "," + _
"@p45" + "," + _
"@p46" + "," + _
"@p47" + "," + _
"@p48" + "," + _
"@p49" + "," + _
"@p50" + "," + _
"@p51" + "," + _
"@p52" + "," + _
"@p53" + "," + _
"@p54" + "," + _
"@p55" + "," + _
"@p56" + "," + _
"@p57" + "," + _
"@p58" + "," + _
"@p59" + "," + _
"@p60" + "," + _
"@p61" + "," + _
"@p62" + "," + _
"@p63" + "," + _
"@p64" + "," + _
"@p65" + "," + _
"@p66" + "," + _
"@p67" + "," + _
"@p68" + "," + _
"@p69" + "," + _
"@p70" + "," + _
"@p71" + "," + _
"@p72" + "," + _
"@p73" + "," + _
"@p74" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' All 74 values go over in placeholder order, t1 for @p1 through t74 for @p74.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row of exactly 215 values into table_name, placed by column position like the
    ''' smaller insert helpers.
    ''' </summary>
    Public Sub Insert_record170(ByVal table_name As String, _
                               ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
                               ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
                               ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                               ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
                               ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, _
                               ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
                               ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, _
                               ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, _
                               ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, _
                               ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, _
                               ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, _
                               ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, _
                               ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, _
                               ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, _
                              ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, _
                              ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, _
                              ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, _
                              ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, _
                              ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, _
                              ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, _
                              ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, _
                              ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String)
        ' Fresh command and connection, as in every insert helper; the Update_record methods will
        ' reuse this connection afterwards.
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)

        ' Placeholders @p1 to @p215; the table must have exactly 215 columns, and adding or
        ' removing a column means changing this text, the parameter list and the call below
        ' together.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
        "( " + _
        "@p1" + "," + _
        "@p2" + "," + _
        "@p3" + "," + _
        "@p4" + "," + _
        "@p5" + "," + _
        "@p6" + "," + _
        "@p7" + "," + _
        "@p8" + "," + _
        "@p9" + "," + _
        "@p10" + "," + _
        "@p11" + "," + _
        "@p12" + "," + _
        "@p13" + "," + _
        "@p14" + "," + _
        "@p15" + "," + _
        "@p16" + "," + _
        "@p17" + "," + _
        "@p18" + "," + _
        "@p19" + "," + _
        "@p20" + "," + _
        "@p21" + "," + _
        "@p22" + "," + _
        "@p23" + "," + _
        "@p24" + "," + _
        "@p25" + "," + _
        "@p26" + "," + _
        "@p27" + "," + _
        "@p28" + "," + _
        "@p29" + "," + _
        "@p30" + "," + _
        "@p31" + "," + _
        "@p32" + "," + _
        "@p33" + "," + _
        "@p34" + "," + _
        "@p35" + "," + _
        "@p36" + "," + _
        "@p37" + "," + _
        "@p38" + "," + _
        "@p39" + "," + _
        "@p40" + "," + _
        "@p41" + "," + _
        "@p42" + "," + _
        "@p43" + "," + _
        "@p44" + "," + _
        "@p45" + "," + _
        "@p46" + "," + _
        "@p47" + "," + _
        "@p48" + "," + _
        "@p49" + "," + _
        "@p50" + "," + _
        "@p51" + "," + _
        "@p52" + "," + _
        "@p53" + "," + _
        "@p54" + "," + _
        "@p55" + "," + _
        "@p56" + "," + _
        "@p57" + "," + _
        "@p58" + "," + _
        "@p59" + "," + _
        "@p60" + "," + _
        "@p61" + "," + _
        "@p62" + "," + _
        "@p63" + "," + _
        "@p64" + "," + _
        "@p65" + "," + _
        "@p66" + "," + _
        "@p67" + "," + _
        "@p68" + "," + _
        "@p69" + "," + _
        "@p70" + "," + _
        "@p71" + "," + _
        "@p72" + "," + _
        "@p73" + "," + _
        "@p74" + "," + _
        "@p75" + "," + _
        "@p76" + "," + _
        "@p77" + "," + _
        "@p78" + "," + _
        "@p79" + "," + _
        "@p80" + "," + _
        "@p81" + "," + _
        "@p82" + "," + _
        "@p83" + "," + _
        "@p84" + "," + _
        "@p85" + "," + _
        "@p86" + "," + _
        "@p87" + "," + _
        "@p88" + "," + _
        "@p89" + "," + _
        "@p90" + "," + _
        "@p91" + "," + _
        "@p92" + "," + _
        "@p93" + "," + _
        "@p94" + "," + _
        "@p95" + "," + _
        "@p96" + "," + _
        "@p97" + "," + _
        "@p98" + "," + _
        "@p99" + "," + _
        "@p100" + "," + _
        "@p101" + "," + _
        "@p102" + "," + _
        "@p103" + "," + _
        "@p104" + "," + _
        "@p105" + "," + _
        "@p106" + "," + _
        "@p107" + "," + _
        "@p108" + "," + _
        "@p109" + "," + _
        "@p110" + "," + _
        "@p111" + "," + _
        "@p112" + "," + _
        "@p113" + "," + _
        "@p114" + "," + _
        "@p115" + "," + _
        "@p116" + "," + _
        "@p117" + "," + _
        "@p118" + "," + _
        "@p119" + "," + _
        "@p120" + "," + _
        "@p121" + "," + _
        "@p122" + "," + _
        "@p123" + "," + _
        "@p124" + "," + _
        "@p125" + "," + _
        "@p126" + "," + _
        "@p127" + "," + _
        "@p128" + "," + _
        "@p129" + "," + _
        "@p130" + "," + _
        "@p131" + "," + _
        "@p132" + "," + _
        "@p133" + "," + _
        "@p134" + "," + _
        "@p135" + "," + _
        "@p136" + "," + _
        "@p137" + "," + _
        "@p138" + "," + _
        "@p139" + "," + _
        "@p140" + "," + _
        "@p141" + "," + _
        "@p142" + "," + _
        "@p143" + "," + _
        "@p144" + "," + _
        "@p145" + "," + _
        "@p146" + "," + _
        "@p147" + "," + _
        "@p148" + "," + _
        "@p149" + "," + _
        "@p150" + "," + _
        "@p151" + "," + _
        "@p152" + "," + _
        "@p153" + "," + _
        "@p154" + "," + _
        "@p155" + "," + _
        "@p156" + "," + _
        "@p157" + "," + _
        "@p158" + "," + _
        "@p159" + "," + _
        "@p160" + "," + _
        "@p161" + "," + _
        "@p162" + "," + _
        "@p163" + "," + _
        "@p164" + "," + _
        "@p165" + "," + _
        "@p166" + "," + _
        "@p167" + "," + _
        "@p168" + "," + _
        "@p169" + "," + _
        "@p170" + "," + _
        "@p171" + "," + _
        "@p172" + "," + _
        "@p173" + "," + _
        "@p174" + "," + _
        "@p175" + "," + _
        "@p176" + "," + _
        "@p177" + "," + _
        "@p178" + "," + _
        "@p179" + "," + _
        "@p180" + "," + _
        "@p181" + "," + _
        "@p182" + "," + _
        "@p183" + "," + _
        "@p184" + "," + _
        "@p185" + "," + _
        "@p186" + "," + _
        "@p187" + "," + _
        "@p188" + "," + _
        "@p189" + "," + _
        "@p190" + "," + _
        "@p191" + "," + _
        "@p192" + "," + _
        "@p193" + "," + _
        "@p194" + "," + _
        "@p195" + "," + _
        "@p196" + "," + _
        "@p197" + "," + _
        "@p198" + "," + _
        "@p199" + "," + _
        "@p200" + "," + _
        "@p201" + "," + _
        "@p202" + "," + _
        "@p203" + "," + _
        "@p204" + "," + _
        "@p205" + "," + _
        "@p206" + "," + _
        "@p207" + "," + _
        "@p208" + "," + _
        "@p209" + "," + _
        "@p210" + "," + _
        "@p211" + "," + _
        "@p212" + "," + _
        "@p213" + "," + _
        "@p214" + "," + _
        "@p215" + _
        ")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' All 215 values go over in placeholder order, t1 for @p1 through t215 for @p215.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' Error shown only, not rethrown; the connection is still closed in Finally.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Query text reused by Mklfa, first for the existence check and then for the reload.
    ''' </summary>
    Dim query20 As String
    ''' <summary>
    ''' Declared WithEvents, so event handlers can attach to this combo box through Handles clauses.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Takes the text from the combo box chosen by close_lan; if no active mklfa row has that text,
    ''' it adds one with the next number and rebuilds both combo lists. When a match already exists,
    ''' nothing is written and the lists are left as they are.
    ''' </summary>
    Sub Mklfa()
        Dim txt_mklfa, max_mklfa, new_no As String
        Try
            ' close_lan "1" or "3" reads ComboBox19 and "2" reads ComboBox20; any other value
            ' leaves txt_mklfa as Nothing, which compares equal to "" below, so the routine simply
            ' exits.
            If close_lan = "1" Or close_lan = "3" Then
                txt_mklfa = ComboBox19.Text.Trim
            ElseIf close_lan = "2" Then
                txt_mklfa = ComboBox20.Text.Trim
            End If
            ' Blank input, or input of spaces only after Trim, adds nothing.
            If txt_mklfa = "" Then
                Exit Sub
            End If

            'หาว่ามี mklfa นี้หรือยัง
            If close_lan = "1" Or close_lan = "3" Then
                ' The column searched follows the same close_lan choice as the input: mklfa2 for
                ' "1" or "3" and mklfa10 for "2"; only rows with mklfa8 = 1 count as existing.
                query20 = "select * from mklfa where mklfa2 = @mklfa" & " and " & "mklfa8 =1"
            ElseIf close_lan = "2" Then
                query20 = "select * from mklfa where mklfa10 = @mklfa" & " and " & "mklfa8 =1"
            End If

            ' The typed text is passed as a parameter, so quotes in it do not change the query.
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa", txt_mklfa)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' kk20 is -1 when no active row has this text.
            kk20 = data_set20.Tables(0).Rows.Count - 1

            ' Only a missing entry leads to an insert; any match, even several, skips the whole
            ' block.
            If kk20 < 0 Then
                'ไม่มีในฐานข้อมูล ให้นำเข้า
                'หาค่า mklfa1 มากสุด +1
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa1"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' kk1 is the last row index, or -1 when no row has mklfa3 = '1'.
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' The next number is the last row's mklfa1 plus one, stored as a string; a
                    ' last value of 12 gives "13".
                    max_mklfa = data_row1("mklfa1") + 1
                Else
                    ' With no rows to follow, numbering starts at 1.
                    max_mklfa = "1"
                End If

                ' The string is compared as a number and padded to three digits: 7 gives "007", 42
                ' gives "042", and 130 stays "130"; values of 1000 or more keep all their digits.
                If max_mklfa <= 9 Then
                    new_no = "00" & max_mklfa
                ElseIf max_mklfa <= 99 Then
                    new_no = "0" & max_mklfa
                Else
                    new_no = max_mklfa
                End If
                ' Twenty values in column order: the new number, the typed text, 1, the padded
                ' number, 0, "", 1, 1, "", the typed text again, "", then a combined label such as
                ' "5 Red Red" for number 5 and text "Red", and eight empty strings. If the insert
                ' fails, Insert_record101 shows the error and the lists below are still rebuilt.
                Insert_record101("mklfa", max_mklfa, txt_mklfa, 1, new_no, 0, "", 1, 1, "", txt_mklfa, "", max_mklfa & " " & txt_mklfa & " " & txt_mklfa, _
                "", "", "", "", "", "", "", "")
                ' Reload of every active row, sorted by mklfa2, to refill both lists.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"

                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' Both lists are cleared together so they can be refilled with matching entries.
                ComboBox19.Items.Clear()
                ComboBox20.Items.Clear()

                ' With no active rows kk20 is -1, the loop does not run, and both lists stay empty
                ' without even the blank first entry.
                For i = "0" To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    ' A blank entry goes at index 0 of both lists only when at least one row
                    ' exists, letting the user choose nothing.
                    If i = "0" Then
                        ComboBox19.Items.Add("")
                        ComboBox20.Items.Add("")
                    End If
                    ' Each row adds its mklfa2 to ComboBox19 and its mklfa10 to ComboBox20 at the
                    ' same step, so index k + 1 in both lists comes from row k and the two lists
                    ' stay aligned.
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                    ComboBox20.Items.Add(data_row20("mklfa10"))
                Next
            End If
        Catch ex As Exception
            ' Any error in the lookup, numbering or reload, including a number that cannot be
            ' converted, is shown here and the routine ends without rethrowing.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2441")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 20 values, with t1 and t3 typed as Integer; a string argument
    ''' such as the number from Mklfa is converted at the call, so text that is not a number fails
    ''' in the caller before this method runs.
    ''' </summary>
    Public Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Placeholders @p1 to @p20; the target table must have exactly 20 columns in this order.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + "," + _
"@p7" + "," + _
"@p8" + "," + _
"@p9" + "," + _
"@p10" + "," + _
"@p11" + "," + _
"@p12" + "," + _
"@p13" + "," + _
"@p14" + "," + _
"@p15" + "," + _
"@p16" + "," + _
"@p17" + "," + _
"@p18" + "," + _
"@p19" + "," + _
"@p20" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Values go over in placeholder order, so the two integers reach @p1 and @p3 and the
        ' strings fill the rest.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' Error shown only; Mklfa carries on and refills its lists after a failed insert.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly six values, with t1 and t3 typed as Integer and the rest as
    ''' strings, placed by column position.
    ''' </summary>
    Public Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Me.oCmd = New SqlCommand
        Me.oCmd.Connection = New SqlConnection(CSUD)
        ' Placeholders @p1 to @p6; the target table must have exactly six columns.
        Dim c_strInsertString As String = "insert into " + table_name + " values " + _
"( " + _
"@p1" + "," + _
"@p2" + "," + _
"@p3" + "," + _
"@p4" + "," + _
"@p5" + "," + _
"@p6" + _
")"
        Dim c_sqlInsertCmd As New SqlCommand(c_strInsertString, oCmd.Connection)
        ' Values go over in placeholder order, t1 for @p1 through t6 for @p6.
        add_parameters(c_sqlInsertCmd, t1, t2, t3, t4, t5, t6)
        Try
            oCmd.Connection.Open()
            c_sqlInsertCmd.ExecuteNonQuery()
        Catch exception As Exception
            ' Error shown only, not rethrown; the connection is still closed in Finally.
            MsgBox(exception.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
